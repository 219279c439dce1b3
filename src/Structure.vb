' Declares plain value types that group two or three integer fields, two of them with an extra
' char_output integer.
Imports Microsoft.VisualBasic
Public Structure big_bang
    Public first_int, second_int As Integer
End Structure
Public Structure big_bang_2
    Public first_int, second_int As Integer
End Structure
Public Structure big_bang_3
    Public first_int, second_int, third_int As Integer
End Structure
Public Structure char_big_bang
    Public first_int, second_int, third_int As Integer
    Public char_output As Integer

End Structure
Public Structure two_char_big_bang
    Public first_int, second_int As Integer
    Public char_output As Integer

End Structure
