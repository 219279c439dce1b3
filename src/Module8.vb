' Shared helpers and state for a typing program: word counting, lookups of character codes in
' fixed tables, a similarity score between two strings, whitespace trimming, font loading, and
' storing flags and strings under one HKEY_CURRENT_USER key. Every member is module-level, so the
' fields and the font collection have one copy for the whole program. load_fonts has to run before
' anything uses fonts from pfc. raavi_unicode_to_ascii only fills a lookup table, so it has to run
' before that table is read. The block and key helpers come in writer/reader pairs that share
' value names under the same registry key.
Imports System.Text.RegularExpressions

Module Module8
    ''' <summary>
    ''' These module fields have one copy for the whole program, and the values here hold until some
    ''' code assigns new ones.
    ''' </summary>
    Public global_lesson_id As Integer = 0
    Public hindi_global As Boolean = True
    Public global_language_type As String = "gail"
    Public global_exam_style As String = "exam1"

    Function Count_words(ByVal value As String) As Integer
        ' Counts runs of non-whitespace characters, so "  a  b " gives 2 and an empty string gives
        ' 0.
        Dim coll As MatchCollection = Regex.Matches(value, "\S+")
        Return coll.Count
    End Function

    ''' <summary>
    ''' Fonts added to this collection stay in it for as long as it exists, so calling load_fonts
    ''' twice adds each file again.
    ''' </summary>
    Public pfc As New System.Drawing.Text.PrivateFontCollection()

    Public Sub load_fonts()

        ' Paths are built from the current working directory, not the executable's folder.
        ' AddFontFile throws if a file is missing, and any fonts not yet added are then skipped.
        pfc.AddFontFile(Environment.CurrentDirectory + "\asees.ttf")

        pfc.AddFontFile(Environment.CurrentDirectory + "\kruti.ttf")

        pfc.AddFontFile(Environment.CurrentDirectory + "\arialuni.ttf")

        pfc.AddFontFile(Environment.CurrentDirectory + "\mangal.ttf")
    End Sub
    Function removeQuotes(ByVal str As String) As String

        ' Removes only single quotes and leaves double quotes, so "it's" becomes "its".
        Return str.Replace("'", "")
    End Function
    Function check_for_uppar_raah(ByVal charcode As Integer)
        Dim found As Boolean = False
        ' This and the lookups below do a linear search and use GoTo to leave at the first hit.
        ' They declare no return type, so the Boolean comes back boxed as Object. The table holds
        ' 105 twice, which does not change the result.
        Dim uppar_raah_codes() As Integer = {120, 99, 126, 118, 98, 42, 110, 109, 44, 46, 47, 39, 59, 108, 106, 103, 105, 91, 112, 117, 111, 105, 197, 121, 116, 114, 101, 88, 67, 86, 66, 78, 77, 60, 62, 63, 34, 58, 76, 75, 74, 72, 71, 70, 68, 80, 79, 73, 85, 89, 84, 82, 69, 81, 41, 40}
        Dim uppar As Integer
        For uppar = 0 To uppar_raah_codes.Length - 1
            If uppar_raah_codes(uppar) = charcode Then
                found = True
                GoTo found
            End If
        Next
found:
        Return found
    End Function
    Function check_special_character_for_uppar_raah(ByVal charcode As Integer)
        Dim found As Boolean = False
        Dim uppar_raah_special_character() As Integer = {104, 107, 65, 83, 115, 87, 97, 113, 119, 122}
        Dim uppar As Integer
        For uppar = 0 To uppar_raah_special_character.Length - 1
            If uppar_raah_special_character(uppar) = charcode Then
                found = True
                GoTo found
            End If
        Next
