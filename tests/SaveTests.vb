''' <summary>
''' Saves a captioned 1600 by 1200 photo and checks the file's size, outer border and caption at
''' full resolution. It also checks that a refused PNG save leaves the work unsaved, that a lower
''' JPEG quality shrinks the file, and that Save As to GIF keeps the dimensions. A second test
''' checks that Save As over the opened photo asks before writing and can be sent to another file.
''' </summary>
Public Class SaveTests

    <Fact>
    Public Sub SavingWritesTheFramedCaptionedCropAtFullResolution()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain()
                   Ui.OpenPhoto(main, Ui.MakePhoto("save.jpg", 1600, 1200))
                   Ui.SetCaptions(main, "Saved at full size")
                   Dim png = Ui.PathFor("saved.png")
                   ' The .png path is followed by a message whose OK is pressed. Nothing may be
                   ' written, and the work must still count as unsaved.
                   Ui.Answer(Ui.PickFile(png))
                   Ui.Answer(Ui.Press("OK"))
                   main.TSSaveImage.PerformClick()
                   Assert.False(File.Exists(png))
                   Assert.True(PhotoCaptions.ShouldBeSaved, "a save that wrote nothing counted as saved")
                   Dim jpeg = Ui.PathFor("saved.jpg")
                   Ui.Answer(Ui.PickFile(jpeg))
                   main.TSSaveImage.PerformClick()

                   Dim border = main.UcImgCropBorder1
                   ' Ratio turns shown pixels into screen-image pixels. HiResImage.Width over the
                   ' screen image's width turns those into full-resolution pixels, so scale is
                   ' full-resolution pixels per shown pixel.
                   Dim scale = border.Ratio * main.HiResImage.Width / border.UcImageCrop1.PictureBox1.Image.Width
                   Dim photoHeight = border.UcImageCrop1.ClientSize.Height * scale
                   ' The width is the crop plus two default photo borders of 2 and two default
                   ' outer borders of 10. The height uses MaxHeight, the frame height including
                   ' the caption share. The tolerance of 2 pixels covers rounding.
                   Dim width = (border.UcImageCrop1.ClientSize.Width + 2 * 2 + 2 * 10) * scale
                   Dim height = (border.MaxHeight + 2 * 10) * scale
                   Using saved As New Bitmap(jpeg)
                       Assert.InRange(saved.Width, width - 2, width + 2)
                       Assert.InRange(saved.Height, height - 2, height + 2)
                       ' The default outer border colour is white.
                       Assert.True(saved.GetPixel(2, 2).GetBrightness() > 0.95, "the corner is not the white outer border")
                       ' These are the rows of the caption band: past the top outer border, both
                       ' photo borders and the photo, trimmed by 2 rows at each end. The default
                       ' black text shows there as brightness under 0.3.
                       Dim band = Enumerable.Range(CInt((10 + 2 * 2) * scale + photoHeight) + 2, CInt((border.MaxHeight - border.Height) * scale) - 4)
                       Assert.True(band.Any(Function(y) Enumerable.Range(0, saved.Width).Any(Function(x) saved.GetPixel(x, y).GetBrightness() < 0.3)), "no caption under the photo")
                   End Using
                   Assert.Equal("Photo Captions - saved.jpg", main.Text)
                   Assert.Equal("Image Saved", main.ToolStripStatusLabel1.Text)
                   Assert.False(PhotoCaptions.ShouldBeSaved)

                   Dim highQuality = New FileInfo(jpeg).Length
                   Ui.Answer(Sub(dialog)
                                 Dim settings = CType(dialog, PhotoCaptions.frmSettings)
                                 settings.NumericUpDownJPEG.Value = 10
                                 Ui.Click(settings.cmdOK)
                             End Sub)
                   main.ToolStripButtonOptions.PerformClick()
                   ' No answer is queued here, so Save must overwrite the last saved file without
                   ' a dialog, now at quality 10.
                   main.SaveToolStripMenuItem.PerformClick()
                   Assert.True(New FileInfo(jpeg).Length < highQuality * 0.75, "a quality of 10 did not give a clearly smaller file")

                   Dim gif = Path.ChangeExtension(jpeg, ".gif")
                   Ui.Answer(Ui.PickFile(gif))
                   main.SaveAsToolStripMenuItem.PerformClick()
                   ' The GIF is checked by its decoded format rather than its extension, and it
                   ' must match the JPEG's dimensions.
                   Using saved As Image = Image.FromFile(gif), first As Image = Image.FromFile(jpeg)
                       Assert.Equal(Imaging.ImageFormat.Gif, saved.RawFormat)
                       Assert.Equal(first.Size, saved.Size)
                   End Using
                   Assert.Equal("Photo Captions - saved.gif", main.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsOverTheOriginalAsksFirst()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain()
                   Dim original = Ui.MakePhoto("original.jpg", 600, 400)
                   Dim before = File.ReadAllBytes(original)
                   Ui.OpenPhoto(main, original)
                   Dim copy = Ui.PathFor("copy.jpg")
                   Dim startFolder As String = Nothing
                   Ui.Answer(Sub(dialog)
                                 ' The start folder is captured before picking the original, to
                                 ' check that the dialog opens in the opened photo's folder.
                                 startFolder = main.SaveFileDialog1.InitialDirectory
                                 Ui.PickFile(original)(dialog)
                             End Sub)
                   ' After the original is chosen, one message is answered OK and the next No, and
                   ' a second file dialog then picks copy.jpg. The original's bytes must stay
                   ' unchanged.
                   Ui.Answer(Ui.Press("OK"))
                   Ui.Answer(Ui.Press("No"))
                   Ui.Answer(Ui.PickFile(copy))
                   main.SaveAsToolStripMenuItem.PerformClick()

                   Assert.Equal(Path.GetDirectoryName(original), startFolder)
                   Assert.Equal(before, File.ReadAllBytes(original))
                   Assert.True(File.Exists(copy))
               End Sub)
    End Sub
End Class
