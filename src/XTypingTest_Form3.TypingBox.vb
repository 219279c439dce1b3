' Handles the typing box and the form's buttons: each edit in RichTextBox2 hides Type_text_panel
' and enables Timer2, scrolling sets scroll_bar_on, Button3 calls load_result, and Button4 stops
' both timers, closes and disposes the form, then calls Form4.show_main_form_contorls.
Partial Public Class XTypingTest_Form3
    Inherits System.Windows.Forms.Form

    Private Sub RichTextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox2.TextChanged
        Type_text_panel.Visible = False
        If (Type_text_panel.Visible = False) Then
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub RichTextBox2_VScroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox2.VScroll
        scroll_bar_on = True

    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        load_result()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Timer1.Enabled = False
        Timer2.Enabled = False
        Me.Close()
        Me.Dispose()
        Form4.show_main_form_contorls()
    End Sub
  
    Public Function AllTrim(ByVal GeVar As String) As String
        Dim GenVariable As String
        Dim Counter As Integer
        Dim VarLenght As Integer
        GenVariable = ""
        VarLenght = Len(GeVar)
        ' Drops every space anywhere in the string, not only at the ends, so "a b " returns "ab",
        ' and empty input returns "".
        For Counter = 1 To VarLenght
            If Not Mid(GeVar, Counter, 1) = " " Then GenVariable = GenVariable + Mid(GeVar, Counter, 1)
        Next
        Return GenVariable
    End Function

End Class
