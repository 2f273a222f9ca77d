<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program on a thread of its own as its start does (My.Application.Run opens the
''' startup form), runs test steps on that thread, where the program's default form instances
''' live, and answers the message boxes that it shows, keeping their title and text.
''' </summary>
Friend NotInheritable Class ProgramUnderTest
    Implements IDisposable

    Private ReadOnly ui As Thread
    Private marshal As Control
    Private ReadOnly ready As New ManualResetEventSlim
    Private ReadOnly answers As New Queue(Of DialogResult)
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answered As New HashSet(Of Form)

    Public Sub New()
        ui = New Thread(AddressOf Main) With {.IsBackground = True}
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ready.Wait(TimeSpan.FromSeconds(30))
        WaitUntil(Function() Forms.Form1.Visible)
        If Database.ConnectionString Is Nothing Then Database.ConnectionString = [Get](Function() Forms.Form1.tx_sql.Text)
    End Sub

    Private Sub Main()
        marshal = New Control()
        marshal.CreateControl()
        Dim answerer As New Windows.Forms.Timer With {.Interval = 40}
        AddHandler answerer.Tick, AddressOf AnswerMessageBoxes
        answerer.Start()
        ready.Set()
        Global.Phan_mem_ban_ao_quan.My.MyProject.Application.Run(New String() {})
    End Sub

    ''' <summary>Waits for the program's message loop to end; True when it has.</summary>
    Public Function Ends(Optional seconds As Integer = 10) As Boolean
        Return ui.Join(TimeSpan.FromSeconds(seconds))
    End Function

    ''' <summary>Queues the answers that the next message boxes get; others get their first button.</summary>
    Public Sub Answer(ParamArray results() As DialogResult)
        SyncLock answers
            For Each result As DialogResult In results
                answers.Enqueue(result)
            Next
        End SyncLock
    End Sub

    ''' <summary>What a user types into the next message box before it is answered.</summary>
    Public TypedInMessageBox As String

    ''' <summary>The file that the next file dialog the program opens gets, as a user picks it.</summary>
    Public FileToChoose As String

    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If form.GetType().Name = "DialogForm" AndAlso form.Visible AndAlso form.Modal AndAlso FileToChoose IsNot Nothing AndAlso Not answered.Contains(form) Then
                answered.Add(form)
                Dim controls As List(Of Control) = AllControls(form)
                controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileToChoose
                FileToChoose = Nothing
                controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
            End If
            If form.GetType().Name = "MessageBoxForm" AndAlso form.Visible AndAlso form.Modal AndAlso Not answered.Contains(form) Then
                answered.Add(form)
                Dim text As String = CStr(form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form))
                Dim buttons() As Button = CType(form.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), Button())
                SyncLock Messages
                    Messages.Add(form.Text & ": " & text)
                End SyncLock
                If TypedInMessageBox IsNot Nothing Then TypeText(form.ActiveControl, TypedInMessageBox)
                TypedInMessageBox = Nothing
                Dim choice As String
                SyncLock answers
                    choice = If(answers.Count > 0, answers.Dequeue().ToString(), buttons.First(Function(b) b IsNot Nothing).Text)
                End SyncLock
                ' Mono's buttons answer through their click handlers; their text names the answer.
                buttons.First(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = choice).PerformClick()
            End If
        Next
    End Sub

    Private Shared Function AllControls(parent As Control) As List(Of Control)
        Dim result As New List(Of Control)
        For Each child As Control In parent.Controls
            result.Add(child)
            result.AddRange(AllControls(child))
        Next
        Return result
    End Function

    ''' <summary>Runs a step on the program's thread and returns when it has ended.</summary>
    Public Sub Run(action As Action)
        [Get](Function()
                  action()
                  Return True
              End Function)
    End Sub

    Public Function [Get](Of T)(func As Func(Of T)) As T
        If Thread.CurrentThread Is ui Then Return func()
        Dim result As IAsyncResult = marshal.BeginInvoke(func)
        Dim deadline As DateTime = DateTime.Now.AddMinutes(2)
        While Not result.AsyncWaitHandle.WaitOne(100)
            If Not ui.IsAlive Then Throw New InvalidOperationException("the program has ended")
            If DateTime.Now > deadline Then Throw New TimeoutException("the step has not ended")
        End While
        Return CType(marshal.EndInvoke(result), T)
    End Function

    ''' <summary>Waits, letting the program's timers run, until the condition holds on its thread.</summary>
    Public Sub WaitUntil(condition As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        While Not [Get](condition)
            If DateTime.Now > deadline Then Throw New TimeoutException("condition not reached")
            Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>The messages shown so far whose title or text holds the given words.</summary>
    Public Function Shown(words As String) As Boolean
        SyncLock Messages
            Return Messages.Any(Function(m) m.Contains(words))
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If ui.IsAlive Then
            Try
                marshal.BeginInvoke(New Action(AddressOf Application.ExitThread))
            Catch ex As InvalidOperationException
            End Try
            ' Mono's message loop keeps running when the request closes a message box that just opened.
            If Not ui.Join(TimeSpan.FromSeconds(20)) Then ui.Abort()
        End If
    End Sub
End Class
