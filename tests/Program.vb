<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Starts Folder Axe through its own entry point on a thread of its own, as the program starts itself.
Public Class Program
    Implements IDisposable

    Public ReadOnly Thread As Thread
    Public ReadOnly Form As Folder_Axe.Folder_Axe

    Public Sub New()
        Dim Before = Application.OpenForms.OfType(Of Folder_Axe.Folder_Axe).ToList()
        Thread = New Thread(Sub() GetType(Folder_Axe.Folder_Axe).Assembly.EntryPoint.Invoke(Nothing, {New String() {}}))
        Thread.SetApartmentState(ApartmentState.STA)
        Thread.Start()
        Dim Deadline = DateTime.Now.AddSeconds(30)
        Do
            Form = Application.OpenForms.OfType(Of Folder_Axe.Folder_Axe).Except(Before).FirstOrDefault()
            Thread.Sleep(100)
        Loop Until (Form IsNot Nothing AndAlso Form.IsHandleCreated AndAlso Log.Contains("Checking for new version")) OrElse DateTime.Now > Deadline
    End Sub

    'Runs on the form's thread.
    Public Function Run(Of T)(Job As Func(Of T)) As T
        Return Form.Invoke(Job)
    End Function

    Public Sub Run(Job As Action)
        Form.Invoke(Job)
    End Sub

    Public ReadOnly Property Log As String
        Get
            Return If(Form Is Nothing, "", Run(Function() Form.rtxtLog.Text))
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        If Thread.IsAlive AndAlso Not Form.IsDisposed Then Form.BeginInvoke(Sub() Form.Close())
        Thread.Join(10000)
    End Sub
End Class
