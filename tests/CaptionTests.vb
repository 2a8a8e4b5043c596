''' <summary>
''' Drives the Set Captions dialog on an opened 1200 by 800 photo. It checks the caption image, its
''' colour, its share of the frame height and its place under the photo. It then reopens the dialog
''' to check that it shows the last accepted values and that Cancel leaves the caption image as it
''' was. Finally, blank lines must remove the caption. Each dialog answer is queued with Ui.Answer
''' before the click that opens the dialog, because PerformClick blocks until that modal dialog
''' closes.
''' </summary>
Public Class CaptionTests

    <Fact>
    Public Sub SetCaptionsDrawsTheLinesUnderThePhotoAndCancelOrBlankLinesBehave()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain()
                   Ui.OpenPhoto(main, Ui.MakePhoto("caption.jpg", 1200, 800))
                   ' Clicking the font colour picker opens a colour dialog inside this one. The
                   ' answer queued next handles it, since answers are taken in order and may act
                   ' in a dialog that an earlier answer opened.
                   Ui.Answer(Sub(dialog)
                                 Dim captions = CType(dialog, PhotoCaptions.frmGetCaptions)
                                 captions.ComboBoxFont.Text = "DejaVu Serif"
                                 captions.TextBoxCap1.Text = "Summer at the lake"
                                 captions.TextBoxCap3.Text = "August"
                                 captions.CheckBoxBold3.Checked = True
                                 Ui.Click(captions.UcColorPickerFont)
                                 Ui.Click(captions.cmdOK)
                             End Sub)
                   Ui.Answer(Ui.PickColor(Color.Blue))
                   main.CaptionsToolStripMenuItem.PerformClick()

                   Dim image = MyProject.Forms.frmGetCaptions.CaptionImage
                   Assert.True(image.Width > image.Height)
                   ' The match is on exact ARGB, so at least one pixel of the caption image must
                   ' be pure blue, not merely bluish.
                   Dim blue = Enumerable.Range(0, image.Width).Any(Function(x) Enumerable.Range(0, image.Height).Any(Function(y) image.GetPixel(x, y).ToArgb() = Color.Blue.ToArgb()))
                   Assert.True(blue, "the caption is not in the chosen colour")
                   Assert.InRange(main.UcImgCropBorder1.CaptionHeightPerc, 0.0001, 0.05)
                   Assert.True(main.PictureBoxCaptionGood.Visible AndAlso main.PictureBoxCaptionGood.Top >= main.UcImgCropBorder1.Bottom, "the caption is not under the photo")

                   Dim shown As String() = Nothing
                   Ui.Answer(Sub(dialog)
                                 Dim captions = CType(dialog, PhotoCaptions.frmGetCaptions)
                                 ' The Booleans become "True" and "False" strings in this String
                                 ' array. Bold1 was never checked in the first answer, so False is
                                 ' expected for it.
                                 shown = {captions.ComboBoxFont.Text, captions.TextBoxCap1.Text, captions.TextBoxCap3.Text, captions.CheckBoxBold1.Checked, captions.CheckBoxBold3.Checked}
                                 captions.TextBoxCap1.Text = "Changed"
                                 Ui.Click(captions.cmdCancel)
                             End Sub)
                   main.TSsetCaptions2.PerformClick()
                   Assert.Equal({"DejaVu Serif", "Summer at the lake", "August", "False", "True"}, shown)
                   ' Cancel must keep the very same caption image object, so the captions are not
                   ' redrawn.
                   Assert.Same(image, MyProject.Forms.frmGetCaptions.CaptionImage)

                   ' An empty line and a line of spaces count as no caption: the result is no
                   ' image and a zero height share.
                   Ui.SetCaptions(main, "", "   ")
                   Assert.Null(MyProject.Forms.frmGetCaptions.CaptionImage)
                   Assert.Equal(0, main.UcImgCropBorder1.CaptionHeightPerc)
               End Sub)
    End Sub
End Class
