Public Class ucImageCrop

    ''' <summary>
    ''' Where the left button went down, relative to PictureBox1.
    ''' </summary>
    Private DragStart As Point

    ''' <summary>
    ''' Moves the picture so that it still covers the whole control: Left and Top stay between
    ''' (client size - picture size) and 0.
    ''' </summary>
    Friend Sub MovePicture(ByVal x As Integer, ByVal y As Integer)
        PictureBox1.Left = Math.Max(Me.ClientSize.Width - PictureBox1.Width, Math.Min(0, x))
        PictureBox1.Top = Math.Max(Me.ClientSize.Height - PictureBox1.Height, Math.Min(0, y))
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        DragStart = e.Location
    End Sub

    ''' <summary>
    ''' Dragging with the left button keeps the point under the mouse where it was picked up.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = MouseButtons.Left Then
            MovePicture(PictureBox1.Left + e.X - DragStart.X, PictureBox1.Top + e.Y - DragStart.Y)
        End If
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Me.OnMouseUp(e)
    End Sub
End Class
