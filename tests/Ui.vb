Imports System.Reflection

''' <summary>
''' Answers the modal dialogs that a handler under test opens: each message box or file dialog
''' takes the next queued answer. Under Mono both are forms in Application.OpenForms, so a timer
''' on the test's thread finds them during the modal loop.
''' </summary>
Public Module Ui
    Private ReadOnly Answers As New Queue(Of Object)
    ''' <summary>The text of every message box answered, in order.</summary>
    Public ReadOnly Seen As New List(Of String)

    ''' <summary>
    ''' Runs the action while answering dialogs: a MsgBoxResult clicks that button of the next
    ''' message box, a String types that path into the next file dialog or that text into the next
    ''' input box and accepts it, Nothing cancels the next file dialog or input box.
    ''' </summary>
    Public Sub Run(ByVal action As Action, ByVal ParamArray replies() As Object)
        Answers.Clear()
        Seen.Clear()
        For Each reply In replies
            Answers.Enqueue(reply)
        Next
        Dim clock As New Timer With {.Interval = 100}
        AddHandler clock.Tick, AddressOf Tick
        clock.Start()
        Try
            action()
        Finally
            clock.Stop()
            clock.Dispose()
        End Try
        Assert.True(Answers.Count = 0, "unanswered: " & Answers.Count & "; seen: " & String.Join(" | ", Seen))
    End Sub

    Private Busy As Boolean

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        If Busy Then Return
        Busy = True
        Try
            For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                Dim name = frm.GetType().Name
                If name = "MessageBoxForm" Then
                    Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
                    Dim shown = CStr(frm.GetType().GetField("msgbox_text", flags).GetValue(frm))
                    Dim buttons = TryCast(frm.GetType().GetField("buttons", flags).GetValue(frm), Button())
                    If buttons Is Nothing Then Continue For
                    Dim wanted = If(Answers.Count = 0, "", Answers.Peek().ToString())
                    Dim chosen = buttons.FirstOrDefault(Function(btn) btn IsNot Nothing AndAlso String.Equals(btn.Text.Replace("&", ""), wanted, StringComparison.OrdinalIgnoreCase))
                    Seen.Add(shown)
                    If chosen Is Nothing Then
                        ' No queued answer fits this box: close it, and Run reports the queue.
                        Answers.Enqueue("unmatched: " & shown)
                        frm.Close()
                    Else
                        Answers.Dequeue()
                        chosen.PerformClick()
                    End If
                ElseIf frm.GetType() Is GetType(Form) AndAlso frm.CancelButton IsNot Nothing Then
                    ' InputBox: a String is typed and accepted, Nothing cancels.
                    Dim typed As String = Nothing
                    If Answers.Count > 0 Then typed = CStr(Answers.Dequeue()) Else Answers.Enqueue("unmatched: " & frm.Text)
                    If typed IsNot Nothing Then frm.Controls.OfType(Of TextBox)().First().Text = typed
                    DirectCast(If(typed Is Nothing, frm.CancelButton, frm.AcceptButton), Button).PerformClick()
                ElseIf name = "DialogForm" Then
                    Dim reply = Answers.Dequeue()
                    Dim dlg = frm.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
                    Accept(dlg, CStr(reply))
                End If
            Next
        Finally
            Busy = False
        End Try
    End Sub

    Private Sub Accept(ByVal dlg As Object, ByVal path As String)
        Dim fd = DirectCast(dlg, FileDialog)
        Dim dialogType = GetType(FileDialog)
        If path Is Nothing Then
            DirectCast(dialogType.GetField("cancelButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fd), Button).PerformClick()
        Else
            Dim combo = dialogType.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fd)
            DirectCast(combo, Control).Text = path
            DirectCast(dialogType.GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fd), Button).PerformClick()
        End If
    End Sub
End Module
