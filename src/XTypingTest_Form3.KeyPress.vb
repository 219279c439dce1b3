' Filters and rewrites each key typed into the answer box (RichTextBox2) and scores it word by
' word against the reference text in RichTextBox1. Every press first passes exam-wide checks:
' backspace is blocked in exam2, and the keypress, space and pause counters are updated. Then a
' branch for the active layout runs. For raavi it classifies characters near the caret and
' suppresses or reorders them. For gail it writes the converted output itself from the last two
' key codes. A space that ends a word then compares it with the reference word at index
' RichTextBox2.Tag, moves the highlight in exam1, and calls load_result once count_words words are
' done. Form fields such as start_point, the count_ fields and the remembered keys must persist
' between presses; KeyUp and LostFocus keep the caret at the end and focus in the box.
Imports System.Drawing.Text
Imports System.Management

Partial Public Class XTypingTest_Form3
    Inherits System.Windows.Forms.Form

    Private Sub RichTextBox2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles RichTextBox2.KeyPress

        ' These seven flags describe only the current press, or on backspace the character being
        ' deleted, while the matching count_ fields are form fields that carry over from press to
        ' press.
        Dim special_char As Boolean = False
        Dim top_char As Boolean = False
        Dim bot_char As Boolean = False
        Dim third_char As Boolean = False
        Dim prevent_char As Boolean = False
        Dim hundred_char As Boolean = False
        Dim aaddhhaa_char As Boolean = False


        If global_language_type = "kurti" Then

        End If

        ' ChrW(8) is backspace; in exam2 it is swallowed before any counter changes or scoring
        ' runs.
        If e.KeyChar = ChrW(8) And global_exam_style = "exam2" Then
            e.Handled = True
            Exit Sub
        End If

#Region "disble keysound until 12 count of unwanted keypress"
        ' keypress_count climbs by one per press up to 16 and drops to 0 on a space once it is
        ' above 12; e.g. a space at 13 resets it, while a non-space at 16 leaves it at 16.
        If keypress_count > 12 And e.KeyChar = " "c Then
            keypress_count = 0
        Else
            If keypress_count > 15 Then

            Else
                keypress_count = keypress_count + 1
            End If
        End If
#End Region

        ' Every space is counted here, including one that a later check suppresses through
        ' e.Handled.
        If e.KeyChar = " "c Then
            count_space_keys_pressed = count_space_keys_pressed + 1
        End If

        global_pause = 0
        ' With the reference hidden, the handler exits after the counters above but before any
        ' filtering or scoring.
        If RichTextBox1.Visible = False Then
            Exit Sub
        End If

#Region "English"
        If global_language_type = "english" Then
#End Region

        ElseIf global_language_type = "kurti" OrElse global_language_type = "asees" OrElse global_language_type = "inscript" Then

