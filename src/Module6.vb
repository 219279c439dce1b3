' Converts Unicode text into a string of one-character key codes and back, and reads and writes
' lesson rows through OleDb. text_to_keys scans left to right and at each position tries, in
' order, the five-code { sequence, the three-code {k sequence, the 26 three-code entries, the
' two-code entries, and then a per-code-point fallback through unicode_array. count_key_units and
' first_unit_size repeat that order, one to count every unit and the other to size only the first.
' first_unit_key checks its own inline list of prefixes instead of the shared tables.
' unicode_conversion reads whichever table layout was loaded last. The database routines share one
' connection, which connect_database must open before any query.
Imports System.Math
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Module Module6
    ''' <summary>
    ''' Opened by connect_database and used by every query in this module until close_database runs,
    ''' so load_lesson_data, load_lesson_time and save_lesson_data all need it open first.
    ''' </summary>
    Dim conn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Each query routine assigns a new command here before binding its parameters, so the field
    ''' holds only the command of the latest call.
    ''' </summary>
    Dim cmd As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Every routine in this module shares these arrays. relation_key, count_key_units,
    ''' text_to_keys and first_unit_size overwrite the same entries, so unicode_conversion depends
    ''' on which of them ran last. The bounds are upper indices, so (25) holds 26 entries and (23)
    ''' holds 24.
    ''' </summary>
    Dim struct_array_big_bang(25) As char_big_bang
    ''' <summary>
    ''' Only indices 0 to 4 are ever assigned in this module: relation_key writes 0 to 3 and the
    ''' other three loaders write 0 to 4. relation_key never touches index 4, so once a loader has
    ''' run, the 2354, 2381 pair for key 89 stays in the two-code table even after relation_key runs
    ''' again. The scanning loops still walk all 24 entries.
    ''' </summary>
    Dim two_big_bang(23) As two_char_big_bang
    Dim unicode_big_bang(26) As big_bang
    Dim big_2(3) As big_bang_2
    Dim big_3(26) As big_bang_3


    ''' <summary>
    ''' Fills the shared tables in the layout unicode_conversion reads: four two-code pairs and 26
    ''' three-code sequences, each mapped to one key code. count_key_units, text_to_keys and
    ''' first_unit_size load the same 26 three-code entries in another order. Their two-code table
    ''' differs: they put 2332, 2381 to 84 and 2354, 2381 to 89 where this routine has 2367, 8205 to
    ''' 102. After any of those runs, key code 102 is in neither table until this routine runs
    ''' again.
    ''' </summary>
    Sub relation_key()
        ' unicode_conversion searches these entries by key code, not by position. In this layout
        ' no key code repeats inside either table, so each lookup has at most one match per table,
        ' and the order of the entries does not change the result.
        two_big_bang(0).first_int = 2367
        two_big_bang(0).second_int = 8205
        two_big_bang(0).char_output = 102

        two_big_bang(1).first_int = 2381
        two_big_bang(1).second_int = 2352
        two_big_bang(1).char_output = 122

        two_big_bang(2).first_int = 2352
        two_big_bang(2).second_int = 2370
        two_big_bang(2).char_output = 58

        two_big_bang(3).first_int = 2352
        two_big_bang(3).second_int = 2381
        two_big_bang(3).char_output = 90

        ' Most triples end in 8205. unicode_conversion rebuilds the text from all three stored
        ' codes, so key 91 here comes back as ChrW(2326) & ChrW(2381) & ChrW(8205).
        struct_array_big_bang(0).first_int = 2326
        struct_array_big_bang(0).second_int = 2381
        struct_array_big_bang(0).third_int = 8205
        struct_array_big_bang(0).char_output = 91

        struct_array_big_bang(1).first_int = 2358
        struct_array_big_bang(1).second_int = 2381
        struct_array_big_bang(1).third_int = 8205
        struct_array_big_bang(1).char_output = 39

        struct_array_big_bang(2).first_int = 2339
        struct_array_big_bang(2).second_int = 2381
        struct_array_big_bang(2).third_int = 8205
        struct_array_big_bang(2).char_output = 46

        struct_array_big_bang(3).first_int = 2343
        struct_array_big_bang(3).second_int = 2381
        struct_array_big_bang(3).third_int = 8205
        struct_array_big_bang(3).char_output = 47

        ' Entries 4, 5 and 15 share the first two codes 2342, 2381 and differ only in the third
        ' (2351, 2343, 2357), which gives keys 126, 42 and 125. Entries 6 and 8 likewise share
        ' 2340, 2381 and split on 2352 versus 8205.
        struct_array_big_bang(4).first_int = 2342
        struct_array_big_bang(4).second_int = 2381
        struct_array_big_bang(4).third_int = 2351
        struct_array_big_bang(4).char_output = 126

        struct_array_big_bang(5).first_int = 2342
        struct_array_big_bang(5).second_int = 2381
        struct_array_big_bang(5).third_int = 2343
        struct_array_big_bang(5).char_output = 42

        struct_array_big_bang(6).first_int = 2340
        struct_array_big_bang(6).second_int = 2381
        struct_array_big_bang(6).third_int = 2352
        struct_array_big_bang(6).char_output = 40

        struct_array_big_bang(7).first_int = 2350
        struct_array_big_bang(7).second_int = 2381
        struct_array_big_bang(7).third_int = 8205
        struct_array_big_bang(7).char_output = 69

        struct_array_big_bang(8).first_int = 2340
        struct_array_big_bang(8).second_int = 2381
        struct_array_big_bang(8).third_int = 8205
        struct_array_big_bang(8).char_output = 82

        ' Triples 9 and 10 give keys 84 and 89. In this layout the two-code table has no pair for
        ' either key, so unicode_conversion returns these three-code forms for them directly.
        struct_array_big_bang(9).first_int = 2332
        struct_array_big_bang(9).second_int = 2381
        struct_array_big_bang(9).third_int = 8205
        struct_array_big_bang(9).char_output = 84

        struct_array_big_bang(10).first_int = 2354
        struct_array_big_bang(10).second_int = 2381
        struct_array_big_bang(10).third_int = 8205
        struct_array_big_bang(10).char_output = 89

        struct_array_big_bang(11).first_int = 2344
        struct_array_big_bang(11).second_int = 2381
        struct_array_big_bang(11).third_int = 8205
        struct_array_big_bang(11).char_output = 85

        struct_array_big_bang(12).first_int = 2346
        struct_array_big_bang(12).second_int = 2381
        struct_array_big_bang(12).third_int = 8205
        struct_array_big_bang(12).char_output = 73

        struct_array_big_bang(13).first_int = 2357
        struct_array_big_bang(13).second_int = 2381
        struct_array_big_bang(13).third_int = 8205
        struct_array_big_bang(13).char_output = 79

        struct_array_big_bang(14).first_int = 2330
        struct_array_big_bang(14).second_int = 2381
        struct_array_big_bang(14).third_int = 8205
        struct_array_big_bang(14).char_output = 80

        struct_array_big_bang(15).first_int = 2342
        struct_array_big_bang(15).second_int = 2381
        struct_array_big_bang(15).third_int = 2357
        struct_array_big_bang(15).char_output = 125

        struct_array_big_bang(16).first_int = 2325
        struct_array_big_bang(16).second_int = 2381
        struct_array_big_bang(16).third_int = 8205
        struct_array_big_bang(16).char_output = 68

        struct_array_big_bang(17).first_int = 2341
        struct_array_big_bang(17).second_int = 2381
        struct_array_big_bang(17).third_int = 8205
        struct_array_big_bang(17).char_output = 70

        struct_array_big_bang(18).first_int = 2349
        struct_array_big_bang(18).second_int = 2381
        struct_array_big_bang(18).third_int = 8205
        struct_array_big_bang(18).char_output = 72

        struct_array_big_bang(19).first_int = 2358
        struct_array_big_bang(19).second_int = 2381
        struct_array_big_bang(19).third_int = 2352
        struct_array_big_bang(19).char_output = 74

        struct_array_big_bang(20).first_int = 2332
        struct_array_big_bang(20).second_int = 2381
        struct_array_big_bang(20).third_int = 2334
        struct_array_big_bang(20).char_output = 75

        struct_array_big_bang(21).first_int = 2360
        struct_array_big_bang(21).second_int = 2381
        struct_array_big_bang(21).third_int = 8205
        struct_array_big_bang(21).char_output = 76

        struct_array_big_bang(22).first_int = 2359
        struct_array_big_bang(22).second_int = 2381
        struct_array_big_bang(22).third_int = 8205
        struct_array_big_bang(22).char_output = 34

        struct_array_big_bang(23).first_int = 2327
        struct_array_big_bang(23).second_int = 2381
        struct_array_big_bang(23).third_int = 8205
        struct_array_big_bang(23).char_output = 88

        struct_array_big_bang(24).first_int = 2348
        struct_array_big_bang(24).second_int = 2381
        struct_array_big_bang(24).third_int = 8205
        struct_array_big_bang(24).char_output = 67

        struct_array_big_bang(25).first_int = 2328
        struct_array_big_bang(25).second_int = 2381
        struct_array_big_bang(25).third_int = 8205
        struct_array_big_bang(25).char_output = 63


    End Sub
    ''' <summary>
    ''' Turns one key code into its text. The checks run in a fixed order: the 123 case, the
    ''' two-code table, the three-code table, then ascii_array. A later match overwrites an earlier
    ''' one, so the three-code table has the final say. Example in the relation_key layout: 122
    ''' matches two-code entry 1 and gives ChrW(2381) &amp; ChrW(2352). No triple has 122, so that
    ''' is the result. 91 matches no pair and gives the three characters of triple 0.
    ''' </summary>
    Public Function unicode_conversion(ByVal key_code As Integer) As String
        Dim char_code, i, l As Integer
        Dim large_str As String
        Dim not_found As Boolean
        ' not_found only records whether anything matched. large_str starts empty, but it is
        ' always replaced before the return, because the fallback runs whenever nothing else
        ' matched.
        not_found = True
        large_str = ""
        char_code = 0
        ' Key code 123 is {, which text_to_keys writes for the five-code sequence 2325, 2381, 2359,
        ' 2381, 8205. It is handled here because the tables hold only two- and three-code entries.
        ' The table loops still run afterwards and would replace this result on a match.
        If key_code = 123 Then
            large_str = "क्ष्" & ChrW(8205)
            not_found = False
        End If


        ' two_big_bang.Length is 24, so the loop also compares against entries that no routine in
        ' this module assigns.
        For i = 0 To two_big_bang.Length - 1

            If key_code = two_big_bang(i).char_output Then
                large_str = ChrW(two_big_bang(i).first_int) & ChrW(two_big_bang(i).second_int)
                not_found = False
                ' This leaves only the first loop; the three-code loop below still runs, and a match
                ' there replaces large_str. In the layout that text_to_keys loads, key codes 84 and
                ' 89 sit in both tables, so the three-code form (consonant, virama, joiner) is what
                ' comes back for them.
                GoTo 101
            End If

        Next
101:

        ' GoTo 102 stops at the first triple whose key code matches. In every layout loaded here
        ' each key code occurs in at most one triple, so stopping early loses nothing.
        For l = 0 To struct_array_big_bang.Length - 1
            If key_code = struct_array_big_bang(l).char_output Then
                large_str = ChrW(struct_array_big_bang(l).first_int) & ChrW(struct_array_big_bang(l).second_int) & ChrW(struct_array_big_bang(l).third_int)
                not_found = False
                GoTo 102
            End If

        Next
102:

        ' not_found is still True only when no table entry matched and key_code was not 123.
        If not_found = True Then
            ' ascii_array receives the raw key code, and ChrW turns its value into a single
            ' character, so an unmatched key always yields a one-character string.
            char_code = ascii_array(key_code)
            large_str = ChrW(char_code)

        End If

        ' The result has one character from the fallback, two from a pair, three from a triple, or
        ' five for key 123.
        Return large_str


    End Function
    ''' <summary>
    ''' Counts the units text_to_keys would produce from big. Each matched sequence or leftover code
    ''' point adds one to d2, using the same scan and the same matching order as text_to_keys. An
    ''' empty big returns 0.
    ''' </summary>
    Public Function count_key_units(ByVal big As String) As Integer
        Dim str As String
        Dim d, d2 As Integer
        ' unicode_to_ascii runs at the start of this function, as it does in text_to_keys and
        ' first_unit_size, before any unicode_array lookup.
        unicode_to_ascii()
        str = ""
        d = 0
        d2 = 0
        Dim tw, str_3 As Boolean
        Dim i, i_3, i_4 As Integer
        ' Because the tables are loaded here rather than by an earlier call, this function can run
        ' first. It also leaves the tables in the loader layout for any later unicode_conversion
        ' call.
        two_big_bang(0).first_int = 2381
        two_big_bang(0).second_int = 2352
        two_big_bang(0).char_output = 122

        two_big_bang(1).first_int = 2352
        two_big_bang(1).second_int = 2370
        two_big_bang(1).char_output = 58

        two_big_bang(2).first_int = 2352
        two_big_bang(2).second_int = 2381
        two_big_bang(2).char_output = 90

        two_big_bang(3).first_int = 2332
        two_big_bang(3).second_int = 2381
        two_big_bang(3).char_output = 84

        two_big_bang(4).first_int = 2354
        two_big_bang(4).second_int = 2381
        two_big_bang(4).char_output = 89

        struct_array_big_bang(0).first_int = 2342
        struct_array_big_bang(0).second_int = 2381
        struct_array_big_bang(0).third_int = 2351
        struct_array_big_bang(0).char_output = 126

        struct_array_big_bang(1).first_int = 2342
        struct_array_big_bang(1).second_int = 2381
        struct_array_big_bang(1).third_int = 2343
        struct_array_big_bang(1).char_output = 42

        struct_array_big_bang(2).first_int = 2340
        struct_array_big_bang(2).second_int = 2381
        struct_array_big_bang(2).third_int = 2352
        struct_array_big_bang(2).char_output = 40

        struct_array_big_bang(3).first_int = 2342
        struct_array_big_bang(3).second_int = 2381
        struct_array_big_bang(3).third_int = 2357
        struct_array_big_bang(3).char_output = 125

        struct_array_big_bang(4).first_int = 2358
        struct_array_big_bang(4).second_int = 2381
        struct_array_big_bang(4).third_int = 2352
        struct_array_big_bang(4).char_output = 74

        struct_array_big_bang(5).first_int = 2332
        struct_array_big_bang(5).second_int = 2381
        struct_array_big_bang(5).third_int = 2334
        struct_array_big_bang(5).char_output = 75

        struct_array_big_bang(6).first_int = 2346
        struct_array_big_bang(6).second_int = 2381
        struct_array_big_bang(6).third_int = 8205
        struct_array_big_bang(6).char_output = 73

        struct_array_big_bang(7).first_int = 2350
        struct_array_big_bang(7).second_int = 2381
        struct_array_big_bang(7).third_int = 8205
        struct_array_big_bang(7).char_output = 69

        struct_array_big_bang(8).first_int = 2340
        struct_array_big_bang(8).second_int = 2381
        struct_array_big_bang(8).third_int = 8205
        struct_array_big_bang(8).char_output = 82

        struct_array_big_bang(9).first_int = 2332
        struct_array_big_bang(9).second_int = 2381
        struct_array_big_bang(9).third_int = 8205
        struct_array_big_bang(9).char_output = 84

        struct_array_big_bang(10).first_int = 2354
        struct_array_big_bang(10).second_int = 2381
        struct_array_big_bang(10).third_int = 8205
        struct_array_big_bang(10).char_output = 89

        struct_array_big_bang(11).first_int = 2344
        struct_array_big_bang(11).second_int = 2381
        struct_array_big_bang(11).third_int = 8205
        struct_array_big_bang(11).char_output = 85

        struct_array_big_bang(12).first_int = 2357
        struct_array_big_bang(12).second_int = 2381
        struct_array_big_bang(12).third_int = 8205
        struct_array_big_bang(12).char_output = 79

        struct_array_big_bang(13).first_int = 2330
        struct_array_big_bang(13).second_int = 2381
        struct_array_big_bang(13).third_int = 8205
        struct_array_big_bang(13).char_output = 80

        struct_array_big_bang(14).first_int = 2325
        struct_array_big_bang(14).second_int = 2381
        struct_array_big_bang(14).third_int = 8205
        struct_array_big_bang(14).char_output = 68

        struct_array_big_bang(15).first_int = 2326
        struct_array_big_bang(15).second_int = 2381
        struct_array_big_bang(15).third_int = 8205
        struct_array_big_bang(15).char_output = 91

        struct_array_big_bang(16).first_int = 2327
        struct_array_big_bang(16).second_int = 2381
        struct_array_big_bang(16).third_int = 8205
        struct_array_big_bang(16).char_output = 88

        struct_array_big_bang(17).first_int = 2348
        struct_array_big_bang(17).second_int = 2381
        struct_array_big_bang(17).third_int = 8205
        struct_array_big_bang(17).char_output = 67

        struct_array_big_bang(18).first_int = 2339
        struct_array_big_bang(18).second_int = 2381
        struct_array_big_bang(18).third_int = 8205
        struct_array_big_bang(18).char_output = 46

        struct_array_big_bang(19).first_int = 2328
        struct_array_big_bang(19).second_int = 2381
        struct_array_big_bang(19).third_int = 8205
        struct_array_big_bang(19).char_output = 63

        struct_array_big_bang(20).first_int = 2343
        struct_array_big_bang(20).second_int = 2381
        struct_array_big_bang(20).third_int = 8205
        struct_array_big_bang(20).char_output = 47

        struct_array_big_bang(21).first_int = 2349
        struct_array_big_bang(21).second_int = 2381
        struct_array_big_bang(21).third_int = 8205
        struct_array_big_bang(21).char_output = 72

        struct_array_big_bang(22).first_int = 2360
        struct_array_big_bang(22).second_int = 2381
        struct_array_big_bang(22).third_int = 8205
        struct_array_big_bang(22).char_output = 76

        struct_array_big_bang(23).first_int = 2359
        struct_array_big_bang(23).second_int = 2381
        struct_array_big_bang(23).third_int = 8205
        struct_array_big_bang(23).char_output = 34

        struct_array_big_bang(24).first_int = 2341
        struct_array_big_bang(24).second_int = 2381
        struct_array_big_bang(24).third_int = 8205
        struct_array_big_bang(24).char_output = 70

        struct_array_big_bang(25).first_int = 2358
        struct_array_big_bang(25).second_int = 2381
        struct_array_big_bang(25).third_int = 8205
        struct_array_big_bang(25).char_output = 39

        ' i is advanced inside the body by the number of extra code points a match consumed, and
        ' Next then adds one, so each pass starts at the first code point of a new unit. The upper
        ' bound is fixed when the loop starts and is not affected by those changes to i.
        For i = 0 To big.Length - 1

            ' Length - 1 >= i + 4 means at least five code points remain from i; with a length of
            ' 7, the five-code check runs only for i up to 2. The outer If is needed because And
            ' evaluates every Substring call, and a read one past the end would throw
            ' ArgumentOutOfRangeException.
            If big.Length - 1 >= i + 4 Then

                If ((AscW(big.Substring(i, 1)) = 2325) And (AscW(big.Substring(i + 1, 1)) = 2381) And (AscW(big.Substring(i + 2, 1)) = 2359) And (AscW(big.Substring(i + 3, 1)) = 2381) And (AscW(big.Substring(i + 4, 1)) = 8205)) Then

                    ' Adding 4 here, plus the 1 from Next, moves i past all five code points of
                    ' the sequence.
                    i = i + 4
                    d2 = d2 + 1
                    GoTo 107

                End If

            End If

            If big.Length - 1 >= i + 2 Then

                ' The three-code form without the trailing pair counts as one unit here, even
                ' though text_to_keys writes two keys, { and k, for it.
                If ((AscW(big.Substring(i, 1)) = 2325) And (AscW(big.Substring(i + 1, 1)) = 2381) And (AscW(big.Substring(i + 2, 1)) = 2359)) Then

                    i = i + 2
                    d2 = d2 + 1
                    GoTo 107

                End If

            End If

            ' str_3 is cleared at every position, so a triple matched earlier in the string does
            ' not suppress the pair and fallback checks here.
            str_3 = False

            If big.Length - 1 >= i + 2 Then

                For i_3 = 0 To struct_array_big_bang.Length - 1

                    ' The first matching triple wins. The loaders write no duplicate triples, so
                    ' the order of the entries does not affect which one matches.
                    If ((AscW(big.Substring(i, 1)) = struct_array_big_bang(i_3).first_int) And (AscW(big.Substring(i + 1, 1)) = struct_array_big_bang(i_3).second_int) And (AscW(big.Substring(i + 2, 1)) = struct_array_big_bang(i_3).third_int)) Then


                        i = i + 2
                        d2 = d2 + 1
                        str_3 = True
                        GoTo 108

                    End If


                Next

            End If

