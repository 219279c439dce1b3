' Positions picture boxes, panels, rich text boxes and tab controls at the centre of a form's
' client area or of a parent panel, optionally shifted by offsets the caller supplies. It also
' offers a pause that keeps the message loop running and two small text helpers: one counts
' whitespace-separated words and one lists the lengths of space-separated words. Each helper works
' only on its arguments and shares no state, so callers can use them in any order. The module also
' declares a Win32 keyboard-layout import, its flag constants and two integer tables, none of
' which these helpers read.
Imports System.Text.RegularExpressions

Module Module1

    Public Declare Function LoadKeyboardLayout Lib "user32" Alias "LoadKeyboardLayoutA" (ByVal pwszKLID As String, ByVal flags As Integer) As Long

    Public Const HKL_PREV = 0
    Public Const HKL_NEXT = 1

    ''' <summary>
    ''' These flag values are distinct powers of two, so they can be combined with Or into the flags
    ''' argument of LoadKeyboardLayout.
    ''' </summary>
    Public Const KLF_ACTIVATE = 1
    Public Const KLF_SUBSTITUTE_OK = 2
    Public Const KLF_UNLOADPREVIOUS = 4
    Public Const KLF_REORDER = 8

    Private ReadOnly kcode() As Integer = {+ 192, + 49, + 50, + 51, + 52, + 53, + 54, + 55, + 56, + 57, + 48, + 189, + 187, + 8, + 9, + 81, + 87, + 69, + 82, + 84, + 89, + 85, + 73, + 79, + 80, + 219, + 221, + 220, + 20, + 65, + 83, + 68, + 70, + 71, + 72, + 74, + 75, + 76, + 186, + 222, + 13, + 16, + 90, + 88, + 67, + 86, + 66, + 78, + 77, + 188, + 190, + 191, + 161}
    Public Const KL_NAMELENGTH As Integer = 9
    ''' <summary>
    ''' this is reference for me for coding this keyboard
    ''' </summary>

    Public asc_arr() As Integer = {+96, +49, +50, +51, +52, +53, +54, +55, +56, +57, +48, +45, +61, +0, +0, +113, +119, +101, +114, +116, +121, +117, +105, +111, +112, +91, +93, +92, +0, +97, +115, +100, +102, +103, +104, +106, +107, +108, +59, +39, +0, +0, +122, +120, +99, +118, +98, +110, +109, +44, +46, +47, +0, +0, +126, +33, +64, +35, +36, +37, +94, +38, +42, +40, +41, +95, +43, +0, +0, +81, +87, +69, +82, +84, +89, +85, +73, +79, +80, +123, +125, +124, +0, +65, +83, +68, +70, +71, +72, +74, +75, +76, +58, +34, +0, +0, +90, +88, +67, +86, +66, +78, +77, +60, +62, +63, +32}
    'x sign = 126

    Public Sub Centerimage(ByVal formx As Form, ByVal imagepic As PictureBox)

        imagepic.SendToBack()
        ' The centre is half the container minus half the control. Because / yields a Double, VB
        ' rounds the result when it is assigned. For example, a client height of 400 and an image
        ' height of 101 give 200 - 50.5 = 149.5, which is stored as 150.
        imagepic.Top = (formx.ClientSize.Height / 2) - (imagepic.Height / 2)
        imagepic.Left = (formx.ClientSize.Width / 2) - (imagepic.Width / 2)


    End Sub
    Public Sub Centerimage_top_left(ByVal formx As Form, ByVal imagepic As PictureBox, ByVal top As Integer, ByVal left As Integer)

        imagepic.SendToBack()
        ' This is the same centring as Centerimage, and then top and left are added, so positive
        ' values move the image down and to the right.
        imagepic.Top = (formx.ClientSize.Height / 2) - (imagepic.Height / 2) + top
        imagepic.Left = (formx.ClientSize.Width / 2) - (imagepic.Width / 2) + left


    End Sub
    Public Sub richtextbox_in_panel(ByVal parent_panel As Panel, ByVal child_richtextbox As RichTextBox, ByVal topx As Integer, ByVal leftx As Integer)


        child_richtextbox.Top = (parent_panel.Height / 2) - (child_richtextbox.Height / 2) + topx
        child_richtextbox.Left = (parent_panel.Width / 2) - (child_richtextbox.Width / 2) + leftx
    End Sub
    Public Sub panel_in_panel(ByVal parent_panel As Panel, ByVal child_panel As Panel, ByVal topx As Integer, ByVal leftx As Integer)


        child_panel.Top = (parent_panel.Height / 2) - (child_panel.Height / 2) + topx
        ' Here leftx is subtracted, so a positive leftx moves the child to the left.
        ' image_in_panel, Centerpanel and Center_tabcontrol also subtract it, while
        ' Centerimage_top_left and richtextbox_in_panel add it.
        child_panel.Left = (parent_panel.Width / 2) - (child_panel.Width / 2) - leftx

    End Sub
    Public Sub image_in_panel(ByVal parent_panel As Panel, ByVal child_image As PictureBox, ByVal topx As Integer, ByVal leftx As Integer)


        child_image.Top = (parent_panel.Height / 2) - (child_image.Height / 2) + topx
        child_image.Left = (parent_panel.Width / 2) - (child_image.Width / 2) - leftx

        ' Sending the image to the back after placing it keeps sibling controls in the panel drawn
        ' over it.
        child_image.SendToBack()
    End Sub

    Public Sub Centerpanel(ByVal formx As Form, ByVal panelx As Panel, ByVal topx As Integer, ByVal leftx As Integer)


        panelx.Top = (formx.ClientSize.Height / 2) - (panelx.Height / 2) + topx
        panelx.Left = (formx.ClientSize.Width / 2) - (panelx.Width / 2) - leftx

    End Sub
    Public Sub Center_tabcontrol(ByVal formx As Form, ByVal tabcontrolx As TabControl, ByVal topx As Integer, ByVal leftx As Integer)


        tabcontrolx.Top = (formx.ClientSize.Height / 2) - (tabcontrolx.Height / 2) + topx
        tabcontrolx.Left = (formx.ClientSize.Width / 2) - (tabcontrolx.Width / 2) - leftx

    End Sub


    ''' <summary>
    ''' Blocks the caller for interval milliseconds while Application.DoEvents keeps handling
    ''' messages, so the form stays responsive. Event handlers can therefore run during the wait,
    ''' and an interval of zero or less returns at once.
    ''' </summary>
    Public Sub wait(ByVal interval As Integer)
        Dim sw As New Stopwatch
        sw.Start()
        Do While sw.ElapsedMilliseconds < interval
            Application.DoEvents()
        Loop
        sw.Stop()
    End Sub


    Public Function CountWords(ByVal value As String) As Integer
        ' Count matches.
        Dim collection As MatchCollection = Regex.Matches(value, "\S+")
        ' Each run of non-whitespace counts as one word, so "a  b\tc" gives 3, and an empty or
        ' all-space string gives 0.
        Return (collection.Count)
    End Function


    ''' <summary>
    ''' Splits on single spaces only, so repeated spaces produce empty words: "ab  c" returns {2, 0,
    ''' 1}, and an empty string returns a single length of 0.
    ''' </summary>
    Public Function ArrayWordLength(ByVal value As String) As Array
        ' Separate on spaces and write results.
        Dim words() As String = value.Split(New Char() {" "c})
        ' A VB array bound is the last index, so this array has one slot for each word.
        Dim lengths(words.Length - 1) As Integer
        Dim i As Integer
        For i = 0 To words.Length - 1
            lengths(i) = words(i).Length
        Next i
        Return lengths
    End Function

End Module
