''' <summary>
''' The modal order dialog. order is "forward", "reverse" or "randomly", as Form1, Form2 and
''' turnInHomework read it; it changes only when OK is pressed.
''' </summary>
Public Class Dialog2
    Public order As String = "forward"

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        If RadioButton1.Checked Then
            order = "forward"
        ElseIf RadioButton2.Checked Then
            order = "reverse"
        Else
            order = "randomly"
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
