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
    Private ReadOnly done As New HashSet(Of Form)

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

    ''' <summary>Answers the next file dialog with this file, as a user would type its name and press Open.</summary>
    Public Sub ChooseFile(ByVal path As String)
        OnDialog = Sub(f)
                       Dim all = Descendants(f).ToList()
                       Dim name = all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                       name.Text = path
                       all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                   End Sub
    End Sub

    ''' <summary>Raises a control's event as the user's action would, through its On... method.</summary>
    Public Sub Raise(ByVal c As Control, ByVal onMethod As String, ByVal e As EventArgs)
        c.GetType().GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    Private Sub StartThread()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(
            Sub()
                marshal = New Control()
                marshal.CreateControl()
                Dim h = marshal.Handle
                ready.Set()
                ' Application.Exit (the program's Sair) ends the loop and its timers; both start
                ' again for the next test.
                Do
                    Using timer As New System.Windows.Forms.Timer With {.Interval = 100}
                        AddHandler timer.Tick, AddressOf AnswerDialogs
                        timer.Start()
                        Application.Run()
                    End Using
                Loop
            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Friend Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            ' A click or close can come before the window takes input; it is repeated until it closes.
            Dim first As Boolean = handled.Add(f)
            ' A dialog shown again (a default instance's ShowDialog), even before the next tick, is answered again.
            If first Then AddHandler f.VisibleChanged, Sub() If Not f.Visible Then handled.Remove(f) : done.Remove(f)
            If f.GetType().Name = "MessageBoxForm" Then
                If first Then
                    Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    Messages.Add(CStr(text.GetValue(f)))
                    f.Tag = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.None)
                End If
                AnswerMessageBox(f, CType(f.Tag, DialogResult))
            ElseIf first Then
                ' Run outside this tick, so that the boxes the handler's actions open are answered too.
                Dim handler = OnDialog
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    If handler IsNot Nothing Then handler(f)
                                                    done.Add(f)
                                                End Sub))
            ElseIf done.Contains(f) Then
                f.Close()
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
