Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs test code on one UI thread with a message loop, as the program does: its forms are
''' default instances (My.Forms), which belong to the thread that made them. While a test runs,
''' a timer answers each modal window the program opens: a message box is recorded in Messages
''' and answered from Answers (OK or Yes when empty); any other modal form is handed to
''' OnDialog, then closed.
''' </summary>
Public Module Ui
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public OnDialog As Action(Of Form)
    Private marshal As Control
    Private ReadOnly handled As New HashSet(Of Form)

    Public Sub Run(ByVal body As Action)
        If marshal Is Nothing OrElse Not marshal.IsHandleCreated OrElse marshal.IsDisposed Then StartThread()
        Dim failure As Exception = Nothing
        marshal.Invoke(New MethodInvoker(
            Sub()
                Try
                    body()
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Lets the message loop run until the condition holds or the seconds pass.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        While Not condition() AndAlso Date.Now < limit
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return condition()
    End Function

    ''' <summary>Closes every open form and forgets the recorded messages.</summary>
    Public Sub Reset()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Messages.Clear()
        Answers.Clear()
        OnDialog = Nothing
    End Sub

    Private Sub StartThread()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(
            Sub()
                marshal = New Control()
                marshal.CreateControl()
                Dim h = marshal.Handle
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler timer.Tick, AddressOf AnswerDialogs
                timer.Start()
                ready.Set()
                ' Application.Exit (the program's Sair) ends the loop; it starts again for the next test.
                Do
                    Application.Run()
                Loop
            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible OrElse handled.Contains(f) Then Continue For
            handled.Add(f)
            If f.GetType().Name = "MessageBoxForm" Then
                Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(CStr(text.GetValue(f)))
                Dim answer As DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.None)
                AnswerMessageBox(f, answer)
            Else
                If OnDialog IsNot Nothing Then OnDialog(f)
                If f.Visible Then f.Close()
            End If
        Next
    End Sub

    Private Sub AnswerMessageBox(ByVal box As Form, ByVal answer As DialogResult)
        ' Mono's message box buttons carry no DialogResult: they are told apart by their text.
        Dim buttons = box.Controls.OfType(Of Button)().ToList()
        Dim wanted = If(answer = DialogResult.None, {"OK", "Yes"}, {answer.ToString()})
        Dim chosen As Button = buttons.FirstOrDefault(Function(b) wanted.Contains(b.Text.Replace("&", ""), StringComparer.OrdinalIgnoreCase))
        If chosen Is Nothing Then chosen = buttons.First()
        chosen.PerformClick()
    End Sub
End Module
