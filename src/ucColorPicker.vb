Public Class ucColorPicker

    ''' <summary>
    ''' The colour shown, which is the control's own back colour.
    ''' </summary>
    Public Function GetColor() As Color
        Return Me.BackColor
    End Function

    Public Sub SetColor(ByVal NewColor As Color)
        Me.BackColor = NewColor
    End Sub

    ''' <summary>
    ''' Opens the colour dialog at the colour shown and keeps what the user picks.
    ''' </summary>
    Private Sub ucColorPicker_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ColorDialog1.Color = Me.BackColor
        If ColorDialog1.ShowDialog = DialogResult.OK Then
            Me.BackColor = ColorDialog1.Color
        End If
    End Sub
End Class
