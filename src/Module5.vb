' Holds shared lookup tables for converting between Devanagari code points and single-byte
' character codes and for describing keyboard keys, plus helpers that reskin on-screen key
' buttons. unicode_to_ascii and ascii_to_unicode fill unicode_array and ascii_array, and str_asc
' fills stru_key_asc, arr and asc_keycode; until those routines run every entry reads 0, so they
' must be called before any lookup. The four button routines walk a Panel's buttons in collection
' order and load a numbered image resource onto each, so button order must match the resource
' numbering. ScreenResolution reduces the primary screen width to a 0 or 2 code.
Imports System.Runtime.InteropServices
Imports System.Resources
Module Module5
    ''' <summary>
    ''' Indexed by character code. Devanagari code points (2304 to 2431) and the zero width joiner
    ''' (8205) that ends a half form fit. Entries never assigned read as 0.
    ''' </summary>
    Public unicode_array(10000) As Integer
    Public raavi_unicode_array(10000) As Integer
    ''' <summary>
    ''' Reverse direction of unicode_array: indexed by a single-byte character code from 0 to 9999,
    ''' holding a code point, with 0 meaning no mapping.
    ''' </summary>
    Public ascii_array(10000 - 1) As Integer
    ''' <summary>
    ''' Contains every value of top_chars, bot_chars and third_chars plus 36; those three lists hold
    ''' 10, 2 and 4 values and share none.
    ''' </summary>
    Public special_characters() As Integer = {113, 119, 101, 114, 116, 93, 97, 115, 102, 103, 120, 126, 33, 64, 35, 36, 88}
    Public top_chars() As Integer = {113, 119, 101, 114, 116, 93, 97, 115, 102, 103}
    Public bot_chars() As Integer = {88, 120}
    Public third_chars() As Integer = {126, 33, 64, 35}
    Public prevent_chars() As Integer = {81, 87, 69, 82, 84, 65, 83, 70, 71, 32, 44, 46, 49, 50, 51, 52, 53, 54, 55, 56, 57, 48, 45, 40, 41}

    ''' <summary>
    ''' One entry per key index: the lower and upper character codes and a finger_touch number,
    ''' which str_asc sets between 0 and 8.
    ''' </summary>
    Public Structure keycode_asc_relation
        Dim asc_lower As Integer
        Dim asc_upper As Integer
        Dim finger_touch As Integer

    End Structure

    ''' <summary>
    ''' Index runs to 260, but str_asc sets only the indices it lists, the highest being 222; all
    ''' others stay zero in every field.
    ''' </summary>
    Public stru_key_asc(260) As keycode_asc_relation
    Public asc_keycode(255) As Integer
    ''' <summary>
    ''' Maps a character code to a position number; str_asc sets indices no higher than 122, and
    ''' unset codes read 0.
    ''' </summary>
    Public arr(225) As Integer

    ''' <summary>
    ''' Gives the buttons resources _1, _2 and so on in the order Panel.Controls returns them, so
    ''' the third button gets _3. ResourceManager.GetObject returns Nothing for a missing name,
    ''' which clears that button's image.
    ''' </summary>
    Public Sub to_lower_for_english(ByVal panelex As Panel)
        Dim i As Integer = 0
        Dim key_nam As String


        For Each btn As Button In panelex.Controls.OfType(Of Button)()

            key_nam = "_" & (i + 1)


            btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch

            btn.BackgroundImage = My.Resources.ResourceManager.GetObject(key_nam)
            i = i + 1
        Next

        i = 0

    End Sub

    ''' <summary>
    ''' Same walk as to_lower_for_english but with the e_ names, so the third button gets e_3.
    ''' </summary>
    Public Sub to_lower(ByVal panelex As Panel)
        Dim i As Integer = 0
        Dim key_nam As String


        For Each btn As Button In panelex.Controls.OfType(Of Button)()

            key_nam = "e_" & (i + 1)


            btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch

            btn.BackgroundImage = My.Resources.ResourceManager.GetObject(key_nam)
            i = i + 1
        Next

        i = 0

    End Sub

    ''' <summary>
    ''' Numbering starts at 55, so the first button gets _55 and the third _57; this only lines up
    ''' if the buttons keep the same order as in to_lower_for_english.
    ''' </summary>
    Public Sub to_upper(ByVal panelex As Panel)
        Dim i As Integer = 55
        Dim key_nam As String

        For Each btn As Button In panelex.Controls.OfType(Of Button)()

            key_nam = "_" & (i)
            btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btn.BackgroundImage = My.Resources.ResourceManager.GetObject(key_nam)
            i = i + 1
        Next

    End Sub

    ''' <summary>
    ''' Upper counterpart of to_lower: the first button gets e_55, the second e_56.
    ''' </summary>
    Public Sub to_upper_for_english(ByVal panelex As Panel)
        Dim i As Integer = 55
        Dim key_nam As String

        For Each btn As Button In panelex.Controls.OfType(Of Button)()

            key_nam = "e_" & (i)
            btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
            btn.BackgroundImage = My.Resources.ResourceManager.GetObject(key_nam)
            i = i + 1
        Next


    End Sub

    ''' <summary>
    ''' Only the width decides: 1280 gives 0, while 1366 and 1920 both give 2, and 1 is never
    ''' returned.
    ''' </summary>
    Public Function ScreenResolution() As Integer
        Dim ScreenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim ScreenHeight As Integer = Screen.PrimaryScreen.Bounds.Height
        Dim verName As Integer = 0
        If ScreenWidth < 1366 Then
            verName = 0
        Else
            verName = 2
        End If
        Return verName
    End Function

    ''' <summary>
    ''' Digits map to themselves; any code point not assigned here reads 0, which is the only sign
    ''' that a character has no single-byte code.
    ''' </summary>
    Public Sub unicode_to_ascii()

        unicode_array(2364) = 96
        unicode_array(49) = 49
        unicode_array(50) = 50
        unicode_array(51) = 51
        unicode_array(52) = 52
        unicode_array(53) = 53
        unicode_array(54) = 54
        unicode_array(55) = 55
        unicode_array(56) = 56
        unicode_array(57) = 57
        unicode_array(48) = 48
        unicode_array(59) = 45


        ' Most entries have a partner in ascii_to_unicode: unicode_array(2369) is 113 and
        ' ascii_array(113) is 2369, so such a character survives a round trip.
        unicode_array(2371) = 61
        unicode_array(2369) = 113
        unicode_array(2370) = 119
        unicode_array(2350) = 101
        unicode_array(2340) = 114
        unicode_array(2332) = 116
        unicode_array(2354) = 121
        unicode_array(2344) = 117
        unicode_array(2346) = 105
        unicode_array(2357) = 111
        unicode_array(2330) = 112
        unicode_array(44) = 93
        unicode_array(40) = 92
        unicode_array(2306) = 97
        unicode_array(2375) = 115
        unicode_array(2325) = 100
        unicode_array(2367) = 102
        unicode_array(2361) = 103
        unicode_array(2368) = 104
        unicode_array(2352) = 106
        unicode_array(2366) = 107
        unicode_array(2360) = 108
        unicode_array(2351) = 59
        unicode_array(2358) = 39
        unicode_array(2327) = 120
        unicode_array(2348) = 99
        unicode_array(2309) = 118
        unicode_array(2311) = 98
        unicode_array(2342) = 110
        unicode_array(2313) = 109
        unicode_array(2319) = 44
        unicode_array(2343) = 47
        unicode_array(32) = 32
        unicode_array(2404) = 33
        unicode_array(47) = 64
        unicode_array(58) = 35
        unicode_array(42) = 36
        unicode_array(45) = 37
        unicode_array(39) = 94
        unicode_array(39) = 38
        unicode_array(2315) = 41
        unicode_array(46) = 95
        unicode_array(2381) = 43
        unicode_array(2347) = 81
        unicode_array(2373) = 87
        unicode_array(2349) = 72
        unicode_array(2326) = 91
        unicode_array(41) = 124
        unicode_array(2376) = 83
        unicode_array(2341) = 70
        unicode_array(2355) = 71
        unicode_array(2359) = 34
        unicode_array(2335) = 86
        unicode_array(2336) = 66
        unicode_array(2331) = 78
        unicode_array(2337) = 77
        unicode_array(2338) = 60
        unicode_array(2333) = 62

    End Sub


    ''' <summary>
    ''' The pairs with unicode_array are not exact: unicode_array(2349) is 72 while ascii_array(72)
    ''' stays 0, and ascii_array(94) and ascii_array(38) both give 39, so converting back does not
    ''' restore every code.
    ''' </summary>
    Public Sub ascii_to_unicode()

        ascii_array(96) = 2364

        ascii_array(49) = 49
        ascii_array(50) = 50
        ascii_array(51) = 51
        ascii_array(52) = 52
        ascii_array(53) = 53
        ascii_array(54) = 54
        ascii_array(55) = 55
        ascii_array(56) = 56
        ascii_array(57) = 57
        ascii_array(48) = 48
        ascii_array(45) = 59
        ascii_array(61) = 2371
        ascii_array(113) = 2369
        ascii_array(119) = 2370
        ascii_array(101) = 2350
        ascii_array(114) = 2340
        ascii_array(116) = 2332
        ascii_array(121) = 2354
        ascii_array(117) = 2344


        ascii_array(105) = 2346
        ascii_array(111) = 2357
        ascii_array(112) = 2330
        ascii_array(93) = 44
        ascii_array(92) = 40
        ascii_array(97) = 2306
        ascii_array(115) = 2375
        ascii_array(100) = 2325
        ascii_array(102) = 2367
        ascii_array(103) = 2361
        ascii_array(104) = 2368
        ascii_array(106) = 2352
        ascii_array(107) = 2366
        ascii_array(108) = 2360
        ascii_array(59) = 2351

        ascii_array(120) = 2327
        ascii_array(99) = 2348
        ascii_array(118) = 2309
        ascii_array(98) = 2311
        ascii_array(110) = 2342
        ascii_array(109) = 2313
        ascii_array(44) = 2319
        ascii_array(32) = 32
        ascii_array(33) = 2404
        ascii_array(64) = 47
        ascii_array(35) = 58
        ascii_array(36) = 42
        ascii_array(37) = 45
        ascii_array(94) = 39
        ascii_array(38) = 39
        ascii_array(41) = 2315
        ascii_array(95) = 46
        ascii_array(43) = 2381
        ascii_array(81) = 2347
        ascii_array(87) = 2373
        ascii_array(124) = 41
        ascii_array(83) = 2376
        ascii_array(71) = 2355
        ascii_array(86) = 2335
        ascii_array(66) = 2336
        ascii_array(78) = 2331
        ascii_array(77) = 2337
        ascii_array(60) = 2338
        ascii_array(62) = 2333


    End Sub
    ''' <summary>
    ''' Fills stru_key_asc, arr and asc_keycode together; call it once before reading any of them.
    ''' </summary>
    Public Sub str_asc()
        stru_key_asc(192).asc_lower = 96
        stru_key_asc(192).asc_upper = 126
        ' finger_touch repeats across neighbouring indices, e.g. 52 and 53 both get 3, and only
        ' indices 32 and 27 get 8.
        stru_key_asc(192).finger_touch = 0

        stru_key_asc(49).asc_lower = 49
        stru_key_asc(49).asc_upper = 33
        stru_key_asc(49).finger_touch = 0
        stru_key_asc(50).asc_lower = 50
        stru_key_asc(50).asc_upper = 64
        stru_key_asc(50).finger_touch = 1
        stru_key_asc(51).asc_lower = 51
        stru_key_asc(51).asc_upper = 35
        stru_key_asc(51).finger_touch = 2
        stru_key_asc(52).asc_lower = 52
        stru_key_asc(52).asc_upper = 36
        stru_key_asc(52).finger_touch = 3
        stru_key_asc(53).asc_lower = 53
        stru_key_asc(53).asc_upper = 37
        stru_key_asc(53).finger_touch = 3
        stru_key_asc(54).asc_lower = 54
        stru_key_asc(54).asc_upper = 94
        stru_key_asc(54).finger_touch = 4
        stru_key_asc(55).asc_lower = 55
        stru_key_asc(55).asc_upper = 38
        stru_key_asc(55).finger_touch = 4
        stru_key_asc(56).asc_lower = 56
        stru_key_asc(56).asc_upper = 42
        stru_key_asc(56).finger_touch = 5
        stru_key_asc(57).asc_lower = 57
        stru_key_asc(57).asc_upper = 40
        stru_key_asc(57).finger_touch = 6
        stru_key_asc(48).asc_lower = 48
        stru_key_asc(48).asc_upper = 41
        stru_key_asc(48).finger_touch = 7
        stru_key_asc(189).asc_lower = 45
        stru_key_asc(189).asc_upper = 95
        stru_key_asc(189).finger_touch = 7
        stru_key_asc(187).asc_lower = 61
        stru_key_asc(187).asc_upper = 43
        stru_key_asc(187).finger_touch = 7

        ' For these entries asc_lower is the index plus 32 and asc_upper is the index itself, so
        ' index 81 gives 113 and 81; in the digit block above, asc_lower equals the index, e.g. 49
        ' gives 49.
        stru_key_asc(81).asc_lower = 113
        stru_key_asc(81).asc_upper = 81
        stru_key_asc(81).finger_touch = 0
        stru_key_asc(87).asc_lower = 119
        stru_key_asc(87).asc_upper = 87
        stru_key_asc(87).finger_touch = 1
        stru_key_asc(69).asc_lower = 101
        stru_key_asc(69).asc_upper = 69
        stru_key_asc(69).finger_touch = 2
        stru_key_asc(82).asc_lower = 114
        stru_key_asc(82).asc_upper = 82
        stru_key_asc(82).finger_touch = 3
        stru_key_asc(84).asc_lower = 116
        stru_key_asc(84).asc_upper = 84
        stru_key_asc(84).finger_touch = 3
        stru_key_asc(89).asc_lower = 121
        stru_key_asc(89).asc_upper = 89
        stru_key_asc(89).finger_touch = 4
        stru_key_asc(85).asc_lower = 117
        stru_key_asc(85).asc_upper = 85
        stru_key_asc(85).finger_touch = 4
        stru_key_asc(73).asc_lower = 105
        stru_key_asc(73).asc_upper = 73
        stru_key_asc(73).finger_touch = 5
        stru_key_asc(79).asc_lower = 111
        stru_key_asc(79).asc_upper = 79
        stru_key_asc(79).finger_touch = 6
        stru_key_asc(80).asc_lower = 112
        stru_key_asc(80).asc_upper = 80
        stru_key_asc(80).finger_touch = 7
        stru_key_asc(219).asc_lower = 91
        stru_key_asc(219).asc_upper = 123
        stru_key_asc(219).finger_touch = 7
        stru_key_asc(221).asc_lower = 93
        stru_key_asc(221).asc_upper = 125
        stru_key_asc(221).finger_touch = 7
        stru_key_asc(220).asc_lower = 92
        stru_key_asc(220).asc_upper = 124
        stru_key_asc(220).finger_touch = 7


        stru_key_asc(65).asc_lower = 97
        stru_key_asc(65).asc_upper = 65
        stru_key_asc(65).finger_touch = 0
        stru_key_asc(83).asc_lower = 115
        stru_key_asc(83).asc_upper = 83
        stru_key_asc(83).finger_touch = 1
        stru_key_asc(68).asc_lower = 100
        stru_key_asc(68).asc_upper = 68
        stru_key_asc(68).finger_touch = 2
        stru_key_asc(70).asc_lower = 102
        stru_key_asc(70).asc_upper = 70
        stru_key_asc(70).finger_touch = 3
        stru_key_asc(71).asc_lower = 103
        stru_key_asc(71).asc_upper = 71
        stru_key_asc(71).finger_touch = 3
        stru_key_asc(72).asc_lower = 104
        stru_key_asc(72).asc_upper = 72
        stru_key_asc(72).finger_touch = 4
        stru_key_asc(74).asc_lower = 106
        stru_key_asc(74).asc_upper = 74
        stru_key_asc(74).finger_touch = 4
        stru_key_asc(75).asc_lower = 107
        stru_key_asc(75).asc_upper = 75
        stru_key_asc(75).finger_touch = 5
        stru_key_asc(76).asc_lower = 108
        stru_key_asc(76).asc_upper = 76
        stru_key_asc(76).finger_touch = 6
        stru_key_asc(186).asc_lower = 59
        stru_key_asc(186).asc_upper = 58
        stru_key_asc(186).finger_touch = 7
        stru_key_asc(222).asc_lower = 39
        stru_key_asc(222).asc_upper = 34
        stru_key_asc(222).finger_touch = 7


        stru_key_asc(90).asc_lower = 122
        stru_key_asc(90).asc_upper = 90
        stru_key_asc(90).finger_touch = 0
        stru_key_asc(88).asc_lower = 120
        stru_key_asc(88).asc_upper = 88
        stru_key_asc(88).finger_touch = 1
        stru_key_asc(67).asc_lower = 99
        stru_key_asc(67).asc_upper = 67
        stru_key_asc(67).finger_touch = 2
        stru_key_asc(86).asc_lower = 118
        stru_key_asc(86).asc_upper = 86
        stru_key_asc(86).finger_touch = 3
        stru_key_asc(66).asc_lower = 98
        stru_key_asc(66).asc_upper = 66
        stru_key_asc(66).finger_touch = 3
        stru_key_asc(78).asc_lower = 110
        stru_key_asc(78).asc_upper = 78
        stru_key_asc(78).finger_touch = 4
        stru_key_asc(77).asc_lower = 109
        stru_key_asc(77).asc_upper = 77
        stru_key_asc(77).finger_touch = 4
        stru_key_asc(188).asc_lower = 44
        stru_key_asc(188).asc_upper = 60
        stru_key_asc(188).finger_touch = 5
        stru_key_asc(190).asc_lower = 46
        stru_key_asc(190).asc_upper = 62
        stru_key_asc(190).finger_touch = 6
        stru_key_asc(191).asc_lower = 47
        stru_key_asc(191).asc_upper = 63
        stru_key_asc(191).finger_touch = 7

        'spaec bar
        stru_key_asc(32).asc_lower = 32
        stru_key_asc(32).asc_upper = 32
        stru_key_asc(32).finger_touch = 8

        'esc key
        stru_key_asc(27).asc_lower = 27
        stru_key_asc(27).asc_upper = 27
        stru_key_asc(27).finger_touch = 8


        ' Position numbers run consecutively in four groups, 1 to 13, 16 to 28, 30 to 40 and 43 to
        ' 52, so 14, 15, 29, 41 and 42 are never assigned; for example arr(113) is 16 and arr(119)
        ' is 17.
        arr(96) = 1
        arr(49) = 2
        arr(50) = 3
        arr(51) = 4
        arr(52) = 5
        arr(53) = 6
        arr(54) = 7
        arr(55) = 8
        arr(56) = 9
        arr(57) = 10
        arr(48) = 11
        arr(45) = 12
        arr(43) = 13

        arr(113) = 16
        arr(119) = 17
        arr(101) = 18
        arr(114) = 19
        arr(116) = 20
        arr(121) = 21
        arr(117) = 22
        arr(105) = 23
        arr(111) = 24
        arr(112) = 25
        arr(91) = 26
        arr(93) = 27
        arr(92) = 28

        arr(97) = 30
        arr(115) = 31
        arr(100) = 32
        arr(102) = 33
        arr(103) = 34
        arr(104) = 35
        arr(106) = 36
        arr(107) = 37
        arr(108) = 38
        arr(59) = 39
        arr(39) = 40

        arr(122) = 43
        arr(120) = 44
        arr(99) = 45
        arr(118) = 46
        arr(98) = 47
        arr(110) = 48
        arr(109) = 49
        arr(44) = 50
        arr(46) = 51
        arr(47) = 52

        ' Maps a character code back to its stru_key_asc index: asc_keycode(126) is 192, matching
        ' stru_key_asc(192).asc_upper of 126. Only indices 192, 48 to 57, 189 and 187 are covered,
        ' and upper codes only for the first three keys; every other code reads 0.
        asc_keycode(96) = 192
        asc_keycode(126) = 192

        asc_keycode(49) = 49
        asc_keycode(33) = 49

        asc_keycode(50) = 50
        asc_keycode(64) = 50
        asc_keycode(51) = 51
        asc_keycode(52) = 52
        asc_keycode(53) = 53
        asc_keycode(54) = 54
        asc_keycode(55) = 55
        asc_keycode(56) = 56
        asc_keycode(57) = 57
        asc_keycode(48) = 48
        asc_keycode(45) = 189
        asc_keycode(43) = 187

    End Sub

End Module
