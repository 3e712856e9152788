''' <summary>
''' Shows the current and newest version numbers read from Folder_Axe, offers a link to open the
''' download page, and re-enables Folder_Axe whenever the form closes.
''' </summary>
Public Class New_Version

    Private Sub New_Version_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblCurrVer.Text = "Current Version: " & Folder_Axe.Ver
        Me.lblNewVer.Text = "Newest Version: " & Folder_Axe.NewVer
    End Sub

    Private Sub New_Version_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        'reenable window
        Folder_Axe.Enabled = True
    End Sub

    Private Sub llblFAPage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblFAPage.LinkClicked
        'open page in default browser
        Process.Start("http://folderaxeapps.example/folder-axe.html")
        ' Closing here raises FormClosing, so the main window is re-enabled on this path too.
        Me.Close()
    End Sub
End Class
