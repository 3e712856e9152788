Public Class StartTests

    <Fact>
    Public Sub StartOpensMainFormAndLogsStart()
        Using P As New Program()
            Assert.Contains("Folder Axe - 3.0 Started", P.Log)
            Assert.Equal(6, P.Run(Function() P.Form.tbcSplitType.TabPages.Count))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheMainFormEndsTheProgram()
        Dim P As New Program()
        P.Run(Sub() P.Form.Close())
        Assert.True(P.Thread.Join(10000))
    End Sub
End Class
