Imports System.Text.RegularExpressions

Module XTypingModule2
    ''' <summary>
    ''' Key counts of the last test, copied from the test form when it is scored.
    ''' </summary>
    Public all_key_press As Integer
    Public success_key_press As Integer
    ''' <summary>
    ''' Seconds given for the test.
    ''' </summary>
    Public time_given_seconds As Integer
    Public gross_speed As Integer
    Public net_speed As Integer
    ''' <summary>
    ''' Characters counted as one word for the speeds: the "One word=5 characters rule".
    ''' </summary>
    Public average_words As Integer = 5
    Public global_lesson As Double
    Public current_lesson As Double

    ''' <summary>
    ''' Draws percentage as a filled share of a circle in rect, with the number in the middle, and
    ''' shows the drawing in pic.
    ''' </summary>
    Public Sub DrawProgress(ByVal rect As Rectangle, ByVal percentage As Single, ByVal pic As PictureBox, ByVal formx As Form)
        Dim bmp As New Bitmap(pic.Width, pic.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.FillEllipse(Brushes.LightGray, rect)
            g.FillPie(Brushes.DeepSkyBlue, rect, -90, percentage * 360 / 100)
            Dim centre As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            g.DrawString(percentage & "%", pic.Font, Brushes.DarkBlue, rect, centre)
        End Using
        Dim old_image As Image = pic.Image
        pic.Image = bmp
        If old_image IsNot Nothing Then old_image.Dispose()
    End Sub

    ''' <summary>
    ''' Turns every run of whitespace into one space, so a split on single spaces gives one entry
    ''' per word.
    ''' </summary>
    Public Function RemoveWhitespace(ByVal str As String) As String
        Return Regex.Replace(str, "\s+", " ")
    End Function

    ''' <summary>
    ''' Gail: m then w gives ऊ, j then q gives रु and j then w gives रू, replacing what the first
    ''' key wrote. Any other pair gives "".
    ''' </summary>
    Function oooh_rooh(ByVal last_key As Integer, ByVal key As Integer) As String
        If last_key = 109 And key = 119 Then Return "ऊ"
        If last_key = 106 And key = 113 Then Return "रु"
        If last_key = 106 And key = 119 Then Return "रू"
        Return ""
    End Function

    ''' <summary>
    ''' Gail: v, k then s gives ओ and v, k then S gives औ, replacing the आ that v and k wrote.
    ''' </summary>
    Function ahh_kana_laam(ByVal second_last_key As Integer, ByVal last_key As Integer, ByVal key As Integer) As String
        If second_last_key = 118 And last_key = 107 And key = 115 Then Return "ओ"
        If second_last_key = 118 And last_key = 107 And key = 83 Then Return "औ"
        Return ""
    End Function

    ''' <summary>
    ''' Gail: k then s gives ो and k then S gives ौ, replacing the ा that k wrote.
    ''' </summary>
    Function kanna_laam_dalam(ByVal last_key As Integer, ByVal key As Integer) As String
        If last_key = 107 And key = 115 Then Return "ो"
        If last_key = 107 And key = 83 Then Return "ौ"
        Return ""
    End Function

    ''' <summary>
    ''' Gail: comma then s gives ऐ, replacing the ए that the comma wrote.
    ''' </summary>
    Function A_Laam_dulam(ByVal last_key As Integer, ByVal key As Integer) As String
        If last_key = 44 And key = 115 Then Return "ऐ"
        Return ""
    End Function
End Module
