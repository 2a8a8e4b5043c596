''' <summary>
''' Main window of a photo-captioning tool. It loads a photograph, keeps the full-resolution bitmap
''' in HiResImage and gives a screen-sized copy to the crop control UcImgCropBorder1. It lays that
''' control and a caption strip out inside the bordered PictureBoxBorder, and writes the cropped,
''' bordered, captioned result to JPEG or GIF at source resolution. Layout flows from SetSizes to
''' the control's Resize event, then to Resized and PoorQualityCaptions, whose timer later calls
''' GoodQualityCaptions to swap in a smoothly scaled caption. CaptionHeightPerc on the crop control
''' is the shared value that splits the height between photo and caption, while ShouldBeSaved,
''' IsBeingSaved, OpenFilename and SaveFilename track document state across open, save and close.
''' </summary>
Public Class Form1
    Public HiResImage As Bitmap
    ''' <summary>
    ''' Full-resolution width divided by the width of the screen copy built in OpenPhoto; SaveImage
    ''' multiplies on-screen measurements by it to reach source pixels.
    ''' </summary>
    Private HiResImg2ScreenImgRatio As Double

    ''' <summary>
    ''' Fits PictureBoxBorder into the client area below the menu and tool strips at the WidthRatio
    ''' aspect, centring it along whichever axis has room, then sizes the crop control inside it so
    ''' the caption share stays free.
    ''' </summary>
    Private Sub SetSizes()

        Dim h, w As Integer

        ' Example: a client height of 600 with strips totalling 80 gives h = 510, and a WidthRatio
        ' of 1.5 gives w = 765. With a client width of 700, 765 exceeds 690, so w becomes 690 and
        ' h becomes 460.
        h = Me.ClientRectangle.Height - ToolStrip1.Height - MenuStrip1.Height - StatusStrip1.Height - 10
        w = Convert.ToInt32(h * WidthRatio)


        ' Width-limited case: pin to the left margin and centre vertically in the space between
        ' the strips.
        If w > Me.ClientRectangle.Width - 10 Then
            w = Me.ClientRectangle.Width - 10
            h = Convert.ToInt32(w / WidthRatio)
            PictureBoxBorder.Left = 5
            PictureBoxBorder.Top = (Me.ClientRectangle.Height - ToolStrip1.Height - MenuStrip1.Height - StatusStrip1.Height - h) / 2 + ToolStrip1.Height + MenuStrip1.Height + 5
        Else
            ' Height-limited case: centre horizontally and sit just under the tool and menu
            ' strips.
            PictureBoxBorder.Left = (Me.ClientRectangle.Width - w) / 2
            PictureBoxBorder.Top = ToolStrip1.Height + MenuStrip1.Height + 5
        End If
        PictureBoxBorder.BackColor = OutsideBorderColor


        PictureBoxBorder.Width = w
        PictureBoxBorder.Height = h

        ' These coordinates are relative to PictureBoxBorder, because Form1_Load makes it the
        ' parent of the crop control.
        UcImgCropBorder1.Left = OutsideBorderWidth
        UcImgCropBorder1.Top = OutsideBorderWidth
        UcImgCropBorder1.Width = PictureBoxBorder.Width - (OutsideBorderWidth * 2)
        ' Only the (1 - CaptionHeightPerc) share of the inner height goes to the photo; Resized
        ' places the caption in the remainder.
        UcImgCropBorder1.Height = (PictureBoxBorder.Height - (OutsideBorderWidth * 2)) * (1 - UcImgCropBorder1.CaptionHeightPerc)
        UcImgCropBorder1.SetSizes()
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' SaveImage pumps messages with Application.DoEvents, so without this check the window
        ' could be closed part-way through writing the file.
        If IsBeingSaved Then
            e.Cancel = True
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Photo Captions"
        frmAbout.Text = "About " & Me.GetType.Assembly.FullName
        frmAbout.Label1.Text = "Photo Captions V1.2.3"

        Dim s As String
        ' Reads the stored value with an empty string as the default; any mismatch with RegCode
        ' shows the About dialog here and makes OpenPhoto watermark each photo it loads.
        s = GetSetting("Photo Captions", "rg", "cd", "")
        If s.ToLower <> RegCode.ToString.ToLower Then
            frmAbout.UpdateForm()
            frmAbout.ShowDialog()
        End If


        SetDefaults()
        ShouldBeSaved = False
        OpenFilename = ""
        SaveFilename = ""
        IsBeingSaved = False
        UcImgCropBorder1.SetBorder()

        ' Reparenting makes the crop control and both caption boxes draw inside PictureBoxBorder
        ' and take their Left and Top from it, which SetSizes and Resized depend on.
        UcImgCropBorder1.Parent = PictureBoxBorder
        PictureBoxCaption.Parent = PictureBoxBorder
        PictureBoxCaptionGood.Parent = PictureBoxBorder
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' When this changes the crop control's size, its Resize event fires and leads on to
        ' Resized.
        SetSizes()
    End Sub

    Private Sub UcImageCrop1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TSSaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSaveImage.Click
        Me.Save()
    End Sub

    ''' <summary>
    ''' Releasing the mouse in the crop control redraws the caption at full quality straight away
    ''' instead of waiting for Timer2.
    ''' </summary>
    Private Sub UcImgCropBorder1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UcImgCropBorder1.MouseUp
        Me.GoodQualityCaptions()
    End Sub

    Private Sub UcImgCropBorder1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles UcImgCropBorder1.Resize
        Me.Resized()
    End Sub

    ''' <summary>
    ''' Positions PictureBoxCaption in the strip under the crop control and shows the quick preview;
    ''' nothing happens until a caption image exists.
    ''' </summary>
    Private Sub Resized()

        If frmGetCaptions.CaptionImage Is Nothing Then
            Exit Sub
        End If

        Dim CaptionHeight As Integer
        Dim NewCapHeight As Integer

        If UcImgCropBorder1.CaptionHeightPerc > 0 Then
            ' The control's height is (1 - p) of the available height, so the strip is p / (1 - p)
            ' times that height. Example: p = 0.05 and a height of 475 give (1/0.95 - 1) * 475 =
            ' 25 after rounding to an integer.
            CaptionHeight = (1 / (1 - UcImgCropBorder1.CaptionHeightPerc) - 1) * UcImgCropBorder1.Height
            NewCapHeight = CaptionHeight

            Dim CapWidth As Integer
            ' Width follows the caption's own aspect ratio. If that is wider than the crop
            ' control, the width is clamped and the height recomputed, so the caption still fits
            ' without distortion.
            CapWidth = frmGetCaptions.WidthRatio * CaptionHeight
            If CapWidth > UcImgCropBorder1.Width Then
                CapWidth = UcImgCropBorder1.Width
                CaptionHeight = CapWidth / frmGetCaptions.WidthRatio
            End If

            PictureBoxCaption.Width = CapWidth
            PictureBoxCaption.Height = CaptionHeight
            PictureBoxCaption.Left = UcImgCropBorder1.Left + (UcImgCropBorder1.Width - CapWidth) / 2
            ' NewCapHeight keeps the full strip height, so a clamped, shorter caption is centred
            ' vertically in the strip, just as it is centred horizontally above.
            PictureBoxCaption.Top = UcImgCropBorder1.Top + UcImgCropBorder1.Height + (NewCapHeight - CaptionHeight) / 2
            PictureBoxCaption.Visible = True

        Else
            PictureBoxCaption.Visible = False
        End If


        ' Always shows the fast preview and arms Timer2, which later swaps in the smooth
        ' rendering.
        PoorQualityCaptions()
    End Sub

    ''' <summary>
    ''' Chooses the caption share from the caption's aspect ratio: the height the caption would need
    ''' at the crop control's full width, as a fraction of its MaxHeight, capped at 5%.
    ''' </summary>
    Private Sub SetOptimalHeight()
        If Not frmGetCaptions.CaptionImage Is Nothing Then


            Dim w As Integer
            w = UcImgCropBorder1.Width
            Dim CapHeight As Integer
            CapHeight = w / frmGetCaptions.WidthRatio
            Dim CapDropPerc As Double
            ' Example: a width of 600 with WidthRatio 10 needs 60. Against a MaxHeight of 480 that
            ' is 0.125, which the cap lowers to 0.05, so the control becomes 456 high and the
            ' caption gets 24.
            CapDropPerc = CapHeight / UcImgCropBorder1.MaxHeight

            If CapDropPerc > 0.05 Then
                CapDropPerc = 0.05
            End If
            UcImgCropBorder1.Height = (1 - CapDropPerc) * UcImgCropBorder1.MaxHeight
            UcImgCropBorder1.CaptionHeightPerc = CapDropPerc

            ' SetSizes must run before Resized, because Resized reads the control's new height to
            ' size the caption.
            Me.SetSizes()

            Me.Resized()

        Else
            ' Without a caption, the whole height goes to the photo.
            UcImgCropBorder1.CaptionHeightPerc = 0
            Me.SetSizes()

            Me.Resized()
        End If

    End Sub

    ''' <summary>
    ''' Runs the caption dialog, and a cancel leaves everything as it was. On OK, the small caption
    ''' image becomes the preview, the layout is redone and the document is marked as needing a
    ''' save.
    ''' </summary>
    Private Sub SetCaptions()
        frmGetCaptions.ResetValues()
        frmGetCaptions.ShowDialog()
        If frmGetCaptions.Cancelled = False Then
            Me.PictureBoxCaption.Image = frmGetCaptions.CaptionImageSml
            Me.UcImgCropBorder1.SetSizes()

            Me.SetOptimalHeight()
            Me.GoodQualityCaptions()
            ShouldBeSaved = True
        End If

    End Sub

    Private Sub TSsetCaptions2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSsetCaptions2.Click
        Me.SetCaptions()
    End Sub

    Private Sub PictureBoxBorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxBorder.Click

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Hides both caption boxes whenever the caption share is zero, for example after a new
        ' photo is opened.
        If UcImgCropBorder1.CaptionHeightPerc = 0 Then
            PictureBoxCaption.Visible = False
            PictureBoxCaptionGood.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Builds the output at source resolution by scaling every on-screen length by HiResPhotoRatio.
    ''' It paints the outside border, caption, photograph border and cropped photo, in that order,
    ''' into one bitmap, which is then written according to the file extension. Any runtime error
    ''' jumps to ErrorHandler, which reports it and resets state.
    ''' </summary>
    Private Sub SaveImage(ByVal FileName As String)
        On Error GoTo ErrorHandler
        ' Blocks closing the form (see Form1_FormClosing) while DoEvents lets the UI repaint the
        ' progress bar.
        IsBeingSaved = True
        Me.Cursor = Cursors.WaitCursor
        UcImgCropBorder1.Cursor = Cursors.WaitCursor

        ToolStripStatusLabel1.Text = "Saving image"
        Me.ToolStripProgressBar1.Value = 10
        Me.ToolStripProgressBar1.Visible = True
        Application.DoEvents()

        Dim CaptionHeight As Integer
        Dim CapWidth As Integer
        Dim NewCapHeight As Integer


        Dim srcRect, destRect As Rectangle


        Dim xGraphic As Graphics
        Dim xBrush As Brush

        Dim buffer As Bitmap

        Dim HiResPhotoRatio As Double
        ' Example: a 4000-pixel source shown as a 2000-pixel copy gives HiResImg2ScreenImgRatio 2.
        ' With the crop control's Ratio at 1.5 the factor is 3, so a 400 by 300 crop view becomes
        ' a 1200 by 900 photo.
        HiResPhotoRatio = UcImgCropBorder1.Ratio * HiResImg2ScreenImgRatio


        Dim photoWidth As Integer
        Dim photoheight As Integer

        photoWidth = Me.UcImgCropBorder1.UcImageCrop1.ClientRectangle.Width * HiResPhotoRatio
        photoheight = Me.UcImgCropBorder1.UcImageCrop1.ClientRectangle.Height * HiResPhotoRatio


        Dim ImageWidth, ImageHeight As Integer
        ' Total width is the photo plus the photograph border and outside border on both sides.
        ' Height is based on the crop control's MaxHeight, so it also covers the caption strip
        ' below the photo.
        ImageWidth = photoWidth + (PhotographBorderWidth * 2 * HiResPhotoRatio) + (OutsideBorderWidth * 2 * HiResPhotoRatio)
        ImageHeight = (UcImgCropBorder1.MaxHeight * HiResPhotoRatio) + (OutsideBorderWidth * 2 * HiResPhotoRatio)

        'buffer wants to be in UcImgCropBorder1.maxheightworth units...

        buffer = New Bitmap(ImageWidth, ImageHeight, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

        xGraphic = Graphics.FromImage(buffer)
        xGraphic.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        ' Fills everything with the outside colour; the later fills and images paint over it.
        xGraphic.Clear(OutsideBorderColor)


        ToolStripProgressBar1.Value = 25
        Application.DoEvents()


        Dim x, y As Integer


        If Not frmGetCaptions.CaptionImage Is Nothing Then


            ' The caption strip is CaptionHeightPerc of MaxHeight at output scale, then clamped by
            ' width and centred exactly as Resized does on screen.
            CaptionHeight = (UcImgCropBorder1.CaptionHeightPerc * UcImgCropBorder1.MaxHeight) * HiResPhotoRatio
            NewCapHeight = CaptionHeight


            CapWidth = frmGetCaptions.WidthRatio * CaptionHeight

            If CapWidth > ImageWidth - (OutsideBorderWidth * HiResPhotoRatio * 2) Then
                CapWidth = ImageWidth - (OutsideBorderWidth * HiResPhotoRatio * 2)
                CaptionHeight = CapWidth / frmGetCaptions.WidthRatio
            End If


            x = (ImageWidth - CapWidth) / 2
            ' Starts just below the photograph-border rectangle filled next, so caption and border
            ' do not overlap; that rectangle ends at (OutsideBorderWidth + 2 *
            ' PhotographBorderWidth) * ratio + photoheight.
            y = (OutsideBorderWidth + (PhotographBorderWidth * 2)) * HiResPhotoRatio + photoheight + ((NewCapHeight - CaptionHeight) / 2)

            srcRect = New Rectangle(0, 0, frmGetCaptions.CaptionImage.Width, frmGetCaptions.CaptionImage.Height)
            destRect = New Rectangle(x, y, CapWidth, CaptionHeight)


            ' Draws the full-resolution CaptionImage rather than the small preview, scaled into
            ' the destination rectangle.
            xGraphic.DrawImage(frmGetCaptions.CaptionImage, destRect, 0, 0, frmGetCaptions.CaptionImage.Width, frmGetCaptions.CaptionImage.Height, GraphicsUnit.Pixel)
        Else
        End If


        ToolStripProgressBar1.Value = 35
        Application.DoEvents()


        xBrush = New SolidBrush(PhotographBorderColor)


        ' Fills the photograph border: inset by the outside border on every side, and tall enough
        ' for the photo plus the photograph border above and below it.
        xGraphic.FillRectangle(xBrush, CInt(OutsideBorderWidth * HiResPhotoRatio), CInt(OutsideBorderWidth * HiResPhotoRatio), ImageWidth - CInt(2 * OutsideBorderWidth * HiResPhotoRatio), photoheight + CInt(2 * PhotographBorderWidth * HiResPhotoRatio))
        xBrush.Dispose()


        ToolStripProgressBar1.Value = 50
        Application.DoEvents()

        ' Panning offsets the picture inside the crop view. That offset, taken as a positive value
        ' and scaled, is the top-left corner of the crop in source pixels.
        x = Math.Abs(UcImgCropBorder1.UcImageCrop1.PictureBox1.Left) * HiResPhotoRatio
        y = Math.Abs(UcImgCropBorder1.UcImageCrop1.PictureBox1.Top) * HiResPhotoRatio
        srcRect = New Rectangle(x, y, photoWidth, photoheight)


        ' The photo is inset by both borders and copied at the same size as the source rectangle,
        ' so the photo itself is not resampled.
        destRect = New Rectangle(OutsideBorderWidth * HiResPhotoRatio + (PhotographBorderWidth * HiResPhotoRatio), OutsideBorderWidth * HiResPhotoRatio + (PhotographBorderWidth * HiResPhotoRatio), photoWidth, photoheight)

        xGraphic.DrawImage(Me.HiResImage, destRect, srcRect, GraphicsUnit.Pixel)
        ToolStripProgressBar1.Value = 75
        Application.DoEvents()


        ' The extension decides the format. JPEG gets an explicit quality parameter from
        ' JPEGquality, GIF uses the default encoder, and any other extension takes the error path,
        ' so nothing is written.
        If strRight(FileName.ToLower, 4) = ".jpg" Or strRight(FileName.ToLower, 5) = ".jpeg" Then


            Dim myImageCodecInfo As System.Drawing.Imaging.ImageCodecInfo
            Dim myEncoder As System.Drawing.Imaging.Encoder
            Dim myEncoderParameter As System.Drawing.Imaging.EncoderParameter
            Dim myEncoderParameters As System.Drawing.Imaging.EncoderParameters

            myImageCodecInfo = GetEncoder(System.Drawing.Imaging.ImageFormat.Jpeg)

            ' Create an Encoder object based on the GUID
            ' for the Quality parameter category.
            myEncoder = System.Drawing.Imaging.Encoder.Quality

            ' Create an EncoderParameters object.
            ' An EncoderParameters object has an array of EncoderParameter
            ' objects. In this case, there is only one
            ' EncoderParameter object in the array.
            myEncoderParameters = New System.Drawing.Imaging.EncoderParameters(1)

            ' Save the bitmap as a JPEG file with the configured quality level.
            myEncoderParameter = New System.Drawing.Imaging.EncoderParameter(myEncoder, CLng(JPEGquality))
            myEncoderParameters.Param(0) = myEncoderParameter
            buffer.Save(FileName, myImageCodecInfo, myEncoderParameters)



        ElseIf strRight(FileName.ToLower, 4) = ".gif" Then
            buffer.Save(FileName, System.Drawing.Imaging.ImageFormat.Gif)

        Else
            GoTo ErrorHandler
        End If

        xGraphic.Dispose()
        buffer.Dispose()


        SaveFilename = SaveFileDialog1.FileName

        ' Only a completed save clears the unsaved-changes flag and the saving lock.
        ShouldBeSaved = False
        ToolStripProgressBar1.Visible = False
        Me.ToolStripProgressBar1.Value = 0
        ToolStripStatusLabel1.Text = "Image Saved"
        Application.DoEvents()

        IsBeingSaved = False


        Me.Text = "Photo Captions - " & NameOnlyFromFullPath(FileName)

        Me.Cursor = Cursors.Default
        UcImgCropBorder1.Cursor = Cursors.Default

        Exit Sub
' Reached both on a runtime error and for an unsupported extension. It releases whichever drawing
' objects exist and restores the cursor and status so the form can be used again.
ErrorHandler:
        MsgBox("Unable to save file", MsgBoxStyle.Critical, "Error Saving")

        ToolStripStatusLabel1.Text = ""
        ToolStripProgressBar1.Visible = False
        IsBeingSaved = False
        If Not xBrush Is Nothing Then xBrush.Dispose()
        If Not xGraphic Is Nothing Then xGraphic.Dispose()
        If Not buffer Is Nothing Then buffer.Dispose()
        Me.Cursor = Cursors.Default
        UcImgCropBorder1.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Offers to save pending work, then asks for a photo. It keeps the full-resolution bitmap in
    ''' HiResImage and gives the crop control a copy sized to cover the primary screen. Finally it
    ''' resets the captions and enables the save and caption commands.
    ''' </summary>
    Public Sub OpenPhoto()
        If ShouldBeSaved Then
            Dim rc As MsgBoxResult
            rc = MsgBox("would you like to save the current image first?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Save image first?")
            If rc = MsgBoxResult.Yes Then
                Me.Save()
            End If
        End If

        OpenFileDialog1.CheckFileExists = True

        OpenFileDialog1.Filter = "Common Graphic Files|*.jpg;*.jpeg;*.png;*.gif|JPG/JPEG|*.jpg;*.jpeg|PNG|*.png|GIF|*.gif"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.Title = "Open Photograph"
        OpenFileDialog1.RestoreDirectory = False

        ' The dialog opens in the documents folder the first time and in the last opened photo's
        ' folder after that.
        If OpenFilename = "" Then
            OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Else
            OpenFileDialog1.InitialDirectory = FolderFromFileName(OpenFilename)
        End If


        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If OpenFileDialog1.FileName <> "" Then
                Me.Cursor = Cursors.WaitCursor
                UcImgCropBorder1.Cursor = Cursors.WaitCursor
                Me.ToolStripStatusLabel1.Text = "Opening Image"

                Me.PictureBoxBorder.Visible = True
                Me.UcImgCropBorder1.Visible = False
                Application.DoEvents()


                ' The old bitmap is disposed only after the new one is assigned, so if
                ' ImageFromFile throws, HiResImage still holds the previous photo.
                Dim PreviousImage As Bitmap = HiResImage
                HiResImage = ImageFromFile(Me.OpenFileDialog1.FileName)
                If Not PreviousImage Is Nothing Then PreviousImage.Dispose()

                Dim s As String
                s = GetSetting("Photo Captions", "rg", "cd", "")
                If s.ToLower <> RegCode.ToString.ToLower Then
                    Call AddWatermark(HiResImage)
                End If


                Dim destRect As Rectangle
                Dim ImgGraphics As Graphics
                Dim img As Bitmap
                Dim destHeight, destWidth As Integer

                ' The screen copy keeps the photo's aspect ratio and is at least as large as the
                ' primary screen in both directions. Example: a 4000 by 2000 photo on a 1920 by
                ' 1080 screen first gives 1920 by 960; since 960 is below 1080, it becomes 2160 by
                ' 1080.
                destWidth = Screen.PrimaryScreen.Bounds.Width
                destHeight = destWidth / (HiResImage.Width / HiResImage.Height)
                If destHeight < Screen.PrimaryScreen.Bounds.Height Then
                    destHeight = Screen.PrimaryScreen.Bounds.Height
                    destWidth = destHeight * (HiResImage.Width / HiResImage.Height)
                End If

                img = New Bitmap(destWidth, destHeight, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
                ImgGraphics = Graphics.FromImage(img)
                ImgGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic


                Dim srcRect As Rectangle
                srcRect = New Rectangle(0, 0, HiResImage.Width, HiResImage.Height)
                destRect = New Rectangle(0, 0, destWidth, destHeight)

                ImgGraphics.DrawImage(HiResImage, destRect, srcRect, GraphicsUnit.Pixel)
                ImgGraphics.Dispose()

                ' Continuing the example, 4000 / 2160 is about 1.85; SaveImage uses this to map
                ' back to source pixels.
                Me.HiResImg2ScreenImgRatio = HiResImage.Width / img.Width


                UcImgCropBorder1.SetImage(img)
                ' Disposes the caption dialog's default instance, so the next use of
                ' frmGetCaptions gets a new instance instead of the previous photo's caption
                ' state.
                frmGetCaptions.Dispose()

                ' A new photo starts with no caption strip, and Timer1 then keeps the caption
                ' boxes hidden.
                UcImgCropBorder1.CaptionHeightPerc = 0
                PictureBoxCaption.Visible = False
                Me.SetSizes()

                OpenFilename = OpenFileDialog1.FileName
                Me.Text = "Photo Captions - " & NameOnlyFromFullPath(OpenFilename)

                Application.DoEvents()

                UcImgCropBorder1.Visible = True
                TSsetCaptions2.Enabled = True
                CaptionsToolStripMenuItem.Enabled = True
                TSSaveImage.Enabled = True
                SaveAsToolStripMenuItem.Enabled = True
                SaveToolStripMenuItem.Enabled = True
                ' Clearing SaveFilename makes the next Save ask for a name instead of writing over
                ' the previous output.
                SaveFilename = ""
                Me.Cursor = Cursors.Default
                UcImgCropBorder1.Cursor = Cursors.Default

                ToolStripStatusLabel1.Text = ""


            End If
        End If
        ' Clearing the name stops the last choice from being preselected next time.
        OpenFileDialog1.FileName = ""

    End Sub

    ''' <summary>
    ''' Resets and shows the save dialog. Picking the file that was opened, compared without regard
    ''' to case, asks for confirmation, and answering No jumps back to PickFilename to choose again.
    ''' </summary>
    Private Sub SaveAs()
PickFilename:
        SaveFileDialog1.Reset()
        SaveFileDialog1.CheckFileExists = False

        SaveFileDialog1.Filter = "JPG/JPEG|*.jpg;*.jpeg|GIF|*.gif"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.Title = "Save as. . ."
        SaveFileDialog1.InitialDirectory = FolderFromFileName(OpenFilename)
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If SaveFileDialog1.FileName.ToLower = OpenFilename.ToLower Then
                If MsgBox("Are you sure you want to overwrite the original image? (original photograph will be lost)", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Overwrite original image") = MsgBoxResult.No Then
                    GoTo PickFilename
                End If
            End If

            If SaveFileDialog1.FileName <> "" Then
                SaveImage(SaveFileDialog1.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes to the last saved name without asking, or falls back to SaveAs when there is none.
    ''' </summary>
    Private Sub Save()
        If SaveFilename = "" Then
            Me.SaveAs()
        Else
            SaveImage(SaveFilename)
        End If
    End Sub

    Private Sub OpenImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenImageToolStripMenuItem.Click
        Me.OpenPhoto()
    End Sub

    Private Sub TSopenPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSopenPhoto.Click
        Me.OpenPhoto()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Me.Save()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        Me.SaveAs()
    End Sub

    ''' <summary>
    ''' Renders CaptionImageSml into a new bitmap at PictureBoxCaption's current size with bicubic
    ''' interpolation, and shows it in PictureBoxCaptionGood laid exactly over the preview.
    ''' PictureBoxCaption needs a non-zero width and height, because Bitmap rejects zero dimensions.
    ''' </summary>
    Private Sub GoodQualityCaptions()
        Dim img As Bitmap
        img = New Bitmap(PictureBoxCaption.Width, PictureBoxCaption.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

        Dim ImgGraphics As Graphics
        ImgGraphics = Graphics.FromImage(img)

        If Not frmGetCaptions.CaptionImageSml Is Nothing Then


            ImgGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            ImgGraphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality


            PictureBoxCaptionGood.Width = PictureBoxCaption.Width
            PictureBoxCaptionGood.Height = PictureBoxCaption.Height

            PictureBoxCaptionGood.Left = PictureBoxCaption.Left
            PictureBoxCaptionGood.Top = PictureBoxCaption.Top


            Dim rect As Rectangle
            rect = New Rectangle(0, 0, img.Width, img.Height)

            ImgGraphics.DrawImage(frmGetCaptions.CaptionImageSml, rect, 0, 0, frmGetCaptions.CaptionImageSml.Width, frmGetCaptions.CaptionImageSml.Height, GraphicsUnit.Pixel)

            ImgGraphics.InterpolationMode = Drawing2D.InterpolationMode.Low
            ImgGraphics.SmoothingMode = Drawing2D.SmoothingMode.None
            ImgGraphics.Dispose()


            ' The previous rendering is disposed before being replaced, so repeated redraws do not
            ' hold on to old bitmaps.
            If Not PictureBoxCaptionGood.Image Is Nothing Then PictureBoxCaptionGood.Image.Dispose()
            PictureBoxCaptionGood.Image = img
            PictureBoxCaptionGood.Visible = True
            PictureBoxCaption.Visible = False

            'What is the point of me doing the cropping on the thumbnail,
            'instead of doing it on the full size image and then creating a thumnail of it?


        Else
            ' Without a caption image the new bitmap is never shown, so it is released at once.
            ImgGraphics.Dispose()
            img.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Shows the quick preview and arms Timer2, so the smooth rendering follows when Timer2 ticks.
    ''' </summary>
    Private Sub PoorQualityCaptions()
        PictureBoxCaptionGood.Visible = False
        PictureBoxCaption.Visible = True

        Timer2.Enabled = True
        Timer2.Start()
    End Sub


    ''' <summary>
    ''' Re-renders the caption text with the new settings and redoes the layout and border. It marks
    ''' the document unsaved only when a photo is open.
    ''' </summary>
    Private Sub ChangeSettings()
        frmSettings.ResetValues()
        frmSettings.ShowDialog()

        If Not frmGetCaptions.CaptionImage Is Nothing Then
            frmGetCaptions.TextToImage()
            PictureBoxCaption.Image = frmGetCaptions.CaptionImage
        End If

        Me.SetSizes()
        Me.UcImgCropBorder1.SetBorder()
        Me.GoodQualityCaptions()


        If Not OpenFilename = "" Then
            ShouldBeSaved = True
        End If

    End Sub

    Private Sub ToolStripButtonOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOptions.Click
        Me.ChangeSettings()
    End Sub

    ''' <summary>
    ''' Redraws the smooth caption if one exists, then disables itself, so it runs once each time
    ''' PoorQualityCaptions arms it.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If Not frmGetCaptions.CaptionImage Is Nothing Then
            Me.GoodQualityCaptions()
        End If
        Timer2.Enabled = False
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        Me.ChangeSettings()
    End Sub

    Private Sub CaptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaptionsToolStripMenuItem.Click
        Me.SetCaptions()
    End Sub

    Private Sub AboutPhotoCaptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutPhotoCaptionsToolStripMenuItem.Click
        frmAbout.UpdateForm()
        frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the path to help\help.htm in the application folder, switches it to forward slashes,
    ''' and passes it to Process.Start, which opens it with the default handler.
    ''' </summary>
    Private Sub UsingPhotoCaptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsingPhotoCaptionsToolStripMenuItem.Click
        Dim sFilename As String

        sFilename = System.AppDomain.CurrentDomain.BaseDirectory

        If strRight(sFilename, 1) <> "\" Then sFilename = sFilename & "\"

        sFilename = sFilename & "help\help.htm"

        sFilename = Replace(sFilename, "\", "/")

        System.Diagnostics.Process.Start(sFilename)


    End Sub
End Class