#Region "Raavi"
        ElseIf global_language_type = "raavi" Then
            Dim name As Char
            ' On backspace the counts are cleared and rebuilt from the deleted character alone,
            ' and the local flags are set for its classes, so the rules below judge this press as
            ' if that character had just been typed.
            If RichTextBox2.TextLength > 0 And e.KeyChar = ChrW(8) Then
                name = RichTextBox2.Text.Substring(RichTextBox2.TextLength - 1, 1)

                count_special_char = 0
                count_100_char = 0
                count_aaddhhaa_char = 0
                count_top_char = 0
                count_bottom_char = 0
                count_third_char = 0
                count_prevent_char = 0

                For k = 0 To special_characters.Length() - 1
                    ' Class membership is tested by mapping the character code through
                    ' raavi_unicode_array and comparing with each class table; AscW(name) indexes
                    ' the array directly, so the array must cover every code the box can hold.
                    If raavi_unicode_array(AscW(name)) = special_characters(k) Then
                        special_char = True
                        count_special_char = 1
                        Exit For
                    End If
                Next
                For k = 0 To prevent_chars.Length() - 1
                    If raavi_unicode_array(AscW(name)) = prevent_chars(k) Then
                        prevent_char = True
                        count_prevent_char = 1
                        Exit For
                    End If
                Next

                For k = 0 To top_chars.Length() - 1
                    If raavi_unicode_array(AscW(name)) = top_chars(k) Then
                        top_char = True
                        count_top_char = 1
                        Exit For
                    End If
                Next

                For k = 0 To bot_chars.Length() - 1
                    If raavi_unicode_array(AscW(name)) = bot_chars(k) Then
                        bot_char = True
                        count_bottom_char = 1
                        Exit For
                    End If
                Next

                For k = 0 To third_chars.Length() - 1
                    If raavi_unicode_array(AscW(name)) = third_chars(k) Then
                        third_char = True
                        count_third_char = 1
                        Exit For
                    End If
                Next

                ' The fixed mapped values 100 and 68 form two single-value classes, tracked by
                ' count_100_char and count_aaddhhaa_char.
                If raavi_unicode_array(AscW(name)) = 100 Then
                    hundred_char = True
                    count_100_char = 1
                End If

                If raavi_unicode_array(AscW(name)) = 68 Then
                    aaddhhaa_char = True
                    count_aaddhhaa_char = 1
                End If


            End If

            If raavi_unicode_array(AscW(e.KeyChar)) = 100 Then

            End If

            ' Consecutive presses in this class raise count_100_char; the first press gives 1 and
            ' is allowed, and the next one gives 2 and is swallowed.
            If 100 = raavi_unicode_array(AscW(e.KeyChar)) Then
                hundred_char = True
                count_100_char = count_100_char + 1
            End If
            If count_100_char > 1 Then
                e.Handled = True
            End If

            For k = 0 To special_characters.Length() - 1
                If special_characters(k) = raavi_unicode_array(AscW(e.KeyChar)) Then

                    special_char = True
                    count_special_char = count_special_char + 1
                    Exit For

                End If
            Next
            ' Unlike the other loops there is no Exit For here, so a value listed twice in
            ' prevent_chars adds two to the count.
            For k = 0 To prevent_chars.Length() - 1
                If prevent_chars(k) = raavi_unicode_array(AscW(e.KeyChar)) Then

                    prevent_char = True
                    count_prevent_char = count_prevent_char + 1


                End If
            Next

            For k = 0 To top_chars.Length() - 1
                If top_chars(k) = raavi_unicode_array(AscW(e.KeyChar)) Then

                    top_char = True
                    count_top_char = count_top_char + 1
                    Exit For

                End If
            Next

            For k = 0 To bot_chars.Length() - 1
                If bot_chars(k) = raavi_unicode_array(AscW(e.KeyChar)) Then

                    bot_char = True
                    count_bottom_char = count_bottom_char + 1
                    Exit For

                End If
            Next

            For k = 0 To third_chars.Length() - 1
                If third_chars(k) = raavi_unicode_array(AscW(e.KeyChar)) Then
                    third_char = True
                    count_third_char = count_third_char + 1
                    Exit For
                End If
            Next

            ' And binds tighter than Or, so this reads (special and text empty) Or (last character
            ' is a space and special): a special-class character cannot start the text or follow a
            ' space.
            If special_char = True And RichTextBox2.Text = "" Or Microsoft.VisualBasic.Right(RichTextBox2.Text, 1) = " " And special_char = True Then
                e.Handled = True

            End If

            ' The same rule as above, applied to the class counted by count_100_char.
            If hundred_char = True And RichTextBox2.Text = "" Or Microsoft.VisualBasic.Right(RichTextBox2.Text, 1) = " " And hundred_char = True Then
                e.Handled = True

            End If

            If raavi_unicode_array(AscW(e.KeyChar)) = 68 Then
                aaddhhaa_char = True
                count_aaddhhaa_char = count_aaddhhaa_char + 1

            End If

            ' A hundred-class character after a special-class one, or the reverse, is rejected,
            ' and the count of the other class is cleared.
            If count_special_char >= 1 And hundred_char = True Then
                e.Handled = True
                count_100_char = 0
            Else
                If count_100_char >= 1 And special_char = True Then
                    e.Handled = True
                    count_special_char = 0
                End If


            End If

            ' After an aaddhhaa-class character, the first bottom-class character passes, a second
            ' one replaces the last character, and a special-class character with no bottom-class
            ' one is rejected.
            If count_aaddhhaa_char >= 1 And bot_char = True And count_bottom_char > 1 Then

                ' Both TextLength reads use the old text, so Remove then Insert at the same index
                ' swaps the last character: "abc" with "x" typed gives "abx".
                RichTextBox2.Text = RichTextBox2.Text.Remove(RichTextBox2.TextLength - 1, 1).Insert(RichTextBox2.TextLength - 1, e.KeyChar)
                e.Handled = True
            ElseIf count_aaddhhaa_char >= 1 And bot_char = True And count_bottom_char = 1 Then
                e.Handled = False
            ElseIf count_aaddhhaa_char >= 1 And bot_char = False And special_char = True Then
                e.Handled = True
            End If


            If count_prevent_char >= 1 And special_char = True Then
                e.Handled = True


            End If

            ' Reordering for the top, bottom and third classes runs only when more than one
            ' character is present and no aaddhhaa or prevent state is active; the branches are
            ' tried in order, so the first match wins.
            If RichTextBox2.TextLength > 1 And aaddhhaa_char = False And count_aaddhhaa_char = 0 And count_prevent_char = 0 Then
                If top_char = True And count_top_char = 1 And count_bottom_char > 1 Then
                    ' Inserting at TextLength - 1 puts the typed character before the last one:
                    ' "abc" with "x" gives "abxc".
                    RichTextBox2.Text = RichTextBox2.Text.Insert(RichTextBox2.TextLength - 1, e.KeyChar)
                    e.Handled = True
                ElseIf top_char = True And count_top_char >= 1 And count_bottom_char >= 1 Then
                    ' Remove and Insert at TextLength - 2 replace the second-to-last character:
                    ' "abc" with "x" gives "axc".
                    RichTextBox2.Text = RichTextBox2.Text.Remove(RichTextBox2.TextLength - 2, 1).Insert(RichTextBox2.TextLength - 2, e.KeyChar)
                    e.Handled = True

                ElseIf top_char = True And count_top_char > 1 And count_100_char = 0 Then
                    ' A repeated top-class character replaces the last character instead of being
                    ' appended.
                    RichTextBox2.Text = RichTextBox2.Text.Remove(RichTextBox2.TextLength - 1, 1).Insert(RichTextBox2.TextLength - 1, e.KeyChar)
                    e.Handled = True

                ElseIf bot_char = True And count_bottom_char > 1 And count_100_char = 0 Then
                    RichTextBox2.Text = RichTextBox2.Text.Remove(RichTextBox2.TextLength - 1, 1).Insert(RichTextBox2.TextLength - 1, e.KeyChar)
                    e.Handled = True

                ElseIf third_char = True And count_third_char > 1 And count_100_char = 0 Then
                    RichTextBox2.Text = RichTextBox2.Text.Remove(RichTextBox2.TextLength - 1, 1).Insert(RichTextBox2.TextLength - 1, e.KeyChar)
                    e.Handled = True
                End If

            End If


            ' Any character outside every class, backspace aside, resets all counts, so the
            ' sequence rules only apply within runs of classed characters.
            If hundred_char = False And aaddhhaa_char = False And top_char = False And bot_char = False And third_char = False And special_char = False And e.KeyChar <> ChrW(8) And prevent_char = False Then
                count_100_char = 0
                count_aaddhhaa_char = 0
                count_top_char = 0
                count_bottom_char = 0
                count_third_char = 0
                count_prevent_char = 0
                count_special_char = 0

            End If

            If hundred_char = False And special_char = False Then
                count_100_char = 0
            End If

            ' When the last character maps to 32, the position-based counts reset, but the
            ' special, prevent and aaddhhaa counts are kept.
            If RichTextBox2.Text <> "" Then
                If raavi_unicode_array(Microsoft.VisualBasic.AscW(Microsoft.VisualBasic.Right(RichTextBox2.Text, 1))) = 32 Then
                    count_100_char = 0
                    count_top_char = 0
                    count_bottom_char = 0
                    count_third_char = 0
                End If
            End If
