' Keeps a picture box's position proportional to its form's client area. get_data_adjust_pic
' records left and top as fractions of the client width and height, and set_data_adjust_pic later
' reapplies those fractions with fixed pixel offsets.
Imports Microsoft.VisualBasic
Public Class Resizer
    ''' <summary>
    ''' Zero until get_data_adjust_pic runs, so setting first would put the box at left -70, top 30.
    ''' </summary>
    Private mypicinfo As New picinfo
    Public Sub New()
        ctrlDict = New Dictionary(Of String, ControlInfo)()

    End Sub
    Private Structure ControlInfo
        Public name As String
        Public leftOffsetPercent As Double
        Public topOffsetPercent As Double
        Public heightPercent As Double
        Public originalHeight As Integer
    End Structure
    Private Structure picinfo
        Public xratioheight, xratiowidth As Double
    End Structure
    Private ctrlDict As Dictionary(Of String, ControlInfo)

    Public Sub get_data_adjust_pic(ByVal pb As PictureBox, ByVal formx As Form)
        ' Get the original position ratios of the picture.
        mypicinfo.xratiowidth = pb.Left / formx.ClientSize.Width
        mypicinfo.xratioheight = pb.Top / formx.ClientSize.Height
    End Sub
    Public Sub set_data_adjust_pic(ByVal pb As PictureBox, ByVal formx As Form)
        ' With a ratio of 0.25 and a 1000-pixel width, Int gives 250, and 250 - 70 = 180.
        pb.Left = Int(formx.ClientSize.Width * mypicinfo.xratiowidth) - 70
        pb.Top = Int(formx.ClientSize.Height * mypicinfo.xratioheight) + 30
    End Sub
End Class
