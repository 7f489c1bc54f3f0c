''' <summary>
''' Chooses the spelling degree once Form1 has read the words, then opens Form2 on them.
''' </summary>
Public Class Dialog1
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        Form2.degree = NumericUpDown1.Value
        Form2.Show()
        Me.Close()
    End Sub
End Class