108:

            ' A matched triple needs nothing more; control drops past End If to label 107 and on
            ' to Next.
            If str_3 = True Then

            Else

                tw = False

                ' Two code points must remain from i for a pair, so the last code point of the
                ' string always goes to the fallback when no longer form covered it.
                If big.Length - 1 >= i + 1 Then

                    For i_4 = 0 To two_big_bang.Length - 1

                        ' Entries 3 and 4 (2332, 2381 and 2354, 2381) are prefixes of triples 9
                        ' and 10. The pair matches here only when the triple check above failed,
                        ' for example when 8205 does not follow.
                        If ((AscW(big.Substring(i, 1)) = two_big_bang(i_4).first_int) And (AscW(big.Substring(i + 1, 1)) = two_big_bang(i_4).second_int)) Then

                            i = i + 1
                            d2 = d2 + 1
                            tw = True
                            GoTo 109
                        End If

                    Next

                End If

109:

                ' A matched pair skips the fallback by jumping straight to 107.
                If tw = True Then
                    GoTo 107
                End If


                d = unicode_array(AscW(big.Substring(i, 1)))



                ' Every branch adds exactly one. Each leftover code point therefore counts as one
                ' unit, whatever number of key codes text_to_keys writes for it; first_unit_size
                ' reports those per-character key counts.
                If (AscW(big.Substring(i, 1)) = 2379) Then
                    d2 = d2 + 1

                ElseIf (AscW(big.Substring(i, 1)) = 2380) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2312) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2310) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2349) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2314) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2305) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2396) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2326) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2397) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2395) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2377) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2393) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2394) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2323) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2324) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2321) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2317) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2320) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2359) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2341) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2328) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2343) Then
                    d2 = d2 + 1
                ElseIf (AscW(big.Substring(i, 1)) = 2358) Then
                    d2 = d2 + 1
                Else
                    d2 = d2 + 1

                End If
            End If