found:
        Return found
    End Function


    Function check_char_raah_only_small(ByVal char_code As Integer)
        ' This table is the one in remove_chars_convert with 68 and 88 left out, so every code
        ' that matches here also matches there.
        Dim bull_codes_small() As Integer = {91, 39, 46, 47, 69, 82, 84, 89, 85, 73, 79, 80, 123, 70, 72, 76, 34, 67, 63}
        Dim bull As Integer
        Dim found As Boolean = False
        For bull = 0 To bull_codes_small.Length - 1
            If bull_codes_small(bull) = char_code Then
                found = True
                GoTo foundd
            End If
        Next
foundd:
        Return found
    End Function
    Function check_char_specialchar(ByVal char_code As Char)
        Dim special_chars() As Integer = {33, 34, 124, 35, 125, 36, 145, 37, 146, 38, 147, 39, 148, 40, 149, 41, 150, 42, 151, 43, 152, 44, 153, 45, 154, 46, 155, 47, 156, 58, 169, 59, 184, 60, 185, 61, 189, 62, 190, 63, 215, 64, 216, 91, 222, 223, 247, 95, 96}
        Dim i As Integer
        Dim found As Boolean = False
        For i = 0 To special_chars.Length - 1
            ' Chr turns codes 128 to 255 into characters using the system ANSI code page, so
            ' matches for those entries depend on that setting.
            If Chr(special_chars(i)) = char_code Then
                found = True
                GoTo foundd
            End If
        Next
foundd:
        Return found
    End Function
    Function remove_chars_convert(ByVal char_code As Integer)

        ' Returns the Integer 2 on a hit and 0 otherwise, not a Boolean.
        Dim bull_codes() As Integer = {91, 39, 46, 47, 69, 82, 84, 89, 85, 73, 79, 80, 123, 68, 70, 72, 76, 34, 88, 67, 63}


        Dim bull As Integer
        Dim found As Integer = 0
        For bull = 0 To bull_codes.Length - 1
            If bull_codes(bull) = char_code Then
                found = 2
                GoTo foundd
            End If
        Next
foundd:
        Return found
    End Function
    Function last_key_check_remove(ByVal char_code As Integer)
        ' This is the same table as in remove_chars_convert, so this returns True exactly when
        ' that function returns 2.
        Dim bull_codes() As Integer = {91, 39, 46, 47, 69, 82, 84, 89, 85, 73, 79, 80, 123, 68, 70, 72, 76, 34, 88, 67, 63}

        Dim bull As Integer
        Dim found As Boolean = False
        For bull = 0 To bull_codes.Length - 1
            If bull_codes(bull) = char_code Then
                found = True
                GoTo foundd
            End If
        Next
