''' <summary>
''' Edits settings held in shared variables outside this form. ResetValues copies those values into
''' the controls, OK copies the controls back and closes the form, and Cancel closes without saving.
''' Each change to either aspect spinner runs RefreshAspect. RefreshAspect updates the ratio labels
''' and disables OK while width divided by height is below 0.25 or above 4.
''' </summary>
Public Class frmSettings

    Private Sub NumericUpDownAspectWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownAspectWidth.ValueChanged
        RefreshAspect()
    End Sub

    Sub RefreshAspect()

        ' Height never goes below 1, so this never divides by zero. The range check uses the
        ' unrounded value that OK saves, so 1249/5000 (0.2498) shows as 0.25 and is refused.
        Dim AspectRatio As Double = NumericUpDownAspectWidth.Value / NumericUpDownAspectHeight.Value

        ' Shown to three places, so 16/9 (1.7777…) appears as 1.778.
        LabelAspectRatio.Text = System.Math.Round(AspectRatio, 3)

        LabelAspectFract.Text = "(" & NumericUpDownAspectWidth.Value & "/" & NumericUpDownAspectHeight.Value & ")"
        ' Both bounds are allowed, so 1/4 and 4/1 pass the check.
        If AspectRatio < 0.25 Or AspectRatio > 4 Then
            LabelAspectError.Text = "Aspect ratio must be between " & 0.25 & " and " & 4
            cmdOK.Enabled = False
            LabelAspectError.Visible = True
        Else
            LabelAspectError.Visible = False
            cmdOK.Enabled = True
        End If


    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub NumericUpDownAspectHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownAspectHeight.ValueChanged
        RefreshAspect()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        WidthRatioWidth = NumericUpDownAspectWidth.Value
        WidthRatioHeight = NumericUpDownAspectHeight.Value
        ' This is not rounded, unlike the shown value; RefreshAspect checks this same value.
        WidthRatio = NumericUpDownAspectWidth.Value / NumericUpDownAspectHeight.Value
        OutsideBorderWidth = NumericUpDownOuterBorderWidth.Value
        OutsideBorderColor = UcColorPickerOuterBorder.GetColor
        PhotographBorderColor = UcColorPickerPhotoBorder.GetColor
        PhotographBorderWidth = NumericUpDownPhotoBorder.Value
        JPEGquality = NumericUpDownJPEG.Value
        Me.Close()
    End Sub

    Public Sub ResetValues()
        ' Setting the width runs RefreshAspect against the old height, and setting the height runs
        ' it again with the final pair. Each stored value must lie within its control's Minimum
        ' and Maximum, or the assignment throws.
        NumericUpDownAspectWidth.Value = WidthRatioWidth
        NumericUpDownAspectHeight.Value = WidthRatioHeight
        NumericUpDownOuterBorderWidth.Value = OutsideBorderWidth
        UcColorPickerOuterBorder.SetColor(OutsideBorderColor)
        UcColorPickerPhotoBorder.SetColor(PhotographBorderColor)
        NumericUpDownPhotoBorder.Value = PhotographBorderWidth
        NumericUpDownJPEG.Value = JPEGquality
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' The stored settings stay unchanged, but the edited controls keep their values until
        ' ResetValues runs again.
        Me.Close()
    End Sub
End Class
