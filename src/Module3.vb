''' <summary>
''' Holds shared state: a word shuffler, open flags for several forms and two colours. shuffle
''' splits on single spaces and rejoins the words in random order, each followed by a space, so "a b
''' c" might give "c a b ".
''' </summary>
Module Module3
    Dim r As New Random

    Function shuffle(ByVal stc As String) As String
        Dim new_stc As String = ""
        Dim words As String()
        Dim order As Integer()

        words = stc.Split(" ")

        ' OrderBy draws one random key per index, giving a random permutation of 0 to words.Length
        ' - 1.
        order = Enumerable.Range(0, words.Length).OrderBy(Function(n) r.NextDouble()).ToArray()

        For ii As Integer = 0 To order.Length - 1
            new_stc = new_stc + words(order(ii)) + " "
        Next

        Return new_stc
    End Function

    Public form1_active As Boolean = False
    Public form2_active As Boolean = False
    Public form3_active As Boolean = False
    Public form6_active As Boolean = False
    Public form7_active As Boolean = False
    Public form8_active As Boolean = False

    Public pinkcolor As Drawing.Color = Drawing.Color.FromArgb(255, 200, 228)
    Public skincolor As Drawing.Color = Drawing.Color.FromArgb(242, 238, 207)

End Module
