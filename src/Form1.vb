Public Class Form1
    ''' <summary>
    ''' Form4 creates a Form1 when it starts, so the lesson is read here and not in the
    ''' constructor.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lesson_text.Text = load_lesson_data(global_lesson_id, global_language_type)
        lesson_time.Value = load_lesson_time(global_lesson_id, global_language_type)
        ' The fonts the grid shows these lessons in, by name as XTypingTest_Form3 sets them.
        If global_language_type = "kurti" Then
            lesson_text.Font = New Font(pfc.Families(2).Name, 12)
        ElseIf global_language_type = "asees" Then
            lesson_text.Font = New Font(pfc.Families(1).Name, 12)
        End If
    End Sub

    Private Sub save_button_Click(sender As Object, e As EventArgs) Handles save_button.Click
        save_lesson_data(global_lesson_id, global_language_type, lesson_text.Text, lesson_time.Value)
        Form4.refresh_datagridview(global_language_type)
        cancel_work()
    End Sub

    Private Sub cancel_button_Click(sender As Object, e As EventArgs) Handles cancel_button.Click
        cancel_work()
    End Sub

    ''' <summary>
    ''' Goes back to the main window, as XTypingTest_Form3.cancel_work does.
    ''' </summary>
    Sub cancel_work()
        Form4.show_main_form_contorls()
        Form4.dadpanel1.Visible = False
        Me.Dispose()
    End Sub
End Class
