' Scores a finished typing test and shows the result. load_result cleans the typed text and the
' passage text, splits both on spaces, and walks them word by word with two indices. Each step is
' classed as a match, a half mistake, an extra word, an omitted word or a full mistake. From those
' counts and the key-press counters it derives stroke totals, speeds, accuracy and marks, fills
' two sets of result labels, and shows one table layout depending on the exam style.
' progress_report calls load_result once every passage word is reached. The END button also calls
' it, and then serves as "Ok" to close the form.
Imports System.Threading.Thread
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Text
Partial Public Class XTypingTest_Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the marked-up passage and all result figures, then hides the typing controls and
    ''' shows the result table. It can be entered from progress_report or from the END button, and
    ''' both stop the timers first. When the typed text is empty, the whole scoring block is skipped
    ''' and only the layout switch runs.
    ''' </summary>
    Public Sub load_result()

        Panel_for_TPL.Visible = True
        ' Text already saved in str_for_richtextbox2 is joined, with a space, in front of what is
        ' in the box now, so the scoring sees all of it.
        str_for_richtextbox2 = str_for_richtextbox2 + " " + RichTextBox2.Text
        RichTextBox2.Text = ""
        RichTextBox2.Text = str_for_richtextbox2

        ' Stopping both timers here keeps form_time fixed while the elapsed time is worked out
        ' below.
        Timer1.Enabled = False
        Timer2.Enabled = False


        Dim correct_words As Integer

        Dim passage_text As String
        Dim typed_word_count As Integer

        Dim i As Integer
        Dim p As Integer
        Dim i1 As Integer
        Dim typed_text As String

        Dim full_mistakes As Integer
        Dim half_mistakes As Integer

        Dim correct_words_with_panelty As Integer

        Dim gross_error_hits As Integer
        Dim net_error_hits As Integer

        Dim gross_strokes As Integer
        Dim net_strokes As Integer
        Dim panelty_strokes As Integer

        Dim press_extra As Integer
        Dim show_passage As String

        ' Elapsed time is the given time less form_time. With time_given_seconds 600 and form_time
        ' 150 this is 450 s, shown as 7:30. A test ended within its first second counts one second,
        ' so the speeds below never divide by zero.
        Dim time_spent As System.TimeSpan = System.TimeSpan.FromSeconds(Math.Max(time_given_seconds - form_time, 1))
        ' Gross strokes less five hits per mistake, with half mistakes counted as full ones. This
        ' feeds gross_wpm and net_wpm.
        Dim correct_without_panelty_net_count As Integer

        Dim length As Integer
        show_passage = ""

        Dim gross_wpm As Double
        Dim net_wpm As Double

        typed_text = RichTextBox2.Text
        passage_text = RichTextBox1.Text

        If typed_text.Length <> 0 Then

            ' Both texts go through the same chain: the literal character sequence "\\n" and each
            ' CR-LF pair become spaces, and then the whitespace helpers run. This keeps the two
            ' word lists comparable. The passage is trimmed only at its end, while the typed text
            ' is trimmed at both ends.
            typed_text = removeQuotes(typed_text.Replace("\\n", " "))
            typed_text = Replace(typed_text, Chr(13) & Chr(10), " ")
            typed_text = RemoveWhitespace(typed_text)
            typed_text = TrimAllWhitespace(typed_text)
            typed_text = typed_text.TrimEnd()
            typed_text = typed_text.TrimStart()

            passage_text = removeQuotes(passage_text.Replace("\\n", " "))
            passage_text = Replace(passage_text, Chr(13) & Chr(10), " ")
            passage_text = RemoveWhitespace(passage_text)
            passage_text = TrimAllWhitespace(passage_text)
            passage_text = passage_text.TrimEnd()
            If Strings.Right(typed_text, 1) <> " " Then
            End If
        End If

        ' Splitting on single spaces: an empty text gives one empty word, not zero words.
        Dim passage_words() As String = passage_text.Split(New Char() {" "c})
        Dim typed_words() As String = typed_text.Split(New Char() {" "c})
        ' p walks passage_words and i1 typed_words.
        Dim passage_word_count As Integer = Linq.Enumerable.Count(passage_words)
        typed_word_count = Linq.Enumerable.Count(typed_words)

        p = 0
        i1 = 0
        panelty_strokes = 0
        length = 0
        press_extra = 0
        half_mistakes = 0
        gross_error_hits = 0
        net_strokes = 0
        gross_strokes = 0
        full_mistakes = 0
        correct_words_with_panelty = 0
        net_error_hits = 0
        correct_words = 0


        ' The loop runs at most as many times as the shorter list has words. Extra-word and
        ' omitted-word steps move one index by two, so the walk can end before both lists are used
        ' up.
        If passage_word_count > typed_word_count Then
            length = typed_word_count
        Else
            length = passage_word_count
        End If


        If typed_text.Length <> 0 Then
            For i = 1 To length
                ' Each index is checked against both counts. The walk therefore stops as soon as
                ' either index reaches the smaller of the two word counts, before any out-of-range
                ' access.
                If p >= passage_word_count Or i1 >= passage_word_count Or i1 >= typed_word_count Or p >= typed_word_count Then
                    Exit For
                End If
                ' Exact match: the word goes into show_passage unmarked, and both indices advance
                ' by one.
                If passage_words(p) = typed_words(i1) Then
                    show_passage = show_passage + " " + passage_words(p)
                    correct_words = correct_words + 1
                    p = p + 1
                    i1 = i1 + 1

                ElseIf ((Compare(passage_words(p), typed_words(i1))) >= 0.5 And typed_words(i1).Length <= passage_words(p).Length) Then

                    ' Half mistake: Compare scores the pair at 0.5 or more and the typed word is
                    ' no longer than the passage word. It is shown as typed word followed by the
                    ' passage word in brackets. Exam1 uses round brackets, and other styles use
                    ' braces; kurti uses ¼ and ½ as the pair, and asees always uses round
                    ' brackets. A language outside these six appends nothing, but the indices
                    ' still advance.
                    If global_exam_style = "exam1" Then
                        If global_language_type = "gail" Or global_language_type = "inscript" Or global_language_type = "english" Or global_language_type = "raavi" Then
                            show_passage = show_passage + " " + typed_words(i1) + "(" + passage_words(p) + ")"
                        ElseIf global_language_type = "kurti" Then
                            show_passage = show_passage + " " + typed_words(i1) + "¼" + passage_words(p) + "½"
                        ElseIf global_language_type = "asees" Then
                            show_passage = show_passage + " " + typed_words(i1) + "(" + passage_words(p) + ")"
                        End If

                    Else

                        If global_language_type = "gail" Or global_language_type = "inscript" Or global_language_type = "english" Or global_language_type = "raavi" Then
                            show_passage = show_passage + " " + typed_words(i1) + "{" + passage_words(p) + "}"
                        ElseIf global_language_type = "kurti" Then
                            show_passage = show_passage + " " + typed_words(i1) + "¼" + passage_words(p) + "½"
                        ElseIf global_language_type = "asees" Then
                            show_passage = show_passage + " " + typed_words(i1) + "(" + passage_words(p) + ")"
                        End If

                    End If

                    p = p + 1
                    i1 = i1 + 1

                    half_mistakes = half_mistakes + 1


                ElseIf typed_word_count >= i1 + 2 AndAlso passage_words(p) = typed_words(i1 + 1) Then

                    ' Extra word: the next typed word matches the current passage word, so
                    ' typed_words(i1) was inserted. Exam1 shows only the correct word, and other
                    ' styles prefix the extra word with "+". Typed skips two words and passage
                    ' one. For example, passage "a b" against typed "a xyz b" gives one extra
                    ' word.
                    If global_exam_style = "exam1" Then
                        show_passage = show_passage + " " + typed_words(i1 + 1)
                    Else
                        show_passage = show_passage + " " + "+" + typed_words(i1) + " " + typed_words(i1 + 1)
                    End If

                    press_extra = press_extra + 1
                    ' An inserted word of six or more characters also costs one penalty stroke.
                    If typed_words(i1).Length >= 6 Then
                        panelty_strokes = panelty_strokes + 1
                    End If
                    i1 = i1 + 2
                    p = p + 1


                ElseIf passage_word_count >= p + 2 AndAlso passage_words(p + 1) = typed_words(i1) Then
                    ' Omitted word: the next passage word matches the current typed word. Other
                    ' styles show the skipped passage word with a "-" prefix. Passage skips two
                    ' words and typed one; no penalty stroke is added here.
                    If global_exam_style = "exam1" Then
                        show_passage = show_passage + " " + typed_words(i1)
                    Else
                        show_passage = show_passage + " " + "-" + passage_words(p) + " " + typed_words(i1)
                    End If
                    p = p + 2
                    i1 = i1 + 1
                    press_extra = press_extra + 1

                ElseIf ((Compare(passage_words(p), typed_words(i1))) < 0.5) Or typed_words(i1).Length > passage_words(p).Length Then
                    ' Full mistake, a low Compare score or a typed word longer than the passage
                    ' word. It is marked like a half mistake, but with doubled brackets outside
                    ' exam1, and it counts in press_extra.
                    If global_exam_style = "exam1" Then
                        If global_language_type = "gail" Or global_language_type = "english" Or global_language_type = "inscript" Or global_language_type = "raavi" Then
                            show_passage = show_passage + " " + typed_words(i1) + "(" + passage_words(p) + ")"


                        ElseIf global_language_type = "kurti" Then
                            show_passage = show_passage + " " + typed_words(i1) + "¼" + passage_words(p) + "½"

                        ElseIf global_language_type = "asees" Then
                            show_passage = show_passage + " " + typed_words(i1) + "(" + passage_words(p) + ")"
                        End If
                    Else
                        If global_language_type = "gail" Or global_language_type = "english" Or global_language_type = "inscript" Or global_language_type = "raavi" Then
                            show_passage = show_passage + " " + typed_words(i1) + "((" + passage_words(p) + "))"


                        ElseIf global_language_type = "kurti" Then
                            show_passage = show_passage + " " + typed_words(i1) + "¼¼" + passage_words(p) + "½½"

                        ElseIf global_language_type = "asees" Then
                            show_passage = show_passage + " " + typed_words(i1) + "((" + passage_words(p) + "))"
                        End If
                    End If

                    press_extra = press_extra + 1

                    ' A typed word at least three characters longer than the passage word adds a
                    ' penalty stroke. For example, a 7-letter word typed for a 4-letter one adds
                    ' one.
                    If typed_words(i1).Length >= passage_words(p).Length + 3 Then
                        panelty_strokes = panelty_strokes + 1
                    End If

                    p = p + 1
                    i1 = i1 + 1
                Else

                End If

            Next


            ' The counters are copied into the module just before gross_strokes reads
            ' all_key_press.
            XTypingModule2.all_key_press = count_total_key_press
            XTypingModule2.success_key_press = count_success_keys


            ' half_mistakes / 2 is a Double, and storing it in an Integer rounds half to even.
            ' With 3 extra, 3 half and 1 penalty, 5.5 becomes 6; with 2, 1 and 0, 2.5 becomes 2.
            ' Each full mistake then costs 5 error hits.
            full_mistakes = press_extra + (half_mistakes / 2) + panelty_strokes
            ' This is the same total with each half mistake counted as a full one, used for
            ' net_error_hits.
            correct_words_with_panelty = press_extra + half_mistakes + panelty_strokes
            gross_error_hits = full_mistakes * 5
            net_error_hits = correct_words_with_panelty * 5
            gross_strokes = XTypingModule2.all_key_press

            ' When every typed word was an extra word or a full mistake, net strokes are forced to
            ' zero. Otherwise they are gross strokes less gross error hits, with any negative
            ' result clamped to zero.
            If press_extra = Linq.Enumerable.Count(typed_words) Then
                net_strokes = 0
            Else
                net_strokes = gross_strokes - gross_error_hits

            End If

            If net_strokes <= 0 Then
                net_strokes = 0
            End If

            correct_without_panelty_net_count = gross_strokes - net_error_hits
            ' The divisor is elapsed minutes as a fraction: 7:30 gives 7.5, and 1:00:30 gives 60.5.
            ' With 1500 strokes and 30 net error hits, this gives 1470 * 60 / 7.5 = 11760, and the
            ' next line gives 39.2.
            gross_wpm = (correct_without_panelty_net_count * 60) / time_spent.TotalMinutes
            ' Words per minute take average_words strokes as one word. This divides the same net
            ' count by average_words and by the elapsed minutes.
            net_wpm = correct_without_panelty_net_count / average_words / time_spent.TotalMinutes

            GS_NS.Text = gross_strokes & ", " & net_strokes
            ' Speed from raw gross strokes, with no error hits taken off. Convert.ToInt32 rounds
            ' to the nearest whole, with halves to even.
            Gspeedwpm.Text = System.Convert.ToInt32(gross_strokes / average_words / time_spent.TotalMinutes)


            fullmistakes_panelties.Text = press_extra & ", " & panelty_strokes

            gross_error.Text = full_mistakes & ", " & gross_error_hits
            ' Net strokes per hour. For example, 1200 net strokes in 7.5 minutes give 1200 * 60 /
            ' 7.5 = 9600.
            netspeeddph.Text = System.Convert.ToInt32((net_strokes * 60) / time_spent.TotalMinutes)

            netspeedwpm.Text = System.Convert.ToInt32(net_strokes / average_words / time_spent.TotalMinutes)

            half_mistake.Text = half_mistakes
            ' Accuracy is net strokes as a share of all key presses. For example, 1350 of 1500
            ' shows "90 %".
            accuracy.Text = System.Convert.ToInt32(net_strokes / gross_strokes * 100) & " %"
            ' The label text is converted back to a number for the marks: 9600 strokes per hour
            ' gives "24 , 12", the second figure being half the first.
            marks.Text = (0.0025 * netspeeddph.Text()) & " , " & (0.0025 * netspeeddph.Text() / 2)

            If 0.0025 * netspeeddph.Text() < 0 Then
                marks.Text = "0 , 0"
            End If


            ' The same marks rule applied to gross_wpm. With the 11760 from above, this gives 29.4
            ' and 14.7.
            half_mistake_as_full_marks.Text = (0.0025 * gross_wpm) & ", " & (0.0025 * gross_wpm) / 2
            half_mistake_as_full_wpm_dpm.Text = System.Convert.ToInt32(gross_wpm) & ", " & System.Convert.ToInt32(net_wpm)

            ' Sets the display font and language name for each language. Kurti and asees take
            ' fonts from pfc.Families at indexes 2 and 1, so that collection must hold at least
            ' three families by now.
            If global_language_type = "gail" Then
                result2_passage.Font = New Font("arial", 15)
                passage.Font = New Font("arial", 15)

                Typing_language.Text = "Hindi Mangal Remington Gail"

            ElseIf global_language_type = "inscript" Then
                result2_passage.Font = New Font("arial", 15)
                passage.Font = New Font("arial", 15)
            ElseIf global_language_type = "raavi" Then

                result2_passage.Font = New Font("raavi", 15)
                passage.Font = New Font("arial", 15)
                Typing_language.Text = "Punjabi Raavi"
            ElseIf global_language_type = "kurti" Then

                Typing_language.Text = "Hindi Kruti"
                result2_passage.Font = New Font(pfc.Families(2), 15)
                passage.Font = New Font(pfc.Families(2), 15)

            ElseIf global_language_type = "asees" Then

                Typing_language.Text = "Punjabi Asees"
                result2_passage.Font = New Font(pfc.Families(1), 15)
                passage.Font = New Font(pfc.Families(1), 15)
            ElseIf global_language_type = "english" Then

                Typing_language.Text = "English"
                result2_passage.Font = New Font("arial", 15)
                passage.Font = New Font("arial", 15)

            End If

            Dim timing As System.TimeSpan = System.TimeSpan.FromSeconds(time_given_seconds)
            Dim time_taken_by_student As System.TimeSpan = System.TimeSpan.FromSeconds(time_given_seconds - form_time)

            ' Only the Minutes and Seconds parts are shown, with no padding. So 450 s shows "7 :
            ' 30", 425 s shows "7 : 5", and 3630 s shows "0 : 30", because hours are dropped.
            time_taken.Text = timing.Minutes & " : " & timing.Seconds & "," & time_taken_by_student.Minutes & " : " & time_taken_by_student.Seconds
            ' These two speeds divide key counts by average_words only, not by time. The gross
            ' figure leaves out space key presses.
            gross_speed = System.Convert.ToInt32((XTypingModule2.all_key_press - count_space_keys_pressed) / average_words)
            net_speed = System.Convert.ToInt32(success_key_press / average_words)

            gross_speed_wpm.Text = gross_speed
            total_typed_words.Text = Linq.Enumerable.Count(typed_words)
            ' Here half mistakes count as half, so 3 extra and 3 half mistakes show 4.5.
            ' result2_mistakes below counts them as full and would show 6.
            mistakes_only.Text = press_extra + half_mistakes / 2
            net_speed_wpm.Text = System.Convert.ToInt32(correct_words / time_spent.TotalMinutes)
            right_typed_words.Text = correct_words
            ' Word accuracy: correct words over all typed words. For example, 45 of 50 shows "90
            ' %".
            accuracy_method2.Text = System.Convert.ToInt32(correct_words / Linq.Enumerable.Count(typed_words) * 100) & " %"

            passage.Text = show_passage
            result2_gross_strokes.Text = gross_strokes
            result2_gross_speed.Text = System.Convert.ToInt32(gross_strokes / average_words / time_spent.TotalMinutes)
            result2_error_hits.Text = gross_error_hits
            result2_net_speed.Text = System.Convert.ToInt32(net_strokes * 60 / time_spent.TotalMinutes)
            result2_net_speed_wpm.Text = System.Convert.ToInt32(net_strokes / average_words / time_spent.TotalMinutes)
            result2_accuracy.Text = System.Convert.ToInt32(net_strokes / gross_strokes * 100) & " %"
            result2_gross_speed_wpm.Text = System.Convert.ToInt32(gross_strokes / average_words / time_spent.TotalMinutes)
            result2_total_words_typed.Text = Linq.Enumerable.Count(typed_words)
            result2_mistakes.Text = press_extra + half_mistakes
            result2_netspeed_wpm.Text = System.Convert.ToInt32(net_strokes / average_words / time_spent.TotalMinutes)
            result2_right_words_typed.Text = correct_words
            result2_sec2_accuracy.Text = System.Convert.ToInt32(net_strokes / gross_strokes * 100) & " %"

            Result2.Text = ""
            result2_passage.Text = show_passage

            If global_language_type = "gail" Then
                result2_typing_language.Text = "Hindi Mangal Remington Gail"

            ElseIf global_language_type = "inscript" Then
                result2_typing_language.Text = "Hindi Inscript"

            ElseIf global_language_type = "raavi" Then
                result2_typing_language.Text = "Punjabi Raavi"
            ElseIf global_language_type = "kurti" Then
                result2_typing_language.Text = "Hindi Kruti"

            ElseIf global_language_type = "asees" Then
                result2_typing_language.Text = "Punjabi Asees"

            ElseIf global_language_type = "english" Then
                result2_typing_language.Text = "English"

            End If

            result2_time_taken.Text = timing.Minutes & ":" & timing.Seconds & ",  " & time_taken_by_student.Minutes & ":" & time_taken_by_student.Seconds
        End If


        ' The typing screen is hidden whether or not any scoring ran.
        Panel1.Visible = False
        Label1.Visible = False
        Label2.Visible = False
        RichTextBox1.Visible = False
        RichTextBox2.Visible = False
        progress_pic.Visible = False
        LinkLabel1.Visible = False
        pause_timer.Visible = False
        Label3.Visible = False
        Label5.Visible = False
        count_right_words.Visible = False
        count_mistakes.Visible = False
        Type_text_panel.Visible = False
        GroupBox1.Visible = False
        Button3.Visible = False

        If XTypingModule2.all_key_press = 0 Or XTypingModule2.success_key_press = 0 Then

        End If
        ' Exam2 and exam3 show TableLayoutPanel1, and other styles show TableLayoutPanel2. The
        ' chosen table is moved into Panel_for_TPL, docked to the top and allowed to grow. The
        ' outer panel keeps a fixed size with scroll bars, so a long marked passage can be
        ' scrolled.
        If global_exam_style = "exam2" Or global_exam_style = "exam3" Then
            Panel_for_TPL.Width = TableLayoutPanel1.Width + 50
            Panel_for_TPL.Height = Me.Height
            Panel_for_TPL.Controls.Add(TableLayoutPanel1)
            Panel_for_TPL.Top = 20
            Panel_for_TPL.Left = 20
            TableLayoutPanel1.Dock = DockStyle.Top
            TableLayoutPanel1.AutoSize = True
            TableLayoutPanel1.AutoSizeMode = AutoSizeMode.GrowAndShrink
            TableLayoutPanel1.AutoScroll = False

            Panel_for_TPL.AutoScroll = True
            Panel_for_TPL.AutoSize = False
            TableLayoutPanel1.Top = 5
            TableLayoutPanel1.Left = 5
            TableLayoutPanel1.Visible = True
            TableLayoutPanel1.BringToFront()


        Else

            Panel_for_TPL.Width = TableLayoutPanel2.Width + 50
            Panel_for_TPL.Height = Me.Height
            Panel_for_TPL.Controls.Add(TableLayoutPanel2)
            Panel_for_TPL.Top = 20
            Panel_for_TPL.Left = 20
            TableLayoutPanel2.Dock = DockStyle.Top
            TableLayoutPanel2.AutoSize = True
            TableLayoutPanel2.AutoSizeMode = AutoSizeMode.GrowAndShrink
            TableLayoutPanel2.AutoScroll = False
            Panel_for_TPL.AutoScroll = True
            Panel_for_TPL.AutoSize = False
            TableLayoutPanel2.Visible = True
            TableLayoutPanel2.Top = 20
            TableLayoutPanel2.Left = 20
            TableLayoutPanel2.BringToFront()
        End If
        ' After this, Next_button_Click takes the "Ok" path and closes the form.
        Next_button.Text = "Ok"


        If trial_version = True Then
            MsgBox("This is Trial Version")
        End If
    End Sub

    ''' <summary>
    ''' Progress is the share of passage words reached: keytrack over the space-split word count of
    ''' stglobal. Int drops the fraction, so 59 of 60 shows 98. Reaching 100 ends the test and loads
    ''' the result.
    ''' </summary>
    Public Sub progress_report()
        Dim length As Integer = stglobal.Split(New Char() {" "c}).Length
        Dim percentage As Single = Int(keytrack / length * 100)
        Dim useThisRectangle As New Rectangle(10, 10, 100, 100)
        DrawProgress(useThisRectangle, percentage, progress_pic, Me)

        If percentage >= 100 Then
            Timer1.Stop()
            Timer2.Stop()
            load_result()
        End If
    End Sub

    ''' <summary>
    ''' "END" finishes the test early: it stops the timers, copies the key counters, scores, and
    ''' hides the button. Any other caption, such as the "Ok" set by load_result, closes the form.
    ''' </summary>
    Private Sub Next_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Next_button.Click

        If Next_button.Text = "END" Then

            Timer1.Stop()
            Timer2.Stop()

            XTypingModule2.all_key_press = count_total_key_press
            XTypingModule2.success_key_press = count_success_keys
            load_result()
            Next_button.Visible = False
        Else
            cancel_work()

        End If
    End Sub

    ''' <summary>
    ''' Gives control back to Form4 by showing its main controls and hiding dadpanel1, then disposes
    ''' this form. No code on this form should run after this call.
    ''' </summary>
    Public Sub cancel_work()

        Form4.show_main_form_contorls()
        Form4.dadpanel1.Visible = False
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Ends the whole application, not just this form.
    ''' </summary>
    Private Sub cancel_pic_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Application.Exit()

    End Sub

    ''' <summary>
    ''' Highlights the on-screen key for a character code. It first clears every button in Panel1,
    ''' then checks each button's Tag as an index into stru_key_asc. Each Tag must convert with
    ''' CInt. A button whose lower code matches wins over its upper code, and only the first
    ''' matching button is coloured.
    ''' </summary>
    Public Sub call_for_timer(ByVal asckey As Integer)
        For Each btn As Button In Panel1.Controls.OfType(Of Button)()
            btn.BackColor = Color.Transparent
            btn.Image = Nothing
        Next

        For Each btn As Button In Panel1.Controls.OfType(Of Button)()

            ' The lower match calls to_lower_for_english on Panel1 and the upper match calls
            ' to_upper_for_english, before the key is coloured DeepSkyBlue.
            If stru_key_asc(CInt(btn.Tag)).asc_lower = asckey Then

                to_lower_for_english(Panel1)

                btn.UseVisualStyleBackColor = True
                btn.BackColor = Color.DeepSkyBlue
                Exit For
            ElseIf stru_key_asc(CInt(btn.Tag)).asc_upper = asckey Then

                to_upper_for_english(Panel1)
                btn.UseVisualStyleBackColor = True
                btn.BackColor = Color.DeepSkyBlue

                Exit For

            End If
        Next

    End Sub

End Class
