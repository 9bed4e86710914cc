''' <summary>
''' A fresh copy of stubs/TellaviaUI made the current folder, where TBDSetup is started as the
''' program starts it, and a timer that answers the modal MsgBox dialogs: it records each title and
''' gives the next queued answer, or OK once the queue is empty. An exception that an event handler
''' throws fails the test when the shell is disposed.
''' </summary>
Friend Class Shell
    Implements IDisposable

    Public ReadOnly Folder As String
    Public ReadOnly Titles As New List(Of String)
    Private ReadOnly Answers As New Queue(Of DialogResult)
    Private ReadOnly Forms As New List(Of TBDSetup)
    Private WithEvents Ticker As New Timer
    Private Answered As Form
    Private Thrown As Exception

    Public Sub New()
        Dim stub As String
        stub = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "TellaviaUI")
        Folder = Path.Combine(Path.GetTempPath(), "IxvoVex-" & Guid.NewGuid().ToString("N"))
        My.Computer.FileSystem.CopyDirectory(stub, Folder)
        Environment.CurrentDirectory = Folder
        Ticker.Interval = 50
        Ticker.Start()
        AddHandler Application.ThreadException, AddressOf Handler_Threw
    End Sub

    Public Sub Answer(ByVal reply As DialogResult)
        Answers.Enqueue(reply)
    End Sub

    Public Function Start() As TBDSetup
        Dim form As New TBDSetup
        Forms.Add(form)
        form.Show()
        Return form
    End Function

    Public Function Read(ByVal name As String) As String
        Return File.ReadAllText(Path.Combine(Folder, name))
    End Function

    Public Sub Write(ByVal name As String, ByVal text As String)
        File.WriteAllText(Path.Combine(Folder, name), text)
    End Sub

    Private Sub Ticker_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ticker.Tick
        For Each open As Form In Application.OpenForms
            If open.Modal AndAlso open IsNot Answered Then
                Answered = open
                Titles.Add(open.Text)
                If Answers.Count > 0 Then
                    open.DialogResult = Answers.Dequeue()
                Else
                    open.DialogResult = DialogResult.OK
                End If
                Exit For
            End If
        Next
    End Sub

    Private Sub Handler_Threw(ByVal sender As System.Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        If Thrown Is Nothing Then
            Thrown = e.Exception
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Stop()
        RemoveHandler Application.ThreadException, AddressOf Handler_Threw
        For Each form In Forms
            form.Dispose()
        Next
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Folder, True)
        If Thrown IsNot Nothing Then
            Throw New Exception("An event handler threw", Thrown)
        End If
    End Sub
End Class
