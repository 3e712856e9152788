'Stand-in for System.Diagnostics.Process.Start(url), compiled into the program off Windows only (see
'src/FolderAxe.vbproj). Mono 6.8 on Linux finds xdg-open for a URL but then reports failure without
'running it, so every link of the program would throw. This runs "xdg-open URL", as Mono means to.
Friend Class Process

    Public Shared Function Start(ByVal Url As String) As System.Diagnostics.Process
        Return System.Diagnostics.Process.Start("xdg-open", Url)
    End Function
End Class
