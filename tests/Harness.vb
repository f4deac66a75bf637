Imports System.Reflection
Imports System.Threading
Imports System.Threading.Tasks

''' <summary>
''' Runs each test on the thread of the program's home window (Program runs the program there
''' through its own start). Message boxes are answered from Answers (No
''' for a Yes/No box, OK otherwise, when none is queued) and their texts kept in Dialogs.
''' </summary>
Public Module Ui
    Private homeWindow As BiliPlayer.MetroForm
    Private watcher As System.Windows.Forms.Timer
    Private ReadOnly answered As New HashSet(Of Form)
    Public ReadOnly Dialogs As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly DataFile As String = Environment.GetEnvironmentVariable("STUB_DATA")
    Public ReadOnly OpenLog As String = Environment.GetEnvironmentVariable("XDG_OPEN_LOG")

    Public ReadOnly Property Home As BiliPlayer.MetroForm
        Get
            Return homeWindow
        End Get
    End Property

    ''' <summary>
    ''' Starts the test when the program's window loop is next idle, so that it never runs inside
    ''' one of the program's own handlers.
    ''' </summary>
    Public Function Run(test As Action) As Task
        FindHome()
        Dim outcome As New TaskCompletionSource(Of Boolean)()
        Dim start As EventHandler = Nothing
        start = Sub(sender, e)
                    RemoveHandler Application.Idle, start
                    Try
                        Reset()
                        test()
                        outcome.SetResult(True)
                    Catch ex As Exception
                        outcome.SetException(ex)
                    End Try
                End Sub
        homeWindow.BeginInvoke(New MethodInvoker(Sub() AddHandler Application.Idle, start))
        Return outcome.Task
    End Function

    ''' <summary>
    ''' Waits for the home window of the program's current run (Program starts a new run when a test
    ''' has closed it) and gives its thread a watcher for message boxes.
    ''' </summary>
    Private Sub FindHome()
        If homeWindow IsNot Nothing AndAlso Not homeWindow.IsDisposed Then Return
        Dim deadline As Date = Now.AddSeconds(30)
        homeWindow = Nothing
        Do While homeWindow Is Nothing
            If Now > deadline Then Throw New TimeoutException("the home window did not open")
            Thread.Sleep(50)
            Try
                homeWindow = Application.OpenForms.OfType(Of BiliPlayer.MetroForm)().FirstOrDefault(Function(f) f.IsHandleCreated AndAlso Not f.IsDisposed)
            Catch ex As InvalidOperationException
            End Try
        Loop
        homeWindow.Invoke(New MethodInvoker(
            Sub()
                watcher = New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler watcher.Tick, AddressOf AnswerMessageBoxes
                watcher.Start()
            End Sub))
        CloseWhenFinished(homeWindow)
    End Sub

    ''' <summary>
    ''' Closes what an earlier test left open, forgets its dialogs, empties the launcher's log and
    ''' opens the home page twice, so that the player's two steps back land on it.
    ''' </summary>
    Private Sub Reset()
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            If window IsNot homeWindow AndAlso Not window.InvokeRequired Then window.Close()
        Next
        Dialogs.Clear()
        Answers.Clear()
        If File.Exists(OpenLog) Then File.Delete(OpenLog)
        For Each visit In {1, 2}
            homeWindow.WebBrowser1.Navigate("http://www.bilibili.com/")
            WaitFor(Function() Not homeWindow.WebBrowser1.IsBusy AndAlso homeWindow.linkbox.Text = "http://www.bilibili.com/", "the home page")
        Next
    End Sub

    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            If Not answered.Add(box) Then Continue For
            Dim field = Function(name As String) box.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
            Dialogs.Add(CStr(field("msgbox_text")))
            Console.WriteLine("message box: " & Dialogs.Last())
            Dim buttons As MessageBoxButtons = CType(field("msgbox_buttons"), MessageBoxButtons)
            If Answers.Count > 0 Then
                box.DialogResult = Answers.Dequeue()
            ElseIf buttons = MessageBoxButtons.YesNo Then
                box.DialogResult = DialogResult.No
            Else
                box.DialogResult = DialogResult.OK
            End If
        Next
    End Sub

    ''' <summary>
    ''' Pumps the window messages until the condition holds, or fails the test after 15 seconds.
    ''' </summary>
    Public Sub WaitFor(condition As Func(Of Boolean), what As String)
        Dim deadline As Date = Now.AddSeconds(15)
        Do Until condition()
            If Now > deadline Then Throw New TimeoutException("timed out waiting for " & what & "; dialogs: " & String.Join(" | ", Dialogs) & "; home at " & homeWindow.linkbox.Text & If(homeWindow.WebBrowser1.IsBusy, " (loading)", ""))
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Pumps the window messages for a while, for checks that something does not happen.
    ''' </summary>
    Public Sub Pump(milliseconds As Integer)
        Dim deadline As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Public Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    Public Function OpenedAddresses() As String()
        If Not File.Exists(OpenLog) Then Return New String() {}
        Return File.ReadAllLines(OpenLog)
    End Function
End Module

Public Module Data
    ''' <summary>
    ''' Runs the action with one text of the stub server's data file replaced, then restores it.
    ''' </summary>
    Public Sub WithData(find As String, replacement As String, action As Action)
        Dim original As String = File.ReadAllText(DataFile)
        Assert.Contains(find, original)
        File.WriteAllText(DataFile, original.Replace(find, replacement))
        Try
            action()
        Finally
            File.WriteAllText(DataFile, original)
        End Try
    End Sub
End Module