107:



        Next


        ' Example: for ChrW(2340) & ChrW(2381) & ChrW(2352) & ChrW(2366), the loop matches triple
        ' 2 at i = 0, which is one unit and moves i to 2. At i = 3 only the fallback applies,
        ' which is the second unit, so the result is 2.
        Return d2

    End Function
    ''' <summary>
    ''' Builds the key string for big by appending one to three key characters for each unit found.
    ''' The unit boundaries are the ones count_key_units counts, so its result equals the number of
    ''' units here, not the length of the returned string. Example: ChrW(2332) &amp; ChrW(2381)
    ''' &amp; ChrW(8205) &amp; ChrW(2328) gives T for triple 9, then ?k for the lone 2328, so the
    ''' result is T?k.
    ''' </summary>
    Public Function text_to_keys(ByVal big As String) As String
        Dim str As String
        Dim d As Integer
        unicode_to_ascii()
        str = ""
        d = 0

        Dim tw, str_3 As Boolean
        Dim i, i_3, i_4 As Integer
        ' The tables are reloaded in the same layout as in count_key_units, so both functions split
        ' the text into the same units whatever ran before.
        two_big_bang(0).first_int = 2381
        two_big_bang(0).second_int = 2352
        two_big_bang(0).char_output = 122

        two_big_bang(1).first_int = 2352
        two_big_bang(1).second_int = 2370
        two_big_bang(1).char_output = 58

        two_big_bang(2).first_int = 2352
        two_big_bang(2).second_int = 2381
        two_big_bang(2).char_output = 90

        two_big_bang(3).first_int = 2332
        two_big_bang(3).second_int = 2381
        two_big_bang(3).char_output = 84

        two_big_bang(4).first_int = 2354
        two_big_bang(4).second_int = 2381
        two_big_bang(4).char_output = 89

        struct_array_big_bang(0).first_int = 2342
        struct_array_big_bang(0).second_int = 2381
        struct_array_big_bang(0).third_int = 2351
        struct_array_big_bang(0).char_output = 126

        struct_array_big_bang(1).first_int = 2342
        struct_array_big_bang(1).second_int = 2381
        struct_array_big_bang(1).third_int = 2343
        struct_array_big_bang(1).char_output = 42

        struct_array_big_bang(2).first_int = 2340
        struct_array_big_bang(2).second_int = 2381
        struct_array_big_bang(2).third_int = 2352
        struct_array_big_bang(2).char_output = 40

        struct_array_big_bang(3).first_int = 2342
        struct_array_big_bang(3).second_int = 2381
        struct_array_big_bang(3).third_int = 2357
        struct_array_big_bang(3).char_output = 125

        struct_array_big_bang(4).first_int = 2358
        struct_array_big_bang(4).second_int = 2381
        struct_array_big_bang(4).third_int = 2352
        struct_array_big_bang(4).char_output = 74

        struct_array_big_bang(5).first_int = 2332
        struct_array_big_bang(5).second_int = 2381
        struct_array_big_bang(5).third_int = 2334
        struct_array_big_bang(5).char_output = 75

        struct_array_big_bang(6).first_int = 2346
        struct_array_big_bang(6).second_int = 2381
        struct_array_big_bang(6).third_int = 8205
        struct_array_big_bang(6).char_output = 73

        struct_array_big_bang(7).first_int = 2350
        struct_array_big_bang(7).second_int = 2381
        struct_array_big_bang(7).third_int = 8205
        struct_array_big_bang(7).char_output = 69

        struct_array_big_bang(8).first_int = 2340
        struct_array_big_bang(8).second_int = 2381
        struct_array_big_bang(8).third_int = 8205
        struct_array_big_bang(8).char_output = 82

        struct_array_big_bang(9).first_int = 2332
        struct_array_big_bang(9).second_int = 2381
        struct_array_big_bang(9).third_int = 8205
        struct_array_big_bang(9).char_output = 84

        struct_array_big_bang(10).first_int = 2354
        struct_array_big_bang(10).second_int = 2381
        struct_array_big_bang(10).third_int = 8205
        struct_array_big_bang(10).char_output = 89

        struct_array_big_bang(11).first_int = 2344
        struct_array_big_bang(11).second_int = 2381
        struct_array_big_bang(11).third_int = 8205
        struct_array_big_bang(11).char_output = 85

        struct_array_big_bang(12).first_int = 2357
        struct_array_big_bang(12).second_int = 2381
        struct_array_big_bang(12).third_int = 8205
        struct_array_big_bang(12).char_output = 79

        struct_array_big_bang(13).first_int = 2330
        struct_array_big_bang(13).second_int = 2381
        struct_array_big_bang(13).third_int = 8205
        struct_array_big_bang(13).char_output = 80

        struct_array_big_bang(14).first_int = 2325
        struct_array_big_bang(14).second_int = 2381
        struct_array_big_bang(14).third_int = 8205
        struct_array_big_bang(14).char_output = 68

        struct_array_big_bang(15).first_int = 2326
        struct_array_big_bang(15).second_int = 2381
        struct_array_big_bang(15).third_int = 8205
        struct_array_big_bang(15).char_output = 91

        struct_array_big_bang(16).first_int = 2327
        struct_array_big_bang(16).second_int = 2381
        struct_array_big_bang(16).third_int = 8205
        struct_array_big_bang(16).char_output = 88

        struct_array_big_bang(17).first_int = 2348
        struct_array_big_bang(17).second_int = 2381
        struct_array_big_bang(17).third_int = 8205
        struct_array_big_bang(17).char_output = 67

        struct_array_big_bang(18).first_int = 2339
        struct_array_big_bang(18).second_int = 2381
        struct_array_big_bang(18).third_int = 8205
        struct_array_big_bang(18).char_output = 46

        struct_array_big_bang(19).first_int = 2328
        struct_array_big_bang(19).second_int = 2381
        struct_array_big_bang(19).third_int = 8205
        struct_array_big_bang(19).char_output = 63

        struct_array_big_bang(20).first_int = 2343
        struct_array_big_bang(20).second_int = 2381
        struct_array_big_bang(20).third_int = 8205
        struct_array_big_bang(20).char_output = 47

        struct_array_big_bang(21).first_int = 2349
        struct_array_big_bang(21).second_int = 2381
        struct_array_big_bang(21).third_int = 8205
        struct_array_big_bang(21).char_output = 72

        struct_array_big_bang(22).first_int = 2360
        struct_array_big_bang(22).second_int = 2381
        struct_array_big_bang(22).third_int = 8205
        struct_array_big_bang(22).char_output = 76

        struct_array_big_bang(23).first_int = 2359
        struct_array_big_bang(23).second_int = 2381
        struct_array_big_bang(23).third_int = 8205
        struct_array_big_bang(23).char_output = 34

        struct_array_big_bang(24).first_int = 2341
        struct_array_big_bang(24).second_int = 2381
        struct_array_big_bang(24).third_int = 8205
        struct_array_big_bang(24).char_output = 70

        struct_array_big_bang(25).first_int = 2358
        struct_array_big_bang(25).second_int = 2381
        struct_array_big_bang(25).third_int = 8205
        struct_array_big_bang(25).char_output = 39

        ' As in count_key_units, i moves past the code points each match consumed, and Next adds
        ' one.
        For i = 0 To big.Length - 1

            If big.Length - 1 >= i + 4 Then

                ' The five-code form is tested first. Otherwise the {k check below would match its
                ' first three code points and leave 2381, 8205 to be converted separately.
                If ((AscW(big.Substring(i, 1)) = 2325) And (AscW(big.Substring(i + 1, 1)) = 2381) And (AscW(big.Substring(i + 2, 1)) = 2359) And (AscW(big.Substring(i + 3, 1)) = 2381) And (AscW(big.Substring(i + 4, 1)) = 8205)) Then

                    ' A single { stands for all five code points.
                    str = str & "{"
                    i = i + 4

                    GoTo 106

                End If

            End If

            If big.Length - 1 >= i + 2 Then

                ' Without the trailing 2381, 8205, the same three code points become two keys, {
                ' followed by k.
                If ((AscW(big.Substring(i, 1)) = 2325) And (AscW(big.Substring(i + 1, 1)) = 2381) And (AscW(big.Substring(i + 2, 1)) = 2359)) Then

                    str = str & "{"
                    str = str & "k"
                    i = i + 2

                    GoTo 106

                End If

            End If

            str_3 = False

            If big.Length - 1 >= i + 2 Then

                For i_3 = 0 To struct_array_big_bang.Length - 1

                    ' Each triple becomes the single character whose code is char_output; for
                    ' example, 2340, 2381, 2352 becomes ( from key 40.
                    If ((AscW(big.Substring(i, 1)) = struct_array_big_bang(i_3).first_int) And (AscW(big.Substring(i + 1, 1)) = struct_array_big_bang(i_3).second_int) And (AscW(big.Substring(i + 2, 1)) = struct_array_big_bang(i_3).third_int)) Then


                        str = str & ChrW(struct_array_big_bang(i_3).char_output)
                        i = i + 2
                        str_3 = True

                        GoTo 103

                    End If


                Next

            End If

103:

            ' The Then branch is empty because a matched triple has already been written, so only
            ' the pair and fallback paths run, in the Else.
            If str_3 = True Then

            Else

                tw = False

                If big.Length - 1 >= i + 1 Then

                    For i_4 = 0 To two_big_bang.Length - 1

                        ' A pair appends its one key and moves i past the second code point. 2352,
                        ' 2381 gives Z while 2381, 2352 gives z, so the order of the two code
                        ' points decides the key.
                        If ((AscW(big.Substring(i, 1)) = two_big_bang(i_4).first_int) And (AscW(big.Substring(i + 1, 1)) = two_big_bang(i_4).second_int)) Then

                            str = str & ChrW(two_big_bang(i_4).char_output)
                            i = i + 1
                            tw = True
                            GoTo 104
                        End If

                    Next

                End If

104:

                If tw = True Then
                    GoTo 106
                End If


                ' d holds the single-key lookup for the current code point. The final Else appends
                ' it, while every special branch below either overwrites d before use or does not
                ' use it.
                d = unicode_array(AscW(big.Substring(i, 1)))



                ' The code points in this chain are written as two or three keys built from
                ' lookups of other code points; 2379, for example, becomes the key of 2366
                ' followed by the key of 2375. count_key_units still counts each of them as one
                ' unit.
                If (AscW(big.Substring(i, 1)) = 2379) Then

                    d = unicode_array(2366)
                    str = str & ChrW(d)
                    d = unicode_array(2375)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2380) Then

                    d = unicode_array(2366)
                    str = str & ChrW(d)
                    d = unicode_array(2376)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2312) Then

                    d = unicode_array(2311)
                    str = str & ChrW(d)

                    ' Z is the same key that the pair 2352, 2381 produces, so 2312 ends with that
                    ' key after the key of 2311.
                    str = str & "Z"

                ElseIf (AscW(big.Substring(i, 1)) = 2310) Then

                    d = unicode_array(2309)
                    str = str & ChrW(d)
                    d = unicode_array(2366)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2349) Then

                    d = unicode_array(2349)
                    str = str & ChrW(d)
                    d = unicode_array(2366)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2314) Then

                    d = unicode_array(2313)
                    str = str & ChrW(d)
                    d = unicode_array(2347)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2305) Then

                    ' Order matters here: the key of 2373 is written before the key of 2306.
                    d = unicode_array(2373)
                    str = str & ChrW(d)
                    d = unicode_array(2306)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2396) Then

                    d = unicode_array(2337)
                    str = str & ChrW(d)
                    d = unicode_array(2364)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2326) Then

                    d = unicode_array(2326)
                    str = str & ChrW(d)
                    d = unicode_array(2366)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2397) Then

                    d = unicode_array(2338)
                    str = str & ChrW(d)
                    d = unicode_array(2364)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2395) Then

                    d = unicode_array(2332)
                    str = str & ChrW(d)
                    d = unicode_array(2364)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2377) Then

                    d = unicode_array(2366)
                    str = str & ChrW(d)
                    d = unicode_array(2373)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2393) Then

                    ' 2393 is written as three keys. 2323, 2324 and 2321 below are the only other
                    ' code points in this chain that produce three.
                    d = unicode_array(2326)
                    str = str & ChrW(d)
                    d = unicode_array(2366)
                    str = str & ChrW(d)
                    d = unicode_array(2364)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2394) Then

                    d = unicode_array(2327)
                    str = str & ChrW(d)
                    d = unicode_array(2364)
                    str = str & ChrW(d)


                ElseIf (AscW(big.Substring(i, 1)) = 2323) Then

                    d = unicode_array(2309)
                    str = str & ChrW(d)
                    d = unicode_array(2366)
                    str = str & ChrW(d)
                    d = unicode_array(2375)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2324) Then

                    d = unicode_array(2309)
                    str = str & ChrW(d)
                    d = unicode_array(2366)
                    str = str & ChrW(d)
                    d = unicode_array(2376)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2321) Then

                    d = unicode_array(2309)
                    str = str & ChrW(d)
                    d = unicode_array(2366)
                    str = str & ChrW(d)
                    d = unicode_array(2373)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2317) Then

                    d = unicode_array(2319)
                    str = str & ChrW(d)
                    d = unicode_array(2373)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2320) Then

                    d = unicode_array(2319)
                    str = str & ChrW(d)
                    d = unicode_array(2375)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2359) Then

                    d = unicode_array(2359)
                    str = str & ChrW(d)
                    d = unicode_array(2366)
                    str = str & ChrW(d)


                ElseIf (AscW(big.Substring(i, 1)) = 2341) Then

                    d = unicode_array(2341)
                    str = str & ChrW(d)
                    d = unicode_array(2366)
                    str = str & ChrW(d)

                ElseIf (AscW(big.Substring(i, 1)) = 2328) Then

                    ' ? is key 63, the key of the triple 2328, 2381, 8205, so a lone 2328 is
                    ' written as that key followed by k. / (47) and ' (39) below do the same for
                    ' 2343 and 2358.
                    str = str & "?"
                    str = str & "k"

                ElseIf (AscW(big.Substring(i, 1)) = 2343) Then

                    str = str & "/"
                    str = str & "k"

                ElseIf (AscW(big.Substring(i, 1)) = 2358) Then

                    str = str & "'"
                    str = str & "k"

                Else
                    ' Any code point not listed above becomes one key: the character whose code is
                    ' unicode_array of that code point.
                    str = str & ChrW(d)

                End If
            End If
106:



        Next


        ' An empty big returns an empty string, since the loop body never runs.
        Return str

    End Function
    ''' <summary>
    ''' Describes only the first unit of big as the number of code points consumed, a dash, and the
    ''' number of keys written. Examples are 3-1 for a matched triple, 2-1 for a pair, 5-1 for the
    ''' five-code form and 1-1 for a code point with a single key. The checks follow the same order
    ''' as text_to_keys but without a loop, and c ends at the last code point of the first unit.
    ''' </summary>
    Public Function first_unit_size(ByVal big As String) As String

        Dim str As String
        Dim d As Integer
        unicode_to_ascii()
        str = ""
        Dim str_3 As Boolean
        Dim i_3, i_4 As Integer
        d = 0
        Dim c As Integer
        Dim str_array() As String

        str_3 = False

        ' The tables are loaded in the same layout as in text_to_keys, so the first unit found
        ' here is the one text_to_keys would start with.
        two_big_bang(0).first_int = 2381
        two_big_bang(0).second_int = 2352
        two_big_bang(0).char_output = 122

        two_big_bang(1).first_int = 2352
        two_big_bang(1).second_int = 2370
        two_big_bang(1).char_output = 58

        two_big_bang(2).first_int = 2352
        two_big_bang(2).second_int = 2381
        two_big_bang(2).char_output = 90

        two_big_bang(3).first_int = 2332
        two_big_bang(3).second_int = 2381
        two_big_bang(3).char_output = 84

        two_big_bang(4).first_int = 2354
        two_big_bang(4).second_int = 2381
        two_big_bang(4).char_output = 89

        struct_array_big_bang(0).first_int = 2342
        struct_array_big_bang(0).second_int = 2381
        struct_array_big_bang(0).third_int = 2351
        struct_array_big_bang(0).char_output = 126

        struct_array_big_bang(1).first_int = 2342
        struct_array_big_bang(1).second_int = 2381
        struct_array_big_bang(1).third_int = 2343
        struct_array_big_bang(1).char_output = 42

        struct_array_big_bang(2).first_int = 2340
        struct_array_big_bang(2).second_int = 2381
        struct_array_big_bang(2).third_int = 2352
        struct_array_big_bang(2).char_output = 40

        struct_array_big_bang(3).first_int = 2342
        struct_array_big_bang(3).second_int = 2381
        struct_array_big_bang(3).third_int = 2357
        struct_array_big_bang(3).char_output = 125

        struct_array_big_bang(4).first_int = 2358
        struct_array_big_bang(4).second_int = 2381
        struct_array_big_bang(4).third_int = 2352
        struct_array_big_bang(4).char_output = 74

        struct_array_big_bang(5).first_int = 2332
        struct_array_big_bang(5).second_int = 2381
        struct_array_big_bang(5).third_int = 2334
        struct_array_big_bang(5).char_output = 75

        struct_array_big_bang(6).first_int = 2346
        struct_array_big_bang(6).second_int = 2381
        struct_array_big_bang(6).third_int = 8205
        struct_array_big_bang(6).char_output = 73

        struct_array_big_bang(7).first_int = 2350
        struct_array_big_bang(7).second_int = 2381
        struct_array_big_bang(7).third_int = 8205
        struct_array_big_bang(7).char_output = 69

        struct_array_big_bang(8).first_int = 2340
        struct_array_big_bang(8).second_int = 2381
        struct_array_big_bang(8).third_int = 8205
        struct_array_big_bang(8).char_output = 82

        struct_array_big_bang(9).first_int = 2332
        struct_array_big_bang(9).second_int = 2381
        struct_array_big_bang(9).third_int = 8205
        struct_array_big_bang(9).char_output = 84

        struct_array_big_bang(10).first_int = 2354
        struct_array_big_bang(10).second_int = 2381
        struct_array_big_bang(10).third_int = 8205
        struct_array_big_bang(10).char_output = 89

        struct_array_big_bang(11).first_int = 2344
        struct_array_big_bang(11).second_int = 2381
        struct_array_big_bang(11).third_int = 8205
        struct_array_big_bang(11).char_output = 85

        struct_array_big_bang(12).first_int = 2357
        struct_array_big_bang(12).second_int = 2381
        struct_array_big_bang(12).third_int = 8205
        struct_array_big_bang(12).char_output = 79

        struct_array_big_bang(13).first_int = 2330
        struct_array_big_bang(13).second_int = 2381
        struct_array_big_bang(13).third_int = 8205
        struct_array_big_bang(13).char_output = 80

        struct_array_big_bang(14).first_int = 2325
        struct_array_big_bang(14).second_int = 2381
        struct_array_big_bang(14).third_int = 8205
        struct_array_big_bang(14).char_output = 68

        struct_array_big_bang(15).first_int = 2326
        struct_array_big_bang(15).second_int = 2381
        struct_array_big_bang(15).third_int = 8205
        struct_array_big_bang(15).char_output = 91

        struct_array_big_bang(16).first_int = 2327
        struct_array_big_bang(16).second_int = 2381
        struct_array_big_bang(16).third_int = 8205
        struct_array_big_bang(16).char_output = 88

        struct_array_big_bang(17).first_int = 2348
        struct_array_big_bang(17).second_int = 2381
        struct_array_big_bang(17).third_int = 8205
        struct_array_big_bang(17).char_output = 67

        struct_array_big_bang(18).first_int = 2339
        struct_array_big_bang(18).second_int = 2381
        struct_array_big_bang(18).third_int = 8205
        struct_array_big_bang(18).char_output = 46

        struct_array_big_bang(19).first_int = 2328
        struct_array_big_bang(19).second_int = 2381
        struct_array_big_bang(19).third_int = 8205
        struct_array_big_bang(19).char_output = 63

        struct_array_big_bang(20).first_int = 2343
        struct_array_big_bang(20).second_int = 2381
        struct_array_big_bang(20).third_int = 8205
        struct_array_big_bang(20).char_output = 47

        struct_array_big_bang(21).first_int = 2349
        struct_array_big_bang(21).second_int = 2381
        struct_array_big_bang(21).third_int = 8205
        struct_array_big_bang(21).char_output = 72

        struct_array_big_bang(22).first_int = 2360
        struct_array_big_bang(22).second_int = 2381
        struct_array_big_bang(22).third_int = 8205
        struct_array_big_bang(22).char_output = 76

        struct_array_big_bang(23).first_int = 2359
        struct_array_big_bang(23).second_int = 2381
        struct_array_big_bang(23).third_int = 8205
        struct_array_big_bang(23).char_output = 34

        struct_array_big_bang(24).first_int = 2341
        struct_array_big_bang(24).second_int = 2381
        struct_array_big_bang(24).third_int = 8205
        struct_array_big_bang(24).char_output = 70

        struct_array_big_bang(25).first_int = 2358
        struct_array_big_bang(25).second_int = 2381
        struct_array_big_bang(25).third_int = 8205
        struct_array_big_bang(25).char_output = 39

        c = 0
        ' With c still 0, this requires at least five code points.
        If big.Length - 1 >= 4 Then

            If ((AscW(big.Substring(c, 1)) = 2325) And (AscW(big.Substring(c + 1, 1)) = 2381) And (AscW(big.Substring(c + 2, 1)) = 2359) And (AscW(big.Substring(c + 3, 1)) = 2381) And (AscW(big.Substring(c + 4, 1)) = 8205)) Then
                c = c + 4
                ' The five-code sequence counts as one key, matching the single { that text_to_keys
                ' writes for it.
                str = 5 & "-" & 1
                str_3 = True
            End If

        End If

        ' Once a longer form has matched, str_3 skips the remaining checks, so the longest form
        ' wins here as it does in text_to_keys.
        If (big.Length - 1 >= c + 2) And (str_3 = False) Then

            If ((AscW(big.Substring(c, 1)) = 2325) And (AscW(big.Substring(c + 1, 1)) = 2381) And (AscW(big.Substring(c + 2, 1)) = 2359)) Then
                c = c + 2
                ' Without the trailing virama and joiner, text_to_keys writes two keys, { then k.
                str = 3 & "-" & 2
                str_3 = True
            End If

        End If


        ' Reached with a chance to match only when neither { form matched. c is still 0 here,
        ' because the earlier branches change c only together with str_3.
        If (big.Length - 1 >= c + 2) And (str_3 = False) Then


            For i_3 = 0 To struct_array_big_bang.Length - 1

                If ((AscW(big.Substring(c, 1)) = struct_array_big_bang(i_3).first_int) And (AscW(big.Substring(c + 1, 1)) = struct_array_big_bang(i_3).second_int) And (AscW(big.Substring(c + 2, 1)) = struct_array_big_bang(i_3).third_int)) Then

                    c = c + 2
                    ' Every triple is one key in text_to_keys, so the count is 1 whichever entry
                    ' matched.
                    str = 3 & "-" & 1
                    str_3 = True
                    GoTo 113

                End If
            Next

        End If


113:

        ' A pair needs two code points. Example: 2352, 2381 followed by 2350 fails every triple
        ' and then matches pair entry 2, giving 2-1.
        If (big.Length - 1 >= c + 1) And (str_3 = False) Then

            For i_4 = 0 To two_big_bang.Length - 1

                If ((AscW(big.Substring(c, 1)) = two_big_bang(i_4).first_int) And (AscW(big.Substring(c + 1, 1)) = two_big_bang(i_4).second_int)) Then

                    c = c + 1
                    str = 2 & "-" & 1
                    str_3 = True
                    GoTo 114
                End If

            Next

        End If

114:

        ' This reads position c even when a unit already matched; that read stays in range because
        ' c then points at the unit's last code point. With an empty big every check above is
        ' skipped and this Substring throws ArgumentOutOfRangeException.
        d = unicode_array(AscW(big.Substring(c, 1)))

        ' For a single code point, the second number equals how many key codes text_to_keys appends
        ' for it. Example: 1-3 for 2393, whose branch there writes three keys. Only the last
        ' assignment to str in each branch reaches the result.
        If str_3 = False Then


            If (AscW(big.Substring(c, 1)) = 2379) Then

                d = unicode_array(2366)
                str = str & ChrW(d) & "-"
                d = unicode_array(2375)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2380) Then

                d = unicode_array(2366)
                str = str & ChrW(d) & "-"
                d = unicode_array(2376)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2312) Then

                d = unicode_array(2311)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2310) Then

                d = unicode_array(2309)

                d = unicode_array(2366)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2349) Then

                d = unicode_array(2349)

                d = unicode_array(2366)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2314) Then

                d = unicode_array(2313)

                d = unicode_array(2347)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2305) Then

                d = unicode_array(2373)

                d = unicode_array(2306)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2396) Then

                d = unicode_array(2337)
                d = unicode_array(2364)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2326) Then

                d = unicode_array(2326)

                d = unicode_array(2366)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2397) Then

                d = unicode_array(2338)

                d = unicode_array(2364)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2395) Then

                d = unicode_array(2332)

                d = unicode_array(2364)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2377) Then

                d = unicode_array(2366)

                d = unicode_array(2373)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2393) Then

                d = unicode_array(2326)
                d = unicode_array(2366)
                d = unicode_array(2364)
                str = 1 & "-" & 3


            ElseIf (AscW(big.Substring(c, 1)) = 2394) Then

                d = unicode_array(2327)

                d = unicode_array(2364)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2323) Then

                d = unicode_array(2309)

                d = unicode_array(2366)
                d = unicode_array(2375)
                str_array = New String() {str, ChrW(d), "-", 1, "-", 3}
                str = String.Concat(str_array)
                str = 1 & "-" & 3

            ElseIf (AscW(big.Substring(c, 1)) = 2324) Then

                d = unicode_array(2309)

                d = unicode_array(2366)
                d = unicode_array(2376)
                str = 1 & "-" & 3

            ElseIf (AscW(big.Substring(c, 1)) = 2321) Then

                d = unicode_array(2309)

                d = unicode_array(2366)
                d = unicode_array(2373)
                str = 1 & "-" & 3

            ElseIf (AscW(big.Substring(c, 1)) = 2317) Then

                d = unicode_array(2319)

                d = unicode_array(2373)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2320) Then

                d = unicode_array(2319)

                d = unicode_array(2375)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2359) Then

                d = unicode_array(2359)

                d = unicode_array(2366)
                str = 1 & "-" & 2


            ElseIf (AscW(big.Substring(c, 1)) = 2341) Then

                d = unicode_array(2341)

                d = unicode_array(2366)
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2328) Then

                ' 2328, 2343 and 2358 count two keys because text_to_keys writes each of them as a
                ' triple's key followed by k.
                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2343) Then

                str = 1 & "-" & 2

            ElseIf (AscW(big.Substring(c, 1)) = 2358) Then

                str = 1 & "-" & 2

            Else

                ' Any other code point is one key, as in the final Else of text_to_keys.
                str = 1 & "-" & 1


            End If
        End If

        ' The returned text is always two numbers joined by a dash; the key itself is not part of
        ' it.
        Return str
    End Function
    ''' <summary>
    ''' Returns the key for the first unit of big, a dash, and the number of code points that unit
    ''' takes; for example, T-3 for 2332, 2381, 8205. Here the key comes first and the count last,
    ''' whereas first_unit_size puts the code-point count first. The prefixes are written inline
    ''' rather than read from the shared tables, so the result does not depend on which layout they
    ''' hold.
    ''' </summary>
    Public Function first_unit_key(ByVal big As String) As String
        Dim str As String
        Dim i As Integer
        Dim d, j As Integer
        Dim tw As Boolean
        str = ""
        i = big.Length
        j = 0
        tw = False


        ' The pairs here are the four that relation_key loads, with f for 2367, 8205 as key 102.
        ' The 2332, 2381 and 2354, 2381 pairs of the loader layout are not listed, so such a start
        ' falls to the single-code fallback unless 8205 follows.
        If big.Length >= 2 Then

            If ((AscW(big.Substring(0, 1)) = 2367) And (AscW(big.Substring(1, 1)) = 8205)) Then
                j = j + 2
                str = str & "f" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2381) And (AscW(big.Substring(1, 1)) = 2352)) Then
                j = j + 2
                str = str & "z" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2352) And (AscW(big.Substring(1, 1)) = 2370)) Then
                j = j + 2
                str = str & ":" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2352) And (AscW(big.Substring(1, 1)) = 2381)) Then
                j = j + 2
                str = str & "Z" & "-" & j
                tw = True
            End If

        End If


        ' At most one branch in this function sets tw. The pairs start with 2367, 2381 or 2352,
        ' which no longer form uses. The five-code form and the D triple share 2325, 2381 but
        ' differ at the third code. The {k three-code form is not checked, so 2325, 2381, 2359
        ' without the trailing pair reports one code point.
        If big.Length >= 5 Then

            If ((AscW(big.Substring(0, 1)) = 2325) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 2359) And (AscW(big.Substring(3, 1)) = 2381) And (AscW(big.Substring(4, 1)) = 8205)) Then
                j = j + 5
                str = str & "{" & "-" & j
                tw = True

            End If
        End If


        If big.Length >= 3 Then

            ' Each key character here has the code of char_output for the same triple in the
            ' shared tables; for example, [ is 91 and Chr(34), a double quote, is 34.
            If ((AscW(big.Substring(0, 1)) = 2326) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "[" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2358) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "'" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2339) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "." & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2343) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "/" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2342) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 2351)) Then
                j = j + 3
                str = str & "~" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2342) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 2343)) Then
                j = j + 3
                str = str & "*" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2340) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 2352)) Then
                j = j + 3
                str = str & "(" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2350) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "E" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2340) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "R" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2332) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "T" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2354) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "Y" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2344) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "U" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2346) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "I" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2357) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "O" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2330) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "P" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2342) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 2357)) Then
                j = j + 3
                str = str & "}" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2325) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "D" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2341) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "F" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2349) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "H" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2358) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 2352)) Then
                j = j + 3
                str = str & "J" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2332) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 2334)) Then
                j = j + 3
                str = str & "K" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2360) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "L" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2359) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & Chr(34) & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2327) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "X" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2348) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "C" & "-" & j
                tw = True
            ElseIf ((AscW(big.Substring(0, 1)) = 2328) And (AscW(big.Substring(1, 1)) = 2381) And (AscW(big.Substring(2, 1)) = 8205)) Then
                j = j + 3
                str = str & "?" & "-" & j
                tw = True
            End If

        End If
        ' j is still 0 when nothing matched, so the fallback always reports 1.
        If tw = False Then
            ' Unlike the other three converters, this function does not call unicode_to_ascii
            ' before reading unicode_array. An empty big throws ArgumentOutOfRangeException at
            ' this Substring.
            d = unicode_array(AscW(big.Substring(j, 1)))
            j = j + 1
            str = str & ChrW(d) & "-" & j

        End If

        Return str

    End Function
    ''' <summary>
    ''' Opens the lesson database, lessons.mdb in the current folder, for the whole run.
    ''' </summary>
    Public Sub connect_database()
        conn = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=lessons.mdb")
        ' Open throws if the file or the OleDb provider cannot be found, and conn then holds an
        ' unopened connection.
        conn.Open()
    End Sub
    Public Sub close_database()
        ' connect_database must have run first; with conn still Nothing this throws
        ' NullReferenceException. Closing an OleDbConnection that is already closed does nothing.
        conn.Close()
    End Sub
    ''' <summary>
    ''' Returns the text of lesson lesson_id of lesson_type, or "" when there is no such lesson.
    ''' </summary>
    Public Function load_lesson_data(ByVal lesson_id As Integer, ByVal lesson_type As String) As String
        ' Example: lesson_id 3 with lesson_type "x" binds 3 to the first ? and "x" to the second.
        Dim value As Object = lesson_value("SELECT lesson_data FROM lessons WHERE lesson_id = ? AND lesson_type = ?", lesson_id, lesson_type)
        ' ExecuteScalar gives Nothing when no row matches and DBNull when the row's lesson_data is
        ' null, and both become an empty string.
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return value.ToString
    End Function
    ''' <summary>
    ''' Returns the time of the lesson in minutes, or 0 when there is no such lesson.
    ''' </summary>
    Public Function load_lesson_time(ByVal lesson_id As Integer, ByVal lesson_type As String) As Integer
        Dim value As Object = lesson_value("SELECT lesson_time FROM lessons WHERE lesson_id = ? AND lesson_type = ?", lesson_id, lesson_type)
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        ' CInt rounds a fractional stored value to the nearest integer, with halves going to the
        ' even one, and throws OverflowException outside the Integer range.
        Return CInt(value)
    End Function
    Function lesson_value(ByVal sql As String, ByVal lesson_id As Integer, ByVal lesson_type As String) As Object
        ' OleDb binds ? placeholders by position and ignores the parameter names. lesson_id must
        ' therefore be added before lesson_type to match the order in both SELECT statements.
        cmd = New System.Data.OleDb.OleDbCommand(sql, conn)
        cmd.Parameters.AddWithValue("lesson_id", lesson_id)
        cmd.Parameters.AddWithValue("lesson_type", lesson_type)
        ' ExecuteScalar returns the first column of the first row, so if several rows share the id
        ' and type, only one value comes back.
        Return cmd.ExecuteScalar()
    End Function
    ''' <summary>
    ''' Writes the text and time (minutes) of a lesson, adding the lesson when it is not there yet.
    ''' </summary>
    Public Sub save_lesson_data(ByVal lesson_id As Integer, ByVal lesson_type As String, ByVal lesson_data As String, ByVal lesson_time As Integer)
        ' The four parameters are bound in the order of the ? marks: data and time, then the id
        ' and type for the WHERE clause.
        cmd = New System.Data.OleDb.OleDbCommand("UPDATE lessons SET lesson_data = ?, lesson_time = ? WHERE lesson_id = ? AND lesson_type = ?", conn)
        cmd.Parameters.AddWithValue("lesson_data", lesson_data)
        cmd.Parameters.AddWithValue("lesson_time", lesson_time)
        cmd.Parameters.AddWithValue("lesson_id", lesson_id)
        cmd.Parameters.AddWithValue("lesson_type", lesson_type)
        ' ExecuteNonQuery returns the number of rows the UPDATE changed, so zero means no row has
        ' this lesson_id and lesson_type.
        If cmd.ExecuteNonQuery() = 0 Then
            ' The values are already bound in this order.
            cmd.CommandText = "INSERT INTO lessons (lesson_data, lesson_time, lesson_id, lesson_type) VALUES (?, ?, ?, ?)"
            cmd.ExecuteNonQuery()
        End If
    End Sub
End Module
