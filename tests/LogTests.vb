Public Class LogTests

    <Fact>
    Public Sub ErrorLineTurnsRedAloneAndALinkOpensInTheBrowser()
        Using P As New Program()
            P.Run(Sub()
                      P.Form.LogWrite("Checking.")
                      P.Form.LogWrite("Something failed.", True)
                      P.Form.LogWrite("Carrying on.")
                  End Sub)
            Assert.True(P.IsRed("Something failed."))
            Assert.False(P.IsRed("Checking."))
            Assert.False(P.IsRed("Carrying on."))
            P.Run(Sub() Program.ClickLink(P.Form.rtxtLog, New LinkClickedEventArgs("http://downloads.example/")))
            Assert.Equal({"http://downloads.example/"}, P.Browsed())
        End Using
    End Sub
End Class