foundd:
        Return found
    End Function
    Public Function Compare(ByVal str1 As String, ByVal str2 As String) As Double
        Dim count As Integer = 0
        ' The score is divided by the longer length, so extra characters in either string lower
        ' it.
        Dim maxlength As Integer = If(str1.Length > str2.Length, str1.Length, str2.Length)
        Dim i As Integer = 0, j As Integer = 0
        For i = 0 To str1.Length - 1
            ' A space in str1 counts as one match. i then skips past it, and j moves to the first
            ' character after the next space in str2, so the scan restarts at the start of the
            ' next word. A space at the end of str1, or with no word of str2 left after it, ends
            ' the scan.
            If str1(i) = " " Then
                i = i + 1
                j = str2.IndexOf(" "c, j) + 1
                count = count + 1
                If i = str1.Length Or j = 0 Then Exit For
            End If
            While (j < str2.Length AndAlso str2(j) <> " ")
                ' scan forward until next space
                If str1(i) = str2(j) Then
                    count = count + 1
                    j = j + 1
                    Exit While
                Else
                    j = j + 1
                End If
            End While
            ' If j has reached the end of str2 or a space, this steps it back onto the word's last
            ' character, and the next character of str1 is compared against that one.
            ' Compare("ab", "b"): 'a' misses and j goes back to 0; 'b' then matches, so the score
            ' is 1/2 = 0.5.
            If j >= str2.Length OrElse str2(j) = " "c Then
                j = j - 1
            End If
        Next i
        ' Identical strings such as "ab cd" score 5/5 = 1. Two empty strings give 0/0, which is
        ' NaN in Double division.
        Return Math.Round(count / maxlength, 15)
    End Function
    Public Function TrimAllWhitespace(ByVal str As String)
        ' VB Trim removes only spaces. The loops below strip one tab at a time and trim spaces
        ' again after each, so "\t x \t" becomes "x". Other whitespace, such as newlines, is kept.
        str = Trim(str)
        While Left(str, 1) = vbTab
            str = Trim(Mid(str, 2, Len(str) - 1))
        End While
        While Right(str, 1) = vbTab
            str = Trim(Left(str, Len(str) - 1))
        End While
        Return str
    End Function
    Public Sub set_block(ByVal block As Boolean)
        ' SetValue creates the key if it does not exist. The Boolean is stored as its string form
        ' and converted back by block_status.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\prilario", "soft_status", block)
    End Sub
    Public Sub one_time_work(ByVal block As Boolean)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\prilario", "prilariotweek", block)
    End Sub
    Public Function one_time_work_block_status() As Boolean
        Dim value As String
        ' GetValue returns Nothing when the key or value is missing, and Nothing compares equal to
        ' "" in VB. The string then becomes "False", which the Boolean return converts to False.
        value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\prilario", "prilariotweek", Nothing)

        If value = "" Then value = False
        Return value
    End Function
    Public Function block_status() As Boolean
        Dim value As String
        ' Same read as one_time_work_block_status, but for the value written by set_block.
        value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\prilario", "soft_status", Nothing)

        If value = "" Then value = False
        Return value
    End Function

    Public Sub set_block_key(ByVal keyx As String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\prilario", "soft_key", keyx)
    End Sub
    Public Function set_block_get_key() As String
        Dim value As String
        ' Returns Nothing when the key or value has never been written, so callers must handle
        ' that case.
        value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\prilario", "soft_key", Nothing)


        Return value
    End Function
    Public Sub set_date_from_key(ByVal datex As String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\prilario", "date_key", datex)
    End Sub
    Public Function get_date_from_key() As String
        Dim value As String
        ' As with set_block_get_key, this returns Nothing when set_date_from_key has never run.
        value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\prilario", "date_key", Nothing)


        Return value
    End Function
    Public Sub raavi_unicode_to_ascii()
        ' Each entry maps a code point, used as the index, to the ASCII code of a keyboard key.
        ' The array must be able to take index 2674, the highest one written. Indices that are
        ' never assigned keep whatever value they already had.
        raavi_unicode_array(2634) = Asc("`")
        raavi_unicode_array(49) = Asc("1")
        raavi_unicode_array(50) = Asc("2")
        raavi_unicode_array(51) = Asc("3")
        raavi_unicode_array(53) = Asc("5")
        raavi_unicode_array(54) = Asc("6")
        raavi_unicode_array(55) = Asc("7")
        raavi_unicode_array(56) = Asc("8")
        raavi_unicode_array(57) = Asc("9")
        raavi_unicode_array(48) = Asc("0")
        raavi_unicode_array(45) = Asc("-")
        raavi_unicode_array(2627) = Asc("=")
        raavi_unicode_array(2636) = Asc("q")
        raavi_unicode_array(2632) = Asc("w")
        raavi_unicode_array(2622) = Asc("e")
        raavi_unicode_array(2624) = Asc("r")
        raavi_unicode_array(2626) = Asc("t")
        raavi_unicode_array(2604) = Asc("y")
        raavi_unicode_array(2617) = Asc("u")
        raavi_unicode_array(2583) = Asc("i")
        raavi_unicode_array(2598) = Asc("o")
        raavi_unicode_array(2588) = Asc("p")
        raavi_unicode_array(2593) = Asc("[")
        raavi_unicode_array(2620) = Asc("]")
        raavi_unicode_array(2633) = Asc("\")
        raavi_unicode_array(2635) = Asc("a")
        raavi_unicode_array(2631) = Asc("s")
        raavi_unicode_array(2637) = Asc("d")
        raavi_unicode_array(2623) = Asc("f")
        raavi_unicode_array(2625) = Asc("g")
        raavi_unicode_array(2602) = Asc("h")
        raavi_unicode_array(2608) = Asc("j")
        raavi_unicode_array(2581) = Asc("k")
        raavi_unicode_array(2596) = Asc("l")
        raavi_unicode_array(2586) = Asc(";")
        raavi_unicode_array(2591) = Asc("'")
        raavi_unicode_array(2630) = Asc("z")
        raavi_unicode_array(2672) = Asc("x")
        raavi_unicode_array(2606) = Asc("c")
        raavi_unicode_array(2600) = Asc("v")
        raavi_unicode_array(2613) = Asc("b")
        raavi_unicode_array(2610) = Asc("n")
        raavi_unicode_array(2616) = Asc("m")
        raavi_unicode_array(44) = Asc(",")
        raavi_unicode_array(46) = Asc(".")
        raavi_unicode_array(2607) = Asc("/")
        raavi_unicode_array(32) = Asc(" ")


        ' Several code points share a key with an earlier entry ("x", "c", "v" and "n"), so the
        ' table only works in the code-point-to-key direction.
        raavi_unicode_array(2578) = Asc("x")
        raavi_unicode_array(2573) = Asc("c")
        raavi_unicode_array(2629) = Asc("v")
        raavi_unicode_array(2673) = Asc("n")
        raavi_unicode_array(40) = Asc("(")
        raavi_unicode_array(41) = Asc(")")

        raavi_unicode_array(2563) = Asc("_")
        raavi_unicode_array(2571) = Asc("+")

        raavi_unicode_array(2580) = Asc("Q")
        raavi_unicode_array(2576) = Asc("W")
        raavi_unicode_array(2566) = Asc("E")
        raavi_unicode_array(2568) = Asc("R")
        raavi_unicode_array(2570) = Asc("T")
        raavi_unicode_array(2605) = Asc("Y")
        raavi_unicode_array(2585) = Asc("U")
        raavi_unicode_array(2584) = Asc("I")
        raavi_unicode_array(2599) = Asc("O")
        raavi_unicode_array(2589) = Asc("P")
        raavi_unicode_array(2594) = Asc("{")
        raavi_unicode_array(2590) = Asc("}")
        raavi_unicode_array(2577) = Asc("|")
        raavi_unicode_array(2579) = Asc("A")
        raavi_unicode_array(2575) = Asc("S")
        raavi_unicode_array(2565) = Asc("D")
        raavi_unicode_array(2567) = Asc("F")
        raavi_unicode_array(2569) = Asc("G")
        raavi_unicode_array(2603) = Asc("H")
        raavi_unicode_array(2652) = Asc("J")
        raavi_unicode_array(2582) = Asc("K")
        raavi_unicode_array(2597) = Asc("L")
        raavi_unicode_array(2587) = Asc(":")
        raavi_unicode_array(2592) = Asc("""")


        raavi_unicode_array(2574) = Asc("Z")
        raavi_unicode_array(2562) = Asc("X")
        raavi_unicode_array(2595) = Asc("C")
        raavi_unicode_array(2601) = Asc("V")
        raavi_unicode_array(2674) = Asc("B")
        raavi_unicode_array(2611) = Asc("N")
        raavi_unicode_array(2614) = Asc("M")
        raavi_unicode_array(2615) = Asc("<")
        ' This index lies outside the 2562 to 2674 block used by most entries, and it maps to ">".
        raavi_unicode_array(2404) = Asc(">")
        raavi_unicode_array(2655) = Asc("?")


    End Sub


End Module
