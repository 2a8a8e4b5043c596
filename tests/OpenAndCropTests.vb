''' <summary>
''' Opens photos through the file dialog and checks what Form1 shows. It drags the picture inside
''' the crop to check MovePicture's limits and the caption redraw, and checks that opening over
''' unsaved work offers to save first. Each test starts its own main window at a client size of 800
''' by 600 through Ui.StartMain. Every modal dialog is answered from Ui's queue in the order it
''' appears.
''' </summary>
Public Class OpenAndCropTests

    ''' <summary>
    ''' Samples every fourth pixel in each direction and counts the ones heavy in red. The test
    ''' photo's red is 40. The watermark's red at alpha 160 blends to about 160/255*255 + 95/255*40,
    ''' which is about 175, so only watermark pixels pass 120.
    ''' </summary>
    Private Shared Function RedPixels(ByVal image As Bitmap) As Integer
        Dim count = 0
        For x = 0 To image.Width - 1 Step 4
            For y = 0 To image.Height - 1 Step 4
                If image.GetPixel(x, y).R > 120 Then count += 1
            Next
        Next
        Return count
    End Function

    <Fact>
    Public Sub OpeningAJpegAndAGifShowsTheWatermarkedPhotoInTheFrame()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain()
                   Dim crop = main.UcImgCropBorder1.UcImageCrop1
                   For Each photo In {Ui.MakePhoto("open.jpg", 1200, 900), Ui.MakePhoto("open.gif", 400, 300)}
                       ' The JPEG goes through the toolbar button and the GIF through the menu
                       ' item, so both ways of opening are covered.
                       Dim opener As ToolStripItem = If(photo.EndsWith(".jpg"), CType(main.TSopenPhoto, ToolStripItem), main.OpenImageToolStripMenuItem)
                       Ui.Answer(Ui.PickFile(photo))
                       opener.PerformClick()

                       Using original = Image.FromFile(photo)
                           Assert.Equal(original.Size, main.HiResImage.Size)
                       End Using
                       Assert.True(RedPixels(main.HiResImage) > 0, "no watermark")
                       ' The frame keeps the default 3:2 ratio whatever the photo. The picture
                       ' keeps the photo's 4:3, about 1.333, with slack for the rounding up in
                       ' SetSizes.
                       Assert.InRange(main.PictureBoxBorder.Width / main.PictureBoxBorder.Height, 1.49, 1.51)
                       Assert.InRange(crop.PictureBox1.Width / crop.PictureBox1.Height, 1.32, 1.35)
                       Assert.True(crop.PictureBox1.Left <= 0 AndAlso crop.PictureBox1.Top <= 0 AndAlso crop.PictureBox1.Right >= crop.ClientSize.Width AndAlso crop.PictureBox1.Bottom >= crop.ClientSize.Height, "the photo does not cover the frame")
                       Assert.True(main.TSsetCaptions2.Enabled AndAlso main.TSSaveImage.Enabled)
                       Assert.Equal("Photo Captions - " & Path.GetFileName(photo), main.Text)
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' MouseMove shifts the picture by e.X - DragStart.X. Pressing at (10, 10) and moving to (10 +
    ''' dx, 10 + dy) therefore asks for a shift of exactly (dx, dy), and MouseUp is passed up to the
    ''' frame.
    ''' </summary>
    Private Shared Sub Drag(ByVal picture As Control, ByVal dx As Integer, ByVal dy As Integer)
        Ui.Raise(picture, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Ui.Raise(picture, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 10 + dx, 10 + dy, 0))
        Ui.Raise(picture, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 10 + dx, 10 + dy, 0))
    End Sub

    <Fact>
    Public Sub DraggingThePhotoMovesTheCropWithinTheFrameAndRedrawsTheCaption()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain()
                   Ui.OpenPhoto(main, Ui.MakePhoto("drag.jpg", 1200, 900))
                   Ui.SetCaptions(main, "Dragged")
                   Dim crop = main.UcImgCropBorder1.UcImageCrop1
                   Dim picture = crop.PictureBox1

                   Dim top = picture.Top
                   ' A 4:3 photo covering a wider crop overflows only vertically, and it starts
                   ' centred, so there is room to move it 8 up.
                   Drag(picture, 0, -8)
                   Assert.Equal(top - 8, picture.Top)
                   ' A shift of 5000 is limited by Math.Min(0, x) to the top left corner. The
                   ' shift of -5000 below is limited to client size minus picture size.
                   Drag(picture, 5000, 5000)
                   Assert.Equal(Point.Empty, picture.Location)
                   Dim caption = main.PictureBoxCaptionGood.Image
                   Drag(picture, -5000, -5000)
                   Assert.Equal(New Point(crop.ClientSize.Width - picture.Width, crop.ClientSize.Height - picture.Height), picture.Location)
                   ' Releasing the mouse after a drag must produce a new caption image.
                   Assert.NotSame(caption, main.PictureBoxCaptionGood.Image)
               End Sub)
    End Sub

    <Fact>
    Public Sub OpeningWithUnsavedWorkOffersToSaveItFirst()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain()
                   Ui.OpenPhoto(main, Ui.MakePhoto("first.jpg", 600, 400))
                   Ui.SetCaptions(main, "Unsaved")
                   Dim saved = Ui.PathFor("first-saved.jpg")
                   ' The queue follows the order of the prompts: the save question, then the save
                   ' file dialog, then the open dialog queued by OpenPhoto.
                   Ui.Answer(Ui.Press("Yes"))
                   Ui.Answer(Ui.PickFile(saved))
                   Ui.OpenPhoto(main, Ui.MakePhoto("second.gif", 300, 200))

                   Assert.True(File.Exists(saved))
                   Assert.Equal("Photo Captions - second.gif", main.Text)
               End Sub)
    End Sub
End Class