#End Region

#Region "gail"
        ElseIf global_language_type = "gail" Then
            ' In gail every branch writes the text itself and sets Handled, so the box only ever
            ' holds converted text. remember_last_key and second_last_remember_key hold the AscW
            ' codes of the two previous presses. The combining functions are tried in order, and
            ' the first non-empty result replaces the last character.
            If remember_last_key = 100 And e.KeyChar = "Z"c Then
                RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 1)
                RichTextBox2.Text = RichTextBox2.Text + "र्क"
                RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                e.Handled = True
            ElseIf oooh_rooh(remember_last_key, Asc(e.KeyChar)) <> "" Then
                RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 1)
                RichTextBox2.Text = RichTextBox2.Text + oooh_rooh(remember_last_key, Asc(e.KeyChar))
                RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                e.Handled = True
            ElseIf ahh_kana_laam(second_last_remember_key, remember_last_key, Asc(e.KeyChar)) <> "" Then
                RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 1)
                RichTextBox2.Text = RichTextBox2.Text + ahh_kana_laam(second_last_remember_key, remember_last_key, Asc(e.KeyChar))
                RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                e.Handled = True
            ElseIf kanna_laam_dalam(remember_last_key, Asc(e.KeyChar)) <> "" Then
                RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 1)
                RichTextBox2.Text = RichTextBox2.Text + kanna_laam_dalam(remember_last_key, Asc(e.KeyChar))
                RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                e.Handled = True
            ElseIf A_Laam_dulam(remember_last_key, Asc(e.KeyChar)) <> "" Then
                RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 1)
                RichTextBox2.Text = RichTextBox2.Text + A_Laam_dulam(remember_last_key, Asc(e.KeyChar))
                RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                e.Handled = True
            Else
                ' Code 102 is "f", whose press appends the vowel sign alone; the branches below
                ' move the sign after the character typed next.
                RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                ' If the previous key was "f" and the new key passes last_key_check_remove, the
                ' lone sign is replaced by the new key's conversion followed by the sign.
                If remember_last_key = 102 And last_key_check_remove(AscW(e.KeyChar)) = True Then
                    RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 1)
                    RichTextBox2.Text = RichTextBox2.Text + unicode_conversion(AscW(e.KeyChar)) + "ि"
                    RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                    e.Handled = True
                ElseIf second_last_remember_key = 102 And last_key_check_remove(remember_last_key) = True And e.KeyChar <> "k"c Then
                    RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 4)
                    RichTextBox2.Text = RichTextBox2.Text + unicode_conversion(remember_last_key)
                    RichTextBox2.Text = RichTextBox2.Text + unicode_conversion(AscW(e.KeyChar)) + "ि"
                    RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                    e.Handled = True
                ElseIf second_last_remember_key = 102 And last_key_check_remove(remember_last_key) = True And e.KeyChar = "k"c Then
                    ' For "k" in the same position, the previous key is rebuilt, its last two
                    ' characters are dropped, and the sign is appended.
                    RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 4)
                    RichTextBox2.Text = RichTextBox2.Text + unicode_conversion(remember_last_key)
                    RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 2)
                    RichTextBox2.Text = RichTextBox2.Text + "ि"
                    RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                    e.Handled = True
                ElseIf e.KeyChar = "k"c AndAlso last_key_check_remove(remember_last_key) = True Then
                    RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 2)
                    RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                    e.Handled = True
                ElseIf remember_last_key = 102 And e.KeyChar = " "c Then
                    RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                    RichTextBox2.Text = RichTextBox2.Text + " "
                    e.Handled = True
                ElseIf remember_last_key = 102 And last_key_check_remove(AscW(e.KeyChar)) = False Then
                    RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 1)
                    RichTextBox2.Text = RichTextBox2.Text + unicode_conversion(AscW(e.KeyChar)) + "ि"
                    RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                    e.Handled = True
                ElseIf e.KeyChar = "f"c Then
                    RichTextBox2.Text = RichTextBox2.Text + "ि"
                    RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                    e.Handled = True
                ElseIf remember_last_key = 118 And e.KeyChar = "k"c Then
                    RichTextBox2.Text = RichTextBox2.Text.Substring(0, RichTextBox2.Text.Length - 1)
                    RichTextBox2.Text = RichTextBox2.Text + "आ"
                    RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                    e.Handled = True
                Else
                    ' In the default case the key's conversion is appended.
                    RichTextBox2.Text = RichTextBox2.Text + unicode_conversion(AscW(e.KeyChar))
                    RichTextBox2.Select(RichTextBox2.Text.Length, 0)
                    e.Handled = True
                End If
            End If

            ' The key history shifts on every gail press, including spaces, so combinations can
            ' span a word boundary.
            second_last_remember_key = remember_last_key
            remember_last_key = AscW(e.KeyChar)

