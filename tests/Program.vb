<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Starts Folder Axe through its own entry point on a thread of its own, as the program starts, with the
'download server and browser stand-ins of stubs/ reached through http_proxy and the PATH.
Public Class Program
    Implements IDisposable

    Shared ReadOnly Downloads As String = NewFolder()
    Shared ReadOnly Browser As String = Path.GetTempFileName()

    Public ReadOnly Thread As Thread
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
        Thread = New Thread(Sub() GetType(Folder_Axe.Folder_Axe).Assembly.EntryPoint.Invoke(Nothing, {New String() {}}))
        Thread.SetApartmentState(ApartmentState.STA)
        Thread.Start()
        Dim Deadline = DateTime.Now.AddSeconds(30)
        Do Until (Form IsNot Nothing AndAlso Form.IsHandleCreated) OrElse DateTime.Now > Deadline
            Thread.Sleep(100)
            Form = Application.OpenForms.OfType(Of Folder_Axe.Folder_Axe).Except(Before).FirstOrDefault()
        Loop
    End Sub

    'Runs on the program's own thread.
    Public Function Run(Of T)(Job As Func(Of T)) As T
        Return Form.Invoke(Job)
    End Function

    Public Sub Run(Job As Action)
        Form.Invoke(Job)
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

    'The URLs that the browser stand-in was given, waiting a little for the first.
    Public Function Browsed() As String()
        Dim Deadline = DateTime.Now.AddSeconds(10)
        Do Until File.ReadAllText(Browser) <> "" OrElse DateTime.Now > Deadline
            Thread.Sleep(100)
        Loop
        Return File.ReadAllLines(Browser)
    End Function

    'Clicks a link as the mouse does, through the control's own LinkClicked event.
    Public Shared Sub ClickLink(Link As Control, Args As EventArgs)
        Link.GetType().GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Link, {Args})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing AndAlso Thread.IsAlive Then Form.BeginInvoke(Sub() Form.Close())
        Thread.Join(10000)
        For Each Folder In Folders
            Directory.Delete(Folder, True)
        Next
    End Sub

    Shared Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "FolderAxeTest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function
End Class
