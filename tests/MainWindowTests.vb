Imports System.Reflection

Public Class MainWindowTests
    ''' <summary>
    ''' Row 0 of the gail grid must hold this passage. It has 12 space-separated words, which
    ''' matches the 12 expected in the fourth column.
    ''' </summary>
    Const gail_passage As String = "कमल का नाम सरल है जब तक हम काम करते रहते हैं"
    Const english_passage As String = "The quick brown fox jumps over the lazy dog near the river bank every morning."

    <Fact>
    Sub Main_window_shows_the_trial_and_the_lessons_of_the_database()
        Ui.Run(Sub()
                   ' Checking the gail radio reloads the grid before the label and the rows are
                   ' read.
                   main.RadioButton1.Checked = True
                   Assert.Equal("Trial Version !! ", main.user_name_label.Text)
                   ' The grid keeps 55 rows even where lessons hold no text. Row 49, which is
                   ' lesson 50, shows an empty passage and zeros.
                   Assert.Equal(55, main.dgv.Rows.Count)
                   ' Row cells are lesson number, passage, time and a count that equals the
                   ' passage's word count in both cases shown: 12 here, and 5 for "Keep calm and
                   ' type on" in the edit test.
                   Assert.Equal({1, gail_passage, 5, 12}, {main.dgv.Rows(0).Cells(0).Value, main.dgv.Rows(0).Cells(1).Value, main.dgv.Rows(0).Cells(2).Value, main.dgv.Rows(0).Cells(3).Value})
                   Assert.Equal({"", 0, 0}, {main.dgv.Rows(49).Cells(1).Value, main.dgv.Rows(49).Cells(2).Value, main.dgv.Rows(49).Cells(3).Value})
               End Sub)
    End Sub

    <Fact>
    Sub Each_language_radio_reloads_the_grid_with_its_lessons()
        Ui.Run(Sub()
                   ' Radios and language types are paired by index. Each check must set
                   ' global_language_type and reload the grid from load_lesson_data for that type.
                   Dim radios = {main.RadioButton3, main.RadioButton5, main.RadioButton6, main.RadioButton4, main.RadioButton1, main.RadioButton2}
                   Dim types = {"inscript", "kurti", "asees", "raavi", "gail", "english"}
                   For i = 0 To 5
                       radios(i).Checked = True
                       Assert.Equal(types(i), global_language_type)
                       Assert.Equal(55, main.dgv.Rows.Count)
                       Assert.Equal(load_lesson_data(1, types(i)), main.dgv.Rows(0).Cells(1).Value)
                   Next
                   ' english is checked last in the loop, so its passage is the one left in row 0.
                   Assert.Equal(english_passage, main.dgv.Rows(0).Cells(1).Value)
               End Sub)
    End Sub

    <Fact>
    Sub LetterDesk_link_says_trial_version()
        Ui.Run(Sub()
                   ' The link is clicked by invoking the protected OnLinkClicked through
                   ' reflection. The Ui timer answers the message box it opens and records the
                   ' box's text in messages.
                   GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.LinkLabel2, {New LinkLabelLinkClickedEventArgs(main.LinkLabel2.Links(0))})
                   Assert.Equal({"This is Trial Version"}, messages)
               End Sub)
    End Sub

    <Fact>
    Sub Closing_during_a_test_asks_No_keeps_the_test_and_Yes_submits_it()
        Ui.Run(Sub()
                   main.RadioButton2.Checked = True
                   ' Runs english lesson 1 inside the main window, so closing the window happens
                   ' while a test is in progress.
                   main.practise_lesson_run_datagridview(1)
                   type_keys("The ")
                   ' Waiting past one second lets the test's clock tick before the window is
                   ' closed.
                   wait(1100)
                   ' Answering No refuses the close, and the test keeps running with Timer2 still
                   ' enabled.
                   answer = DialogResult.No
                   main.Close()
                   Assert.True(test_form().Timer2.Enabled)
                   ' Answering Yes submits the test instead of closing. The result panel shows one
                   ' right word, "The", and the main window is not disposed.
                   answer = DialogResult.Yes
                   main.Close()
                   Assert.True(test_form().TableLayoutPanel2.Visible)
                   Assert.Equal("1", test_form().result2_right_words_typed.Text)
                   ' Both close attempts ask the same question. The trial message that follows is
                   ' raised by the submission.
                   Assert.Equal({"Do you really want to stop and submit exam in between ! ", "Do you really want to stop and submit exam in between ! ", "This is Trial Version"}, messages)
                   Assert.False(main.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Sub Edit_saves_the_lesson_into_the_grid_and_Cancel_changes_nothing()
        Ui.Run(Sub()
                   main.RadioButton2.Checked = True
                   ' The editor for lesson 54 is a Form1 hosted in dadpanel1. Single() also checks
                   ' that exactly one editor is open.
                   main.practise_lesson_edit_datagridview(54)
                   Dim editor = main.dadpanel1.Controls.OfType(Of Form1)().Single()
                   editor.lesson_text.Text = "Keep calm and type on"
                   editor.lesson_time.Value = 7
                   ' Saving hides the panel, shows the grid again and refreshes row 53 with the
                   ' text, a time of 7 and a word count of 5.
                   editor.save_button.PerformClick()
                   Assert.True(main.dgv.Visible)
                   Assert.False(main.dadpanel1.Visible)
                   Assert.Equal({"Keep calm and type on", 7, 5}, {main.dgv.Rows(53).Cells(1).Value, main.dgv.Rows(53).Cells(2).Value, main.dgv.Rows(53).Cells(3).Value})

                   ' Reopening the same lesson must read back the saved text and time.
                   main.practise_lesson_edit_datagridview(54)
                   editor = main.dadpanel1.Controls.OfType(Of Form1)().Single()
                   Assert.Equal("Keep calm and type on", editor.lesson_text.Text)
                   Assert.Equal(7, editor.lesson_time.Value)
                   editor.lesson_text.Text = "changed"
                   ' Cancel stores nothing and removes the editor from the panel.
                   editor.cancel_button.PerformClick()
                   Assert.Equal("Keep calm and type on", load_lesson_data(54, "english"))
                   Assert.Empty(main.dadpanel1.Controls.OfType(Of Form1)())

                   ' Edit in the first row of a grid sorted last lesson first.
                   main.dgv.Sort(main.dgv.Columns(0), ComponentModel.ListSortDirection.Descending)
                   ' With the grid sorted descending, clicking column 4 of row 0 must edit lesson
                   ' 55, the lesson shown in that row, and not lesson 1 by row position.
                   GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.dgv, {New DataGridViewCellEventArgs(4, 0)})
                   main.dgv.Sort(main.dgv.Columns(0), ComponentModel.ListSortDirection.Ascending)
                   Assert.Equal(55, global_lesson_id)
                   ' Ui.Run only cancels a test form, so the editor is closed here to leave the
                   ' panel empty.
                   main.dadpanel1.Controls.OfType(Of Form1)().Single().cancel_button.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Sub Saved_lessons_read_back_as_stored_and_missing_ones_are_empty()
        Ui.Run(Sub()
                   ' A fresh type name per run keeps lessons saved by earlier runs out of the
                   ' check.
                   Dim lesson_type = "t" & Guid.NewGuid().ToString("N")
                   save_lesson_data(3, lesson_type, "first", 1)
                   ' A second save of the same lesson and type replaces the first. The apostrophe
                   ' and the doubled quotes must round-trip unchanged.
                   save_lesson_data(3, lesson_type, "it's ""quoted""", 4)
                   Assert.Equal("it's ""quoted""", load_lesson_data(3, lesson_type))
                   Assert.Equal(4, load_lesson_time(3, lesson_type))
                   ' A lesson never saved reads back as an empty string with time 0.
                   Assert.Equal("", load_lesson_data(4, lesson_type))
                   Assert.Equal(0, load_lesson_time(4, lesson_type))
               End Sub)
    End Sub
End Class
