Partial Public Class XTypingTest_Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads lesson global_lesson_id of global_language_type and sets the clock to its time. The
    ''' clock starts with the first key typed.
    ''' </summary>
    Private Sub XTypingTest_Form3_Load(sender As Object, e As EventArgs) Handles Me.Load
        EnglishInput = InputLanguage.FromCulture(New Globalization.CultureInfo("en-US"))
        hindiInput = InputLanguage.FromCulture(New Globalization.CultureInfo("hi-IN"))
        punjabiInput = InputLanguage.FromCulture(New Globalization.CultureInfo("pa"))
        ascii_to_unicode()
        relation_key()
        raavi_unicode_to_ascii()
        str_asc()

        ' The same markup that refresh_datagridview strips for the grid.
        stglobal = load_lesson_data(global_lesson_id, global_language_type).Replace("<div>", "").Replace("</div>", "").Replace("&quot;", Chr(34)).Replace("  ", " ").Replace("&nbsp;", "")
        RichTextBox1.Text = stglobal
        count_words = Module8.Count_words(stglobal)
        time_given_seconds = load_lesson_time(global_lesson_id, global_language_type) * 60
        form_time = time_given_seconds
        show_time_left()

        ' A text box draws with the font of that name, so the family is named rather than handed
        ' over; a private family has no metrics for text boxes under Mono.
        If global_language_type = "kurti" Then
            RichTextBox1.Font = New Font(pfc.Families(2).Name, 24)
            RichTextBox2.Font = New Font(pfc.Families(2).Name, 24)
        ElseIf global_language_type = "asees" Then
            RichTextBox1.Font = New Font(pfc.Families(1).Name, 24)
            RichTextBox2.Font = New Font(pfc.Families(1).Name, 24)
        End If

        ' The first word is marked as KeyPress marks each next one.
        If global_exam_style = "exam1" Then
            RichTextBox1.Select(0, (stglobal & " ").IndexOf(" "))
            RichTextBox1.SelectionColor = Color.Red
            RichTextBox1.SelectionBackColor = Color.DeepSkyBlue
        End If

        TableLayoutPanel1.Visible = False
        TableLayoutPanel2.Visible = False
    End Sub

    Private Sub XTypingTest_Form3_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Timer1.Stop()
        Timer2.Stop()
        form3_active = False
    End Sub

    ''' <summary>
    ''' Counts the time left down by one second and scores the test when it runs out.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        form_time = form_time - 1
        show_time_left()
        If form_time <= 0 Then
            load_result()
        End If
    End Sub

    Sub show_time_left()
        Label1.Text = (form_time \ 60) & ":" & (form_time Mod 60).ToString("00")
    End Sub
End Class
