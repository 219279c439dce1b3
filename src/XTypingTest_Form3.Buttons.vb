' Wires the form's buttons, a pause checkbox and the typing box's events: the buttons hand off to
' cancel_work and load_result, the checkbox stops or restarts Timer2, and RichTextBox2 switches
' the keyboard input language on focus and counts keystrokes. The language choice and counters
' live in fields shared with the rest of the class.
Partial Public Class XTypingTest_Form3
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        cancel_work()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        load_result()
    End Sub

    Private Sub pause_timer_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles pause_timer.CheckedChanged
        ' Unchecked resumes Timer2 and shows LinkLabel1; checked stops the timer and hides the
        ' link while paused.
        If pause_timer.Checked = False Then
            Timer2.Enabled = True
            Label2.Text = "Time "
            LinkLabel1.Visible = True
        Else
            Timer2.Enabled = False
            Label2.Text = "Time (paused)"
            LinkLabel1.Visible = False
        End If
    End Sub

    Private Sub RichTextBox2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles RichTextBox2.Enter
        ' Only the two Indic layouts switch here; any other language type leaves the input
        ' language as it is.
        If global_language_type = "inscript" Then
            InputLanguage.CurrentInputLanguage = hindiInput
        ElseIf global_language_type = "raavi" Then
            InputLanguage.CurrentInputLanguage = punjabiInput
        End If
    End Sub

    Private Sub RichTextBox2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles RichTextBox2.GotFocus
        If global_language_type = "inscript" Then
            InputLanguage.CurrentInputLanguage = hindiInput
        ElseIf global_language_type = "raavi" Then
            InputLanguage.CurrentInputLanguage = punjabiInput
        ElseIf global_language_type = "gail" Or global_language_type = "english" Or global_language_type = "kruti" Or global_language_type = "asees" Then
            InputLanguage.CurrentInputLanguage = EnglishInput
        End If
    End Sub

    Private Sub RichTextBox2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles RichTextBox2.KeyDown
        ' Counts every KeyDown, including modifier and auto-repeat keys, and refreshes the labels
        ' before the key changes the text.
        count_total_key_press += 1
        Me.count_right_words.Text = CStr(count_right)
        Me.count_mistakes.Text = CStr(count_wrong)
    End Sub
End Class