#End Region

        End If

#Region "temporary_rich_text_box_Readonled"
        RichTextBox2.ReadOnly = False
#End Region

#Region "General"

        ' Tag holds the index of the next reference word to score and starts at 0; it is an
        ' Object, so Words(Tag) and Tag + 1 depend on late binding.
        If RichTextBox2.Tag Is Nothing Then
            RichTextBox2.Tag = 0
        End If

        ' The reference is split on single spaces, so two spaces in a row produce an empty entry
        ' that counts as a word.
        Dim Words() As String = RichTextBox1.Text.Split(" ")


        ' For layouts other than gail, the current key has not been inserted yet, so str1 excludes
        ' it. For gail, the converted key has already been written to Text.
        Dim str1 As String = RichTextBox2.Text

        Dim size As Integer = str1.Length
        If Microsoft.VisualBasic.Right(RichTextBox2.Text, 1) = " " Then



        End If

        If RichTextBox2.TextLength >= 1 Then

            ' A space ends a word only if the character before it is not a space. In gail the
            ' space is already in the text, so Mid drops it and the check looks one character
            ' back: "ab " gives "ab", whose last character is "b".
            If Asc(e.KeyChar) = 32 And Not Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Mid(RichTextBox2.Text, 1, RichTextBox2.TextLength - 1), 1) = " " And global_language_type = "gail" Or Asc(e.KeyChar) = 32 And Not Microsoft.VisualBasic.Right(RichTextBox2.Text, 1) = " " And global_language_type = "kurti" Or Asc(e.KeyChar) = 32 And Not Microsoft.VisualBasic.Right(RichTextBox2.Text, 1) = " " And global_language_type = "asees" Or Asc(e.KeyChar) = 32 And Not Microsoft.VisualBasic.Right(RichTextBox2.Text, 1) = " " And global_language_type = "inscript" Or Asc(e.KeyChar) = 32 And Not Microsoft.VisualBasic.Right(RichTextBox2.Text, 1) = " " And global_language_type = "english" Or Asc(e.KeyChar) = 32 And Not Microsoft.VisualBasic.Right(RichTextBox2.Text, 1) = " " And global_language_type = "raavi" Then


                track_position = track_position + 1
                Dim length_str As Integer
                ' length_str is where the last typed word starts. For "ab cd", LastIndexOf gives
                ' 2, so length_str is 3 and match is "cd". With no space the whole text is taken.
                If str1.LastIndexOf(" ") < 0 Then
                    length_str = 0
                Else
                    length_str = str1.LastIndexOf(" ") + 1
                End If

                Dim words_size As Integer

                Dim postition_of_end_space As Integer
                Dim reference_text As String = RichTextBox1.Text & " "
                ' start_point is the offset of the current word in the reference, and the appended
                ' space gives the last word a terminator. For "one two", start_point 0 finds a
                ' space at 3 and colours "one" green. start_point then becomes 4, and the space
                ' found at 7 marks "two" red.
                postition_of_space = reference_text.IndexOf(" ", start_point)
                words_size = postition_of_space - start_point
                RichTextBox1.Select(start_point, words_size)
                If global_exam_style = "exam1" Then
                    RichTextBox1.SelectionColor = Color.LightGreen
                    RichTextBox1.SelectionBackColor = skincolor
                End If

                start_point = postition_of_space + 1
                postition_of_end_space = reference_text.IndexOf(" ", start_point)

                words_size = postition_of_end_space - start_point
                ' After the last word there is no next word to mark, and Mono refuses a negative
                ' length.
                If words_size >= 0 Then RichTextBox1.Select(start_point, words_size)
                If global_exam_style = "exam1" Then
                    RichTextBox1.SelectionColor = Color.Red
                    RichTextBox1.SelectionBackColor = Color.DeepSkyBlue
                End If

                Dim match As String
                ' match is the text after the last space; the worked example above applies.
                match = RichTextBox2.Text.Substring(length_str, size - length_str)


                If global_language_type = "gail" Then
                    Dim Words_2() As String = RichTextBox2.Text.Split(" ")
                    ' In gail the text already ends with the new space, so Split leaves an empty
                    ' last element and the word is the second-to-last: "ab cd " gives
                    ' {"ab","cd",""} and so "cd".
                    match = Words_2(Words_2.Length - 2)


                End If


                ' Both layout groups apply the same update, and count_success_keys rises once per
                ' correct word, not once per key.
                If global_language_type = "english" Or global_language_type = "kurti" Or global_language_type = "inscript" Or global_language_type = "raavi" Or global_language_type = "asees" Then
                    If Words(RichTextBox2.Tag) = match Then
                        count_right = count_right + 1
                        count_success_keys = count_success_keys + 1
                    Else
                        count_wrong = count_wrong + 1
                    End If
                ElseIf global_language_type = "gail" Then
                    If Words(RichTextBox2.Tag) = match Then
                        count_success_keys = count_success_keys + 1
                        count_right = count_right + 1
                    Else
                        count_wrong = count_wrong + 1

                    End If
                End If
                ' Tag advances after every scored word, right or wrong. Once keytrack reaches
                ' count_words, load_result runs and the handler exits, skipping the highlight step
                ' and progress_report.
                RichTextBox2.Tag = RichTextBox2.Tag + 1

                keytrack = keytrack + 1


                If count_words <= keytrack Then

                    load_result()
                    Exit Sub


                End If


                If scroll_bar_on = True Then

                    ' The typed text is appended to str_for_richtextbox2 with a leading space and
                    ' the box is emptied; the flag is cleared so this happens once each time
                    ' scroll_bar_on is set.
                    str_for_richtextbox2 = str_for_richtextbox2 + " " + RichTextBox2.Text
                    RichTextBox2.Text = ""
                    scroll_bar_on = False

                End If

            Else
                ' For layouts other than gail, a second space in a row is swallowed and no word is
                ' scored.
                If Asc(e.KeyChar) = 32 And Microsoft.VisualBasic.Right(RichTextBox2.Text, 1) = " " Then
                    e.Handled = True

                End If

            End If
        End If

        ' When the highlighted word moves to a new line of the reference, highlight_line records
        ' that line and the reference scrolls to it.
        highlight_index = RichTextBox1.SelectionStart
        If global_exam_style = "exam1" Then
            If RichTextBox1.GetLineFromCharIndex(highlight_index) <> highlight_line Then
                ' Collapsing the selection leaves the caret at the start of the red word, so
                ' ScrollToCaret brings that word's line into view.
                RichTextBox1.SelectionLength = 0
                highlight_index = RichTextBox1.SelectionStart
                highlight_line = RichTextBox1.GetLineFromCharIndex(highlight_index)
                RichTextBox1.SelectionStart = highlight_index

                RichTextBox1.ScrollToCaret()
            End If
        End If

        If global_language_type = "raavi" Then
            ' Raavi branches can reassign Text, which moves the caret; putting it back at the end
            ' makes a key still left unhandled insert after the existing text.
            RichTextBox2.Select(RichTextBox2.Text.Length, 0)
        End If
#End Region

        ' progress_report runs after every press that gets this far, including presses that were
        ' swallowed.
        progress_report()
    End Sub

    Private Sub RichTextBox2_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles RichTextBox2.KeyUp
        ' Moving the caret to the end on every key release undoes any arrow-key movement, so only
        ' the end of the text can be edited.
        RichTextBox2.SelectionStart = RichTextBox2.Text.Length
        RichTextBox2.SelectionLength = 0
    End Sub

    Private Sub RichTextBox2_LostFocus(sender As Object, e As System.EventArgs) Handles RichTextBox2.LostFocus
        ' Focus is taken back as soon as it leaves the box, so typing always goes to the answer
        ' box.
        RichTextBox2.Select()
        RichTextBox2.Focus()
    End Sub

    Private Sub RichTextBox2_MultilineChanged(sender As System.Object, e As System.EventArgs) Handles RichTextBox2.MultilineChanged

    End Sub
End Class
