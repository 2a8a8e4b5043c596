Public Class ucImgCropBorder

    ''' <summary>
    ''' The share of the full height that the caption under the photo takes; 0 means no caption.
    ''' </summary>
    Public CaptionHeightPerc As Double
    ''' <summary>
    ''' Screen-image pixels per shown pixel of PictureBox1, set by SetSizes.
    ''' </summary>
    Public Ratio As Double

    ''' <summary>
    ''' The height this control would have with no caption.
    ''' </summary>
    Public ReadOnly Property MaxHeight() As Double
        Get
            Return Me.Height / (1 - CaptionHeightPerc)
        End Get
    End Property

    ''' <summary>
    ''' The photo border is this control's own colour, showing round UcImageCrop1.
    ''' </summary>
    Public Sub SetBorder()
        Me.BackColor = PhotographBorderColor
        SetSizes()
    End Sub

    ''' <summary>
    ''' Shows the screen-sized copy of the photo, centred in the crop, releasing the previous one.
    ''' </summary>
    Public Sub SetImage(ByVal img As Bitmap)
        If UcImageCrop1.PictureBox1.Image IsNot Nothing Then UcImageCrop1.PictureBox1.Image.Dispose()
        UcImageCrop1.PictureBox1.Image = img
        SetSizes()
        UcImageCrop1.MovePicture((UcImageCrop1.ClientSize.Width - UcImageCrop1.PictureBox1.Width) \ 2, (UcImageCrop1.ClientSize.Height - UcImageCrop1.PictureBox1.Height) \ 2)
    End Sub

    ''' <summary>
    ''' Lays UcImageCrop1 out PhotographBorderWidth in from every side, then scales PictureBox1
    ''' to the smallest size with the photo's proportions that covers it. The part of the photo
    ''' at the top left of the crop stays there as far as the new bounds allow.
    ''' </summary>
    Public Sub SetSizes()
        UcImageCrop1.SetBounds(PhotographBorderWidth, PhotographBorderWidth, Me.Width - PhotographBorderWidth * 2, Me.Height - PhotographBorderWidth * 2)

        ' With no photo, or a minimized window, there is nothing to scale.
        Dim img As Image = UcImageCrop1.PictureBox1.Image
        If img Is Nothing OrElse UcImageCrop1.ClientSize.Width < 1 OrElse UcImageCrop1.ClientSize.Height < 1 Then
            Exit Sub
        End If

        Dim OldWidth As Integer = UcImageCrop1.PictureBox1.Width
        Ratio = Math.Min(img.Width / UcImageCrop1.ClientSize.Width, img.Height / UcImageCrop1.ClientSize.Height)
        UcImageCrop1.PictureBox1.Size = New Size(CInt(Math.Ceiling(img.Width / Ratio)), CInt(Math.Ceiling(img.Height / Ratio)))

        Dim Growth As Double = UcImageCrop1.PictureBox1.Width / OldWidth
        UcImageCrop1.MovePicture(CInt(UcImageCrop1.PictureBox1.Left * Growth), CInt(UcImageCrop1.PictureBox1.Top * Growth))
    End Sub

    Private Sub UcImageCrop1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UcImageCrop1.MouseUp
        Me.OnMouseUp(e)
    End Sub
End Class
