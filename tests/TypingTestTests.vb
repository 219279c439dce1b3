Imports System.Reflection

Public Class TypingTestTests
    ''' <summary>
    ''' The first english passage, expected in the typing test's source box for lesson 1.
    ''' </summary>
    Const english_passage As String = "The quick brown fox jumps over the lazy dog near the river bank every morning."

    <Fact>
    Sub Run_opens_the_lesson_with_its_clock_and_first_word_marked()
        Ui.Run(Sub()
                   main.RadioButton2.Checked = True
                   ' Running a lesson hides the grid and hosts the test form in dadpanel1.
                   main.practise_lesson_run_datagridview(1)
                   Assert.False(main.dgv.Visible)
                   Assert.Equal(english_passage, test_form().RichTextBox1.Text)
                   ' The clock starts at the lesson time, so 5 minutes shows as 5:00. The first
                   ' word of the passage is selected and coloured red.
                   Assert.Equal("5:00", test_form().Label1.Text)
                   Assert.Equal("The", test_form().RichTextBox1.SelectedText)
                   Assert.Equal(Color.Red, test_form().RichTextBox1.SelectionColor)
                   Assert.False(test_form().TableLayoutPanel2.Visible)
                   ' Button1 leaves the test: the grid returns and the form is gone from the
                   ' panel.
                   test_form().Button1.PerformClick()
                   Assert.True(main.dgv.Visible)
                   Assert.Null(test_form())
               End Sub)
    End Sub

    <Fact>
    Sub A_lesson_of_one_word_or_none_says_not_enough_data()
        Ui.Run(Sub()
                   main.RadioButton2.Checked = True
                   ' Lesson 51 now holds one word and lesson 50 is empty. Both are refused with a
                   ' message, and no test form opens.
                   save_lesson_data(51, "english", "single", 1)
                   main.practise_lesson_run_datagridview(51)
                   main.practise_lesson_run_datagridview(50)
                   Assert.Equal({"Not enough data", "Not enough data"}, messages)
                   Assert.Null(test_form())
                   Assert.True(main.dgv.Visible)
                   ' lab_lesson takes the lesson number from the label's Tag. For the empty lesson
                   ' 50 it too must leave the grid showing.
                   main.lab_lesson(New Label With {.Tag = 50}, EventArgs.Empty)
                   Assert.True(main.dgv.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub Typing_scores_words_moves_clock_and_progress_and_Submit_shows_the_result()
        Ui.Run(Sub()
                   main.RadioButton2.Checked = True
                   main.practise_lesson_run_datagridview(1)
                   Dim test = test_form()
                   ' The, quikc and brown are complete words, and quikc is the only one that
                   ' differs from the passage. The trailing j is not scored yet.
                   type_keys("The quikc brown j")
                   ' The counts shown are those standing when the last key went down.
                   Assert.Equal({"2", "1"}, {test.count_right_words.Text, test.count_mistakes.Text})
                   Assert.NotNull(test.progress_pic.Image)
                   ' Waiting past one second moves the clock off 5:00.
                   wait(1100)
                   Assert.NotEqual("5:00", test.Label1.Text)
                   ' Checking pause_timer stops Timer2, and unchecking it restarts the timer.
                   test.pause_timer.Checked = True
                   Assert.False(test.Timer2.Enabled)
                   test.pause_timer.Checked = False
                   Assert.True(test.Timer2.Enabled)
                   ' Button3 submits the test. The result counts 2 right words out of 4 typed,
                   ' with the unfinished j counted as typed.
                   test.Button3.PerformClick()
                   Assert.True(test.TableLayoutPanel2.Visible)
                   Assert.Equal({"2", "4"}, {test.result2_right_words_typed.Text, test.result2_total_words_typed.Text})
                   Assert.Equal({"This is Trial Version"}, messages)
                   ' Button4 returns to the grid and clears form3_active.
                   test.Button4.PerformClick()
                   Assert.True(main.dgv.Visible)
                   Assert.False(form3_active)
               End Sub)
    End Sub

    <Fact>
    Sub Time_running_out_submits_and_Ok_goes_back()
        Ui.Run(Sub()
                   main.RadioButton2.Checked = True
                   ' A lesson time of 0 leaves no time at all, so the first clock tick after the
                   ' wait ends the test and submits it.
                   save_lesson_data(52, "english", "one two three four", 0)
                   main.practise_lesson_run_datagridview(52)
                   type_keys("one ")
                   wait(1500)
                   Assert.True(test_form().TableLayoutPanel2.Visible)
                   Assert.Equal({"This is Trial Version"}, messages)
                   ' Next_button on the result panel returns to the grid.
                   test_form().Next_button.PerformClick()
                   Assert.True(main.dgv.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub Typing_the_last_word_shows_the_result()
        Ui.Run(Sub()
                   main.RadioButton2.Checked = True
                   save_lesson_data(53, "english", "alpha beta", 1)
                   main.practise_lesson_run_datagridview(53)
                   ' Ended within the first second.
                   type_keys("alpha beta ")
                   Assert.True(test_form().TableLayoutPanel2.Visible)
                   Assert.Equal("2", test_form().result2_right_words_typed.Text)
               End Sub)
    End Sub

    <Fact>
    Sub Speeds_count_every_minute_of_a_test_over_an_hour()
        Ui.Run(Sub()
                   main.RadioButton2.Checked = True
                   main.practise_lesson_run_datagridview(1)
                   type_keys("The quick ")
                   ' Adding 3660 seconds puts the elapsed time at just over 61 minutes. Two right
                   ' words over that span must round to a gross speed of 0. Counting only the
                   ' minute past the hour would give 2.
                   time_given_seconds = time_given_seconds + 3660
                   test_form().Button3.PerformClick()
                   Assert.Equal("0", test_form().result2_gross_speed_wpm.Text)
               End Sub)
    End Sub

    <Fact>
    Sub A_word_typed_after_the_box_scrolled_is_scored()
        Ui.Run(Sub()
                   main.RadioButton2.Checked = True
                   main.practise_lesson_run_datagridview(1)
                   type_keys("The ")
                   ' OnVScroll is raised on the typing box as if it had scrolled. Words typed
                   ' afterwards must still be scored, giving The, quick and brown as 3 right and
                   ' none wrong.
                   GetType(RichTextBox).GetMethod("OnVScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(test_form().RichTextBox2, {EventArgs.Empty})
                   type_keys("quick brown j")
                   Assert.Equal({"3", "0"}, {test_form().count_right_words.Text, test_form().count_mistakes.Text})
               End Sub)
    End Sub

    <Fact>
    Sub Gail_keys_become_devanagari()
        Ui.Run(Sub()
                   main.RadioButton1.Checked = True
                   main.practise_lesson_run_datagridview(1)
                   ' Keys are mapped through the gail layout, so the box holds Devanagari rather
                   ' than the Latin keys. The asserted counts are 1 right word and 4 mistakes.
                   type_keys("dey dks vks mw jq ,s ")
                   Assert.Equal("कमल को ओ ऊ रु ऐ ", test_form().RichTextBox2.Text)
                   Assert.Equal({"1", "4"}, {test_form().count_right_words.Text, test_form().count_mistakes.Text})
               End Sub)
    End Sub

    <Fact>
    Sub Exam2_refuses_backspace()
        Ui.Run(Sub()
                   ' Set after Run has reset the style to exam1, so only this test uses exam2.
                   global_exam_style = "exam2"
                   main.RadioButton2.Checked = True
                   main.practise_lesson_run_datagridview(1)
                   ' ChrW(8) is backspace. Under exam2 the box must keep all three typed letters.
                   type_keys("Tha" & ChrW(8))
                   Assert.Equal("Tha", test_form().RichTextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Sub Kruti_Asees_Inscript_and_Raavi_lessons_run()
        Ui.Run(Sub()
                   ' Each radio selects a language type before lesson 55 is saved for it, so every
                   ' language runs its own copy.
                   For Each radio In {main.RadioButton5, main.RadioButton6, main.RadioButton3, main.RadioButton4}
                       radio.Checked = True
                       ' A time of 2 minutes must show as 2:00 on the clock.
                       save_lesson_data(55, global_language_type, "ab cd ef", 2)
                       main.practise_lesson_run_datagridview(55)
                       Assert.Equal({"ab cd ef", "2:00"}, {test_form().RichTextBox1.Text, test_form().Label1.Text})
                       type_keys("ab ")
                       Assert.Equal("ab ", test_form().RichTextBox2.Text)
                       ' Each test is cancelled before the next radio is checked, because Run only
                       ' cancels the test still open at the end.
                       test_form().cancel_work()
                   Next
               End Sub)
    End Sub

    <Fact>
    Sub Raavi_backspace_rebuilds_the_sign_counts_and_keys_go_to_the_end()
        Ui.Run(Sub()
                   main.RadioButton4.Checked = True
                   save_lesson_data(55, "raavi", "ਕ੍ ਕ", 1)
                   main.practise_lesson_run_datagridview(55)
                   ' The sign refused at the start of a word no longer counts once the space is gone.
                   type_keys("ਕ ੰ" & ChrW(8) & "੍")
                   ' The backspace removed the space, and the sign typed next was added after the
                   ' first letter.
                   Assert.Equal("ਕ੍", test_form().RichTextBox2.Text)
                   ' Typed text longer than the passage.
                   type_keys("ਕਖਗ")
                   ' Keys typed past the passage's length are appended at the end of the box.
                   Assert.Equal("ਕ੍ਕਖਗ", test_form().RichTextBox2.Text)
               End Sub)
    End Sub

    <Fact>
    Sub Scoring_marks_a_half_mistake_and_an_extra_word()
        Ui.Run(Sub()
                   main.RadioButton2.Checked = True
                   main.practise_lesson_run_datagridview(1)
                   ' quik is near quick and counts as a half mistake. big is an extra word not in
                   ' the passage, and fox is left unfinished.
                   type_keys("The quik big brown fox")
                   wait(1100)
                   ' load_result is called directly, so scoring runs without a submit button.
                   test_form().load_result()
                   Assert.Equal({"1", "2", "2"}, {test_form().half_mistake.Text, test_form().result2_mistakes.Text, test_form().result2_right_words_typed.Text})
                   ' The result passage shows each wrong word with the passage's word in
                   ' parentheses and leaves the extra word out.
                   Assert.Equal(" The quik(quick) brown fox", test_form().result2_passage.Text)
               End Sub)
    End Sub

    <Fact>
    Sub Compare_and_RemoveWhitespace_edge_cases()
        ' Compare returns a fraction: 1.0 for equal strings, 0.8 for quick against quik, and 0.0
        ' for no match.
        Assert.Equal(1.0, Compare("ab cd", "ab cd"))
        Assert.Equal(0.8, Compare("quick", "quik"))
        Assert.Equal(0.0, Compare("abc", "xyz"))
        ' Two empty strings give NaN, which follows from a zero divided by zero.
        Assert.True(Double.IsNaN(Compare("", "")))
        Assert.Equal(0.6, Compare("ab ", "ab cd"))
        Assert.Equal(0.6, Compare("ab ab", "ab"))
        ' Each run of tabs, line breaks or spaces becomes one space, and a leading and a trailing
        ' space are kept.
        Assert.Equal(" a b c ", RemoveWhitespace(vbTab & "a " & vbCrLf & " b  c   "))
    End Sub

    <Fact>
    Sub Conjuncts_count_and_convert_as_text_to_keys_writes_them()
        ' For the five-character conjunct ending in the zero-width joiner ChrW(8205) the result is
        ' 5-1. The three-character one gives 3-2.
        Assert.Equal("5-1", first_unit_size("क्ष्" & ChrW(8205)))
        Assert.Equal("3-2", first_unit_size("क्ष"))
        ' first_unit_key pairs a key with the length of the first unit: 5 for the joined conjunct
        ' and 3 for the letter, sign and joiner.
        Assert.Equal("{-5", first_unit_key("क्ष्" & ChrW(8205)))
        Assert.Equal("/-3", first_unit_key("ध्" & ChrW(8205)))
    End Sub
End Class
