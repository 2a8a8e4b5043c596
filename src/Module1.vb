Module Module1

#Region "Settings"

    ''' <summary>
    ''' The frame's aspect ratio, WidthRatioWidth / WidthRatioHeight, between 0.25 and 4.
    ''' </summary>
    Public WidthRatio As Double
    Public WidthRatioWidth As Integer
    Public WidthRatioHeight As Integer
    Public OutsideBorderWidth As Integer
    Public OutsideBorderColor As Color
    Public PhotographBorderWidth As Integer
    Public PhotographBorderColor As Color
    Public JPEGquality As Integer
    Public FontColor As Color
#End Region

#Region "State"

    Public ShouldBeSaved As Boolean
    Public IsBeingSaved As Boolean
    Public OpenFilename As String
    Public SaveFilename As String
#End Region

    ''' <summary>
    ''' The code a registered copy stores. It is new on every run, so no stored setting equals it.
    ''' </summary>
    Public ReadOnly RegCode As Guid = Guid.NewGuid()

    ''' <summary>
    ''' Defaults within the ranges of frmSettings' controls.
    ''' </summary>
    Public Sub SetDefaults()
        WidthRatioWidth = 3
        WidthRatioHeight = 2
        WidthRatio = WidthRatioWidth / WidthRatioHeight
        OutsideBorderWidth = 10
        OutsideBorderColor = Color.White
        PhotographBorderWidth = 2
        PhotographBorderColor = Color.Black
        JPEGquality = 90
        FontColor = Color.Black
    End Sub

    ''' <summary>
    ''' Draws a plainly visible mark across the photo of an unregistered copy.
    ''' </summary>
    Public Sub AddWatermark(ByVal img As Bitmap)
        Using g As Graphics = Graphics.FromImage(img), _
              WatermarkFont As New Font(FontFamily.GenericSansSerif, Math.Max(img.Width \ 12, 1), FontStyle.Bold, GraphicsUnit.Pixel), _
              WatermarkBrush As New SolidBrush(Color.FromArgb(160, Color.Red)), _
              Format As New StringFormat()
            Format.Alignment = StringAlignment.Center
            Format.LineAlignment = StringAlignment.Center
            g.DrawString("UNREGISTERED COPY", WatermarkFont, WatermarkBrush, New RectangleF(0, 0, img.Width, img.Height), Format)
        End Using
    End Sub

    ''' <summary>
    ''' The photo as a 32 bit Bitmap that can be drawn on (a GIF loads indexed), holding no lock on
    ''' the file.
    ''' </summary>
    Public Function ImageFromFile(ByVal FileName As String) As Bitmap
        Using img As Image = Image.FromFile(FileName)
            Return New Bitmap(img)
        End Using
    End Function

    Public Function GetEncoder(ByVal format As Imaging.ImageFormat) As Imaging.ImageCodecInfo
        For Each codec As Imaging.ImageCodecInfo In Imaging.ImageCodecInfo.GetImageEncoders()
            If codec.FormatID = format.Guid Then
                Return codec
            End If
        Next
        Return Nothing
    End Function

    Public Function strRight(ByVal text As String, ByVal count As Integer) As String
        Return Right(text, count)
    End Function

    Public Function NameOnlyFromFullPath(ByVal FullPath As String) As String
        Return System.IO.Path.GetFileName(FullPath)
    End Function

    Public Function FolderFromFileName(ByVal FileName As String) As String
        If FileName = "" Then
            Return ""
        End If
        Return System.IO.Path.GetDirectoryName(FileName)
    End Function

    ''' <summary>
    ''' Fills the list with the installed font families once; a font already chosen stays chosen,
    ''' and with none chosen the first family is.
    ''' </summary>
    Public Sub LoadFontsIntoDropdown(ByVal combo As ComboBox)
        If combo.Items.Count = 0 Then
            For Each family As FontFamily In FontFamily.Families
                combo.Items.Add(family.Name)
            Next
        End If
        If combo.SelectedIndex < 0 Then
            combo.SelectedIndex = 0
        End If
    End Sub
End Module
