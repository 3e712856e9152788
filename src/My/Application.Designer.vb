Namespace My

    'The start: the compiler's My template supplies Main, which runs this application.
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        'The main form is the default instance, which New_Version reads and re-enables.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Folder_Axe.Folder_Axe
        End Sub
    End Class
End Namespace
