' Renders up to five caption lines, each with its own bold, italic and underline settings in one
' shared font and colour, into a transparent bitmap sized for Form1.HiResImage, plus a
' screen-sized copy. The font steps up a fixed size ladder while the measured block stays narrower
' than the image and shorter than half its height. cmdOK_Click saves the dialog's values into
' private arrays before calling TextToImage, and ResetValues writes them back, so a cancelled edit
' is dropped the next time the dialog opens. The style check boxes and the font list also restyle
' the caption text boxes as a 10-point preview.
Option Strict On
Option Explicit On
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text

Public Class frmGetCaptions

#Region "Variables"

    ''' <summary>
    ''' CaptionImage is the full-size rendering; CaptionImageSml is either a scaled-down copy or the
    ''' same object as CaptionImage. Both are Nothing when every caption is blank.
    ''' </summary>
    Public CaptionImage, CaptionImageSml As Bitmap
    ''' <summary>
    ''' Divisor used to shrink CaptionImage to screen scale; it is only applied when it is above 1.
    ''' </summary>
    Private SmlImgRatio As Double
    ''' <summary>
    ''' Width divided by height of CaptionImage, set after OK only when an image was produced.
    ''' </summary>
    Public WidthRatio As Double
    ''' <summary>
    ''' Point sizes tried in ascending order by TextToImage; the index range 0 to 15 matches that
    ''' loop's upper bound.
    ''' </summary>
    Private FontSize(0 To 15) As Integer
    Private FontName As String
    ''' <summary>
    ''' The saved caption arrays use index 0 to 4, which maps to text boxes and check boxes 1 to 5.
    ''' </summary>
    Private Caption(0 To 4) As String
    Private IsBold(0 To 4) As Boolean, IsItalic(0 To 4) As Boolean, IsUnderline(0 To 4) As Boolean
    ''' <summary>
    ''' Set True by Cancel and False by ResetValues, so the caller can tell how the dialog was
    ''' closed.
    ''' </summary>
    Public Cancelled As Boolean
#End Region

    ''' <summary>
    ''' Builds the caption bitmaps from the controls' current state, not from the saved arrays. It
    ''' works in two passes over the same five captions: one finds the font size and block size, and
    ''' one draws each line centred and stacked.
    ''' </summary>
    Public Sub TextToImage()
        Dim TempGraphics As Graphics, TempBrush As Brush, TempFont As Font, TempSize As SizeF
        Dim FontSizeIndex As Integer
        Dim ImgHeight As Integer
        Dim ImgWidth As Integer

        ' A 1x1 bitmap supplies a Graphics for measuring text before the final bitmap size is
        ' known.
        Dim TempBmp As New Bitmap(1, 1, PixelFormat.Format32bppArgb)
        Dim MeasureGraphics As Graphics = Graphics.FromImage(TempBmp)

        ' With every caption blank, any earlier images are disposed and cleared, so callers see
        ' Nothing instead of stale captions.
        If TextBoxCap1.Text.Trim() = "" And TextBoxCap2.Text.Trim() = "" And TextBoxCap3.Text.Trim() = "" And TextBoxCap4.Text.Trim() = "" And TextBoxCap5.Text.Trim() = "" Then
            If CaptionImage IsNot Nothing Then
                CaptionImage.Dispose()
                CaptionImage = Nothing
            End If

            If CaptionImageSml IsNot Nothing Then
                CaptionImageSml.Dispose()
                CaptionImageSml = Nothing
            End If

            ' The early exit must release the measuring objects itself, because the cleanup
            ' further down is never reached.
            MeasureGraphics.Dispose()
            TempBmp.Dispose()
            Exit Sub
        End If

        ' The measuring Graphics uses the same anti-alias settings as the drawing Graphics, so
        ' measured sizes match the drawn text.
        MeasureGraphics.TextRenderingHint = TextRenderingHint.AntiAlias
        MeasureGraphics.SmoothingMode = SmoothingMode.AntiAlias

        'setup font sizes
        SetupFontSizes()

        'Loop through and find max font size that will fit in the picture
        ImgWidth = 0
        ImgHeight = 0
        FontSizeIndex = 0

        ' The loop stops at the first size whose block reaches the image width, reaches half the
        ' image height, or runs past the ladder. For example, if the 20-point block is the first
        ' too wide, the index is 9 when the loop ends.
        Do While ImgWidth < Form1.HiResImage.Width And ImgHeight < (Form1.HiResImage.Height / 2) And FontSizeIndex <= 15
            ' Both totals are reset for each size, because each pass measures every line again.
            ImgWidth = 0
            ImgHeight = 0
            For X As Integer = 1 To 5
                If CaptionTextBox(X).Text.Trim <> "" Then
                    TempFont = New Font(ComboBoxFont.Text, FontSize(FontSizeIndex), GetFontStyle(BoldCheckBox(X).Checked, ItalicCheckBox(X).Checked, UnderlineCheckBox(X).Checked))
                    TempSize = MeasureGraphics.MeasureString(CaptionTextBox(X).Text.Trim, TempFont)
                    ' The block is as wide as its widest line and as tall as all its lines
                    ' together.
                    If TempSize.Width > ImgWidth Then
                        ImgWidth = CInt(TempSize.Width)
                    End If

                    ' Each line's height is rounded as it is added, so later lines start at
                    ' whole-pixel offsets.
                    ImgHeight = CInt(ImgHeight + TempSize.Height)
                    TempFont.Dispose()
                End If
            Next X

            ' The index ends one past the size that was last measured.
            FontSizeIndex += 1
        Loop

        ' Stepping back one selects the size before the one that ended the loop, such as index 8
        ' (18 points) in the example above; the guard keeps it at 0 if the loop body never ran.
        ' ImgWidth and ImgHeight still hold the totals from the final measuring pass.
        If FontSizeIndex <> 0 Then
            FontSizeIndex -= 1
        End If

        'Create a variable-sized bitmap
        If CaptionImageSml IsNot Nothing AndAlso CaptionImageSml IsNot CaptionImage Then CaptionImageSml.Dispose()
        ' The small image was disposed just above only when it was a separate bitmap, because
        ' after a render that needed no scaling both fields point to one object, and disposing it
        ' twice must be avoided.
        If CaptionImage IsNot Nothing Then CaptionImage.Dispose()
        ' A new 32-bit ARGB bitmap starts fully transparent, so only the glyphs are opaque.
        CaptionImage = New Bitmap(ImgWidth, ImgHeight, PixelFormat.Format32bppArgb)

        'Write the text to the bitmap
        TempGraphics = Graphics.FromImage(CaptionImage)
        TempGraphics.InterpolationMode = InterpolationMode.HighQualityBicubic
        TempGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        TempGraphics.SmoothingMode = SmoothingMode.AntiAlias

        ' FontColor is the colour saved by cmdOK_Click and shown again by ResetValues.
        TempBrush = New SolidBrush(FontColor)
        Dim PosX As Integer, PosY As Integer
        PosX = 0
        PosY = 0
        For X As Integer = 1 To 5
            If Trim(CaptionTextBox(X).Text) <> "" Then
                TempFont = New Font(ComboBoxFont.Text, FontSize(FontSizeIndex), GetFontStyle(BoldCheckBox(X).Checked, ItalicCheckBox(X).Checked, UnderlineCheckBox(X).Checked))
                ' Each line is measured again with the measuring Graphics, so positions follow the
                ' same metrics as the layout pass.
                TempSize = MeasureGraphics.MeasureString(CaptionTextBox(X).Text.Trim(), TempFont)
                ' Centres the line horizontally. For example, a 300-pixel-wide line in a
                ' 500-pixel-wide block starts at x = 100.
                PosX = CInt((ImgWidth - TempSize.Width) / 2)
                TempGraphics.DrawString(CaptionTextBox(X).Text.Trim(), TempFont, TempBrush, PosX, PosY)
                ' The next line starts directly below this one, with no extra spacing.
                PosY = CInt(PosY + TempSize.Height)
                TempFont.Dispose()
            End If
        Next X
        TempBrush.Dispose()
        TempGraphics.Dispose()
        MeasureGraphics.Dispose()
        TempBmp.Dispose()

        ' The scale is the larger image's size over the primary screen's size, taken from
        ' whichever axis gives the smaller ratio. Height compares half the image with half the
        ' screen. Example: a 4000x3000 image on a 1920x1080 screen gives 4000/1920 ≈ 2.08 for
        ' width and 1500/540 ≈ 2.78 for height, so 2.08 is kept.
        SmlImgRatio = Form1.HiResImage.Width / Screen.PrimaryScreen.Bounds.Width
        If (Form1.HiResImage.Height / 2) / (Screen.PrimaryScreen.Bounds.Height / 2) < SmlImgRatio Then
            SmlImgRatio = (Form1.HiResImage.Height / 2) / (Screen.PrimaryScreen.Bounds.Height / 2)
        End If
        ' Only a ratio above 1 shrinks the caption. With the example ratio, a 960x300 caption
        ' becomes about 461x144.
        If SmlImgRatio > 1.0 Then
            CaptionImageSml = New Bitmap(CInt(CaptionImage.Width / SmlImgRatio), CInt(CaptionImage.Height / SmlImgRatio), PixelFormat.Format32bppArgb)
            TempGraphics = Graphics.FromImage(CaptionImageSml)
            TempGraphics.InterpolationMode = InterpolationMode.HighQualityBicubic
            TempGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            TempGraphics.SmoothingMode = SmoothingMode.AntiAlias

            Dim CapSolidRect As Rectangle

            CapSolidRect = New Rectangle(0, 0, CaptionImageSml.Width, CaptionImageSml.Height)
            ' The whole full-size caption is drawn into the smaller rectangle, so the bicubic mode
            ' sets how it is resampled.
            TempGraphics.DrawImage(CaptionImage, CapSolidRect, 0, 0, CaptionImage.Width, CaptionImage.Height, GraphicsUnit.Pixel)
            TempGraphics.Dispose()
        Else
            ' When no shrinking is needed, the small image is the same bitmap rather than a copy.
            CaptionImageSml = CaptionImage
        End If
    End Sub

    ''' <summary>
    ''' Saves the font, colour, captions and styles before rendering, so ResetValues can restore
    ''' exactly what was confirmed. Caption text is stored untrimmed, but rendering trims it.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        FontName = ComboBoxFont.Text
        FontColor = UcColorPickerFont.GetColor()
        For X As Integer = 0 To 4
            Caption(X) = CaptionTextBox(X + 1).Text
            IsBold(X) = BoldCheckBox(X + 1).Checked
            IsItalic(X) = ItalicCheckBox(X + 1).Checked
            IsUnderline(X) = UnderlineCheckBox(X + 1).Checked
        Next
        TextToImage()
        ' TextToImage leaves CaptionImage as Nothing when all captions are blank, and this check
        ' keeps the ratio from being computed on Nothing.
        If CaptionImage IsNot Nothing Then
            WidthRatio = CaptionImage.Width / CaptionImage.Height
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Puts focus in the first caption box each time the form becomes active.
    ''' </summary>
    Private Sub frmGetCaptions_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TextBoxCap1.Select()
    End Sub

    ''' <summary>
    ''' Reloads the font list and restores every control from the last confirmed values, which
    ''' discards edits that were made before a Cancel. It also clears Cancelled, so it is meant to
    ''' run before each showing.
    ''' </summary>
    Public Sub ResetValues()
        LoadFontsIntoDropdown(ComboBoxFont)
        ' FontName is empty until OK has been pressed once; in that case the dropdown keeps
        ' whatever LoadFontsIntoDropdown selected.
        If FontName <> "" Then
            ComboBoxFont.Text = FontName
        End If

        UcColorPickerFont.SetColor(FontColor)

        For X As Integer = 0 To 4
            CaptionTextBox(X + 1).Text = Caption(X)
            BoldCheckBox(X + 1).Checked = IsBold(X)
            ItalicCheckBox(X + 1).Checked = IsItalic(X)
            UnderlineCheckBox(X + 1).Checked = IsUnderline(X)
        Next
        Cancelled = False
    End Sub

    Private Sub frmGetCaptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFontsIntoDropdown(ComboBoxFont)
    End Sub

    ''' <summary>
    ''' For each style the chosen family lacks, the five matching check boxes are unchecked and then
    ''' disabled, so later Font constructions do not request that style. The caption text boxes are
    ''' then given a 10-point preview in the new family.
    ''' </summary>
    Private Sub ComboBoxFont_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFont.SelectedIndexChanged
        Dim ChosenFamily As FontFamily
        ChosenFamily = New FontFamily(ComboBoxFont.Text)
        If ChosenFamily.IsStyleAvailable(FontStyle.Bold) Then
            CheckBoxBold1.Enabled = True
            CheckBoxBold2.Enabled = True
            CheckBoxBold3.Enabled = True
            CheckBoxBold4.Enabled = True
            CheckBoxBold5.Enabled = True
        Else
            ' Unchecking fires each box's CheckedChanged handler, which rebuilds that text box's
            ' preview font at this point.
            CheckBoxBold1.Checked = False
            CheckBoxBold2.Checked = False
            CheckBoxBold3.Checked = False
            CheckBoxBold4.Checked = False
            CheckBoxBold5.Checked = False
            CheckBoxBold1.Enabled = False
            CheckBoxBold2.Enabled = False
            CheckBoxBold3.Enabled = False
            CheckBoxBold4.Enabled = False
            CheckBoxBold5.Enabled = False
        End If

        If ChosenFamily.IsStyleAvailable(FontStyle.Italic) Then
            CheckBoxItalic1.Enabled = True
            CheckBoxItalic2.Enabled = True
            CheckBoxItalic3.Enabled = True
            CheckBoxItalic4.Enabled = True
            CheckBoxItalic5.Enabled = True
        Else
            CheckBoxItalic1.Checked = False
            CheckBoxItalic2.Checked = False
            CheckBoxItalic3.Checked = False
            CheckBoxItalic4.Checked = False
            CheckBoxItalic5.Checked = False
            CheckBoxItalic1.Enabled = False
            CheckBoxItalic2.Enabled = False
            CheckBoxItalic3.Enabled = False
            CheckBoxItalic4.Enabled = False
            CheckBoxItalic5.Enabled = False
        End If

        If ChosenFamily.IsStyleAvailable(FontStyle.Underline) Then
            CheckBoxUnderline1.Enabled = True
            CheckBoxUnderline2.Enabled = True
            CheckBoxUnderline3.Enabled = True
            CheckBoxUnderline4.Enabled = True
            CheckBoxUnderline5.Enabled = True
        Else
            CheckBoxUnderline1.Checked = False
            CheckBoxUnderline2.Checked = False
            CheckBoxUnderline3.Checked = False
            CheckBoxUnderline4.Checked = False
            CheckBoxUnderline5.Checked = False
            CheckBoxUnderline1.Enabled = False
            CheckBoxUnderline2.Enabled = False
            CheckBoxUnderline3.Enabled = False
            CheckBoxUnderline4.Enabled = False
            CheckBoxUnderline5.Enabled = False
        End If

        ' Preview fonts are always 10 points, whatever size the rendering later picks.
        TextBoxCap1.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold1.Checked, CheckBoxItalic1.Checked, CheckBoxUnderline1.Checked))
        TextBoxCap2.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold2.Checked, CheckBoxItalic2.Checked, CheckBoxUnderline2.Checked))
        TextBoxCap3.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold3.Checked, CheckBoxItalic3.Checked, CheckBoxUnderline3.Checked))
        TextBoxCap4.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold4.Checked, CheckBoxItalic4.Checked, CheckBoxUnderline4.Checked))
        TextBoxCap5.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold5.Checked, CheckBoxItalic5.Checked, CheckBoxUnderline5.Checked))
    End Sub

    ''' <summary>
    ''' Combines the three flags with Or, starting from Regular. For example, bold plus underline
    ''' gives Bold Or Underline, and no flags gives Regular.
    ''' </summary>
    Private Function GetFontStyle(ByVal wantBold As Boolean, ByVal wantItalic As Boolean, ByVal wantUnderline As Boolean) As FontStyle
        Dim Style As FontStyle = FontStyle.Regular
        If wantBold = True Then
            Style = Style Or FontStyle.Bold
        End If
        If wantItalic = True Then
            Style = Style Or FontStyle.Italic
        End If
        If wantUnderline = True Then
            Style = Style Or FontStyle.Underline
        End If
        Return Style
    End Function

    ''' <summary>
    ''' Each of these fifteen handlers rebuilds the preview font for its own caption row from that
    ''' row's three boxes and the current font name.
    ''' </summary>
    Private Sub CheckBoxBold1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBold1.CheckedChanged
        TextBoxCap1.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold1.Checked, CheckBoxItalic1.Checked, CheckBoxUnderline1.Checked))
    End Sub

    Private Sub CheckBoxItalic1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxItalic1.CheckedChanged
        TextBoxCap1.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold1.Checked, CheckBoxItalic1.Checked, CheckBoxUnderline1.Checked))
    End Sub

    Private Sub CheckBoxUnderline1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUnderline1.CheckedChanged
        TextBoxCap1.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold1.Checked, CheckBoxItalic1.Checked, CheckBoxUnderline1.Checked))
    End Sub

    Private Sub CheckBoxBold2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBold2.CheckedChanged
        TextBoxCap2.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold2.Checked, CheckBoxItalic2.Checked, CheckBoxUnderline2.Checked))
    End Sub

    Private Sub CheckBoxItalic2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxItalic2.CheckedChanged
        TextBoxCap2.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold2.Checked, CheckBoxItalic2.Checked, CheckBoxUnderline2.Checked))
    End Sub

    Private Sub CheckBoxUnderline2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUnderline2.CheckedChanged
        TextBoxCap2.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold2.Checked, CheckBoxItalic2.Checked, CheckBoxUnderline2.Checked))
    End Sub

    Private Sub CheckBoxBold3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBold3.CheckedChanged
        TextBoxCap3.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold3.Checked, CheckBoxItalic3.Checked, CheckBoxUnderline3.Checked))
    End Sub

    Private Sub CheckBoxItalic3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxItalic3.CheckedChanged
        TextBoxCap3.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold3.Checked, CheckBoxItalic3.Checked, CheckBoxUnderline3.Checked))
    End Sub

    Private Sub CheckBoxUnderline3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUnderline3.CheckedChanged
        TextBoxCap3.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold3.Checked, CheckBoxItalic3.Checked, CheckBoxUnderline3.Checked))
    End Sub

    Private Sub CheckBoxBold4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBold4.CheckedChanged
        TextBoxCap4.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold4.Checked, CheckBoxItalic4.Checked, CheckBoxUnderline4.Checked))
    End Sub

    Private Sub CheckBoxItalic4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxItalic4.CheckedChanged
        TextBoxCap4.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold4.Checked, CheckBoxItalic4.Checked, CheckBoxUnderline4.Checked))
    End Sub

    Private Sub CheckBoxUnderline4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUnderline4.CheckedChanged
        TextBoxCap4.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold4.Checked, CheckBoxItalic4.Checked, CheckBoxUnderline4.Checked))
    End Sub

    Private Sub CheckBoxBold5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBold5.CheckedChanged
        TextBoxCap5.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold5.Checked, CheckBoxItalic5.Checked, CheckBoxUnderline5.Checked))
    End Sub

    Private Sub CheckBoxItalic5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxItalic5.CheckedChanged
        TextBoxCap5.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold5.Checked, CheckBoxItalic5.Checked, CheckBoxUnderline5.Checked))
    End Sub

    Private Sub CheckBoxUnderline5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxUnderline5.CheckedChanged
        TextBoxCap5.Font = New Font(ComboBoxFont.Text, 10, GetFontStyle(CheckBoxBold5.Checked, CheckBoxItalic5.Checked, CheckBoxUnderline5.Checked))
    End Sub

    ''' <summary>
    ''' Maps 1 to 4 to the matching caption box; any other number, including 0 or 6, returns the
    ''' fifth box. The three check-box accessors below use the same mapping.
    ''' </summary>
    Public Function CaptionTextBox(ByVal TextBoxNum As Integer) As TextBox
        If TextBoxNum = 1 Then
            Return TextBoxCap1
        ElseIf TextBoxNum = 2 Then
            Return TextBoxCap2
        ElseIf TextBoxNum = 3 Then
            Return TextBoxCap3
        ElseIf TextBoxNum = 4 Then
            Return TextBoxCap4
        Else
            Return TextBoxCap5
        End If
    End Function

    Public Function BoldCheckBox(ByVal CheckBoxNum As Integer) As CheckBox
        If CheckBoxNum = 1 Then
            Return CheckBoxBold1
        ElseIf CheckBoxNum = 2 Then
            Return CheckBoxBold2
        ElseIf CheckBoxNum = 3 Then
            Return CheckBoxBold3
        ElseIf CheckBoxNum = 4 Then
            Return CheckBoxBold4
        Else
            Return CheckBoxBold5
        End If
    End Function

    Public Function ItalicCheckBox(ByVal ItalicBoxNum As Integer) As CheckBox
        If ItalicBoxNum = 1 Then
            Return CheckBoxItalic1
        ElseIf ItalicBoxNum = 2 Then
            Return CheckBoxItalic2
        ElseIf ItalicBoxNum = 3 Then
            Return CheckBoxItalic3
        ElseIf ItalicBoxNum = 4 Then
            Return CheckBoxItalic4
        Else
            Return CheckBoxItalic5
        End If
    End Function

    Public Function UnderlineCheckBox(ByVal UnderlineBoxNum As Integer) As CheckBox
        If UnderlineBoxNum = 1 Then
            Return CheckBoxUnderline1
        ElseIf UnderlineBoxNum = 2 Then
            Return CheckBoxUnderline2
        ElseIf UnderlineBoxNum = 3 Then
            Return CheckBoxUnderline3
        ElseIf UnderlineBoxNum = 4 Then
            Return CheckBoxUnderline4
        Else
            Return CheckBoxUnderline5
        End If
    End Function

    ''' <summary>
    ''' Refilled on every render. The ascending order matters because the measuring loop assumes
    ''' each step is larger than the one before.
    ''' </summary>
    Private Sub SetupFontSizes()
        'Setup font sizes in points (1/72nd of an inch)
        FontSize(0) = 8
        FontSize(1) = 9
        FontSize(2) = 10
        FontSize(3) = 11
        FontSize(4) = 12
        FontSize(5) = 14
        FontSize(6) = 16
        FontSize(7) = 18
        FontSize(8) = 20
        FontSize(9) = 22
        FontSize(10) = 24
        FontSize(11) = 26
        FontSize(12) = 28
        FontSize(13) = 36
        FontSize(14) = 48
        FontSize(15) = 72
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    ''' <summary>
    ''' Closes without touching the saved values or the images, so the previous rendering stays in
    ''' place.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Cancelled = True
        Me.Close()
    End Sub
End Class
