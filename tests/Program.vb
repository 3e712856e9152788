<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Starts Folder Axe through its own entry point on a thread of its own, as the program starts, with the
'download server and browser stand-ins of stubs/ reached through http_proxy and the PATH.
Public Class Program
    Implements IDisposable

    'The download server's folder and the browser's record, kept beside the tests' build.
    Shared ReadOnly Downloads As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "downloads")
    Shared ReadOnly Browser As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "browsed.txt")

    Public ReadOnly MainThread As Thread
    Public ReadOnly Form As Folder_Axe.Folder_Axe
    Private ReadOnly Folders As New List(Of String)

    Shared Sub New()
        Dim Probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Probe.Start()
        Dim Port As Integer = CType(Probe.LocalEndpoint, Net.IPEndPoint).Port
        Probe.Stop()
        Dim Server As New DownloadServer.DownloadServer(Port, Downloads)
        Directory.CreateDirectory(Path.Combine(Downloads, "uploads"))
        Dim Stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & Port & "/")
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", Browser)
        Environment.SetEnvironmentVariable("PATH", Stubs & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    'NewestVersion is the first line the download server hands out; Nothing leaves the file away (404).
    Public Sub New(Optional NewestVersion As String = Nothing)
        Dim Versions As String = Path.Combine(Downloads, "uploads", "program_versions.txt")
        If NewestVersion Is Nothing Then File.Delete(Versions) Else File.WriteAllText(Versions, NewestVersion & vbLf)
        File.WriteAllText(Browser, "")
        Dim Before = Application.OpenForms.OfType(Of Folder_Axe.Folder_Axe).ToList()
        MainThread = New Thread(Sub() GetType(Folder_Axe.Folder_Axe).Assembly.EntryPoint.Invoke(Nothing, {New String() {}}))
        MainThread.SetApartmentState(ApartmentState.STA)
        MainThread.Start()
        Dim Deadline = DateTime.Now.AddSeconds(30)
        Do Until (Form IsNot Nothing AndAlso Form.IsHandleCreated) OrElse DateTime.Now > Deadline
            Thread.Sleep(100)
            Form = Application.OpenForms.OfType(Of Folder_Axe.Folder_Axe).Except(Before).FirstOrDefault()
        Loop
        'The download pumps messages, so the version check is waited for before the test goes on.
        WaitFor(Function() Not Form.rtxtLog.Text.EndsWith("Checking for new version..."))
    End Sub

    'Waits, up to ten seconds, until Probe holds on the program's thread.
    Public Sub WaitFor(Probe As Func(Of Boolean))
        Dim Deadline = DateTime.Now.AddSeconds(10)
        Do Until Run(Probe) OrElse DateTime.Now > Deadline
            Thread.Sleep(100)
        Loop
    End Sub

    'Runs on the program's own thread: Mono's BeginInvoke always posts there, where its Invoke may not.
    Public Function Run(Of T)(Job As Func(Of T)) As T
        Return Form.EndInvoke(Form.BeginInvoke(Job))
    End Function

    Public Sub Run(Job As Action)
        Form.EndInvoke(Form.BeginInvoke(Job))
    End Sub

    Public ReadOnly Property Log As String
        Get
            Return Run(Function() Form.rtxtLog.Text)
        End Get
    End Property

    'Whether the last occurrence of Text in the log is red.
    Public Function IsRed(Text As String) As Boolean
        Return Run(Function()
                       Form.rtxtLog.Select(Form.rtxtLog.Text.LastIndexOf(Text), Text.Length)
                       Return Form.rtxtLog.SelectionColor.ToArgb() = Color.Red.ToArgb()
                   End Function)
    End Function

    'The URLs that the browser stand-in was given, waiting a little for Count of them.
    Public Function Browsed(Optional Count As Integer = 1) As String()
        Dim Deadline = DateTime.Now.AddSeconds(10)
        Do Until File.ReadAllLines(Browser).Length >= Count OrElse DateTime.Now > Deadline
            Thread.Sleep(100)
        Loop
        Return File.ReadAllLines(Browser)
    End Function

    'Clicks a link as the mouse does, through the control's own LinkClicked event.
    Public Shared Sub ClickLink(Link As Control, Args As EventArgs)
        Link.GetType().GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Link, {Args})
    End Sub

    'Pastes Folder's path from the clipboard, as the user does.
    Public Sub Choose(Folder As String)
        Run(Sub()
                Clipboard.SetText(Folder)
                Form.btnPaste.PerformClick()
            End Sub)
    End Sub

    'Picks the split type's tab, lets Fill set its options, and clicks Split!
    Public Sub Split(Tab As TabPage, Optional Fill As Action = Nothing)
        Run(Sub()
                Form.tbcSplitType.SelectedTab = Tab
                If Fill IsNot Nothing Then Fill()
                Form.btnSplit.PerformClick()
            End Sub)
    End Sub

    'A new folder holding the named files, one byte each; it is removed with the program.
    Public Function MakeFolder(ParamArray Names() As String) As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "FolderAxeTest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Folders.Add(Folder)
        For Each Name In Names
            File.WriteAllText(Path.Combine(Folder, Name), "x")
        Next
        Return Folder
    End Function

    'Gives the files of Folder these lengths in the order the program lists them; returns their names in that order.
    Public Shared Function ListOrder(Folder As String, ParamArray Lengths() As Integer) As String()
        Dim Files() As String = FileIO.FileSystem.GetFiles(Folder).ToArray()
        For I = 0 To Files.Length - 1
            File.WriteAllBytes(Files(I), New Byte(Lengths(I) - 1) {})
        Next
        Return Files.Select(Function(F) Path.GetFileName(F)).ToArray()
    End Function

    'Where each file of Folder is now: the name of its subfolder, or "" at the top.
    Public Shared Function Placed(Folder As String) As Dictionary(Of String, String)
        Return Directory.GetFiles(Folder, "*", SearchOption.AllDirectories).ToDictionary(
            Function(F) Path.GetFileName(F),
            Function(F) If(Path.GetDirectoryName(F) = Folder, "", Path.GetFileName(Path.GetDirectoryName(F))))
    End Function

    'The names of Folder's subfolders, sorted.
    Public Shared Function Subfolders(Folder As String) As String()
        Return Directory.GetDirectories(Folder).Select(Function(D) Path.GetFileName(D)).OrderBy(Function(N) N, StringComparer.Ordinal).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing AndAlso MainThread.IsAlive Then Form.BeginInvoke(Sub() Form.Close())
        MainThread.Join(10000)
        For Each Folder In Folders
            Directory.Delete(Folder, True)
        Next
    End Sub
End Class
