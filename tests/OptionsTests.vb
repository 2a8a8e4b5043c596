''' <summary>
''' Sets a 2:1 frame, a 20 pixel red outer border and a 5 pixel photo border through the settings
''' dialog, then checks the layout. It also checks that an aspect ratio outside the allowed range is
''' refused and leaves the frame as it was. The colour dialog opened from inside the settings dialog
''' is handled by the second queued answer.
''' </summary>
Public Class OptionsTests

    <Fact>
    Public Sub OptionsSetTheFrameAndRefuseARatioOutOfRange()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain()
                   Ui.Answer(Sub(dialog)
                                 Dim settings = CType(dialog, PhotoCaptions.frmSettings)
                                 settings.NumericUpDownAspectWidth.Value = 2
                                 settings.NumericUpDownAspectHeight.Value = 1
                                 settings.NumericUpDownOuterBorderWidth.Value = 20
                                 Ui.Click(settings.UcColorPickerOuterBorder)
                                 settings.NumericUpDownPhotoBorder.Value = 5
                                 Ui.Click(settings.cmdOK)
                             End Sub)
                   Ui.Answer(Ui.PickColor(Color.Red))
                   main.ToolStripButtonOptions.PerformClick()

                   Assert.InRange(main.PictureBoxBorder.Width / main.PictureBoxBorder.Height, 1.99, 2.01)
                   Assert.Equal(Color.Red.ToArgb(), main.PictureBoxBorder.BackColor.ToArgb())
                   ' The outer border width is the photo frame's offset, and SetSizes places the
                   ' crop PhotographBorderWidth in from the frame's edge.
                   Assert.Equal(20, main.UcImgCropBorder1.Left)
                   Assert.Equal(5, main.UcImgCropBorder1.UcImageCrop1.Left)

                   Dim refused As Boolean
                   Ui.Answer(Sub(dialog)
                                 Dim settings = CType(dialog, PhotoCaptions.frmSettings)
                                 ' A ratio of 5 lies outside the 0.25 to 4 range. The test expects
                                 ' the error label to show and OK to be disabled before it
                                 ' cancels.
                                 settings.NumericUpDownAspectWidth.Value = 5
                                 refused = settings.LabelAspectError.Visible AndAlso Not settings.cmdOK.Enabled
                                 Ui.Click(settings.cmdCancel)
                             End Sub)
                   main.OptionsToolStripMenuItem.PerformClick()
                   Assert.True(refused, "a ratio of 5 was not refused")
                   Assert.InRange(main.PictureBoxBorder.Width / main.PictureBoxBorder.Height, 1.99, 2.01)
               End Sub)
    End Sub
End Class
