<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageAspectRatio = New System.Windows.Forms.TabPage
        Me.LabelAspectError = New System.Windows.Forms.Label
        Me.LabelAspectFract = New System.Windows.Forms.Label
        Me.NumericUpDownAspectHeight = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownAspectWidth = New System.Windows.Forms.NumericUpDown
        Me.LabelAspectRatio = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPageOuterBorder = New System.Windows.Forms.TabPage
        Me.NumericUpDownOuterBorderWidth = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPagePhotoBorder = New System.Windows.Forms.TabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.NumericUpDownPhotoBorder = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPageJPEG = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.NumericUpDownJPEG = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.UcColorPickerOuterBorder = New PhotoCaptions.ucColorPicker
        Me.UcColorPickerPhotoBorder = New PhotoCaptions.ucColorPicker
        Me.TabControl1.SuspendLayout()
        Me.TabPageAspectRatio.SuspendLayout()
        CType(Me.NumericUpDownAspectHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownAspectWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOuterBorder.SuspendLayout()
        CType(Me.NumericUpDownOuterBorderWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePhotoBorder.SuspendLayout()
        CType(Me.NumericUpDownPhotoBorder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageJPEG.SuspendLayout()
        CType(Me.NumericUpDownJPEG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPageAspectRatio)
        Me.TabControl1.Controls.Add(Me.TabPageOuterBorder)
        Me.TabControl1.Controls.Add(Me.TabPagePhotoBorder)
        Me.TabControl1.Controls.Add(Me.TabPageJPEG)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(450, 142)
        Me.TabControl1.TabIndex = 4
        '
        'TabPageAspectRatio
        '
        Me.TabPageAspectRatio.Controls.Add(Me.LabelAspectError)
        Me.TabPageAspectRatio.Controls.Add(Me.LabelAspectFract)
        Me.TabPageAspectRatio.Controls.Add(Me.NumericUpDownAspectHeight)
        Me.TabPageAspectRatio.Controls.Add(Me.NumericUpDownAspectWidth)
        Me.TabPageAspectRatio.Controls.Add(Me.LabelAspectRatio)
        Me.TabPageAspectRatio.Controls.Add(Me.Label3)
        Me.TabPageAspectRatio.Controls.Add(Me.Label2)
        Me.TabPageAspectRatio.Controls.Add(Me.Label1)
        Me.TabPageAspectRatio.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAspectRatio.Name = "TabPageAspectRatio"
        Me.TabPageAspectRatio.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAspectRatio.Size = New System.Drawing.Size(442, 116)
        Me.TabPageAspectRatio.TabIndex = 0
        Me.TabPageAspectRatio.Text = "Aspect Ratio"
        Me.TabPageAspectRatio.UseVisualStyleBackColor = True
        '
        'LabelAspectError
        '
        Me.LabelAspectError.AutoSize = True
        Me.LabelAspectError.ForeColor = System.Drawing.Color.Red
        Me.LabelAspectError.Location = New System.Drawing.Point(12, 94)
        Me.LabelAspectError.Name = "LabelAspectError"
        Me.LabelAspectError.Size = New System.Drawing.Size(181, 13)
        Me.LabelAspectError.TabIndex = 15
        Me.LabelAspectError.Text = "Aspect ratio bust be between . . . . . ."
        Me.LabelAspectError.Visible = False
        '
        'LabelAspectFract
        '
        Me.LabelAspectFract.AutoSize = True
        Me.LabelAspectFract.Location = New System.Drawing.Point(196, 72)
        Me.LabelAspectFract.Name = "LabelAspectFract"
        Me.LabelAspectFract.Size = New System.Drawing.Size(45, 13)
        Me.LabelAspectFract.TabIndex = 14
        Me.LabelAspectFract.Text = "Label10"
        '
        'NumericUpDownAspectHeight
        '
        Me.NumericUpDownAspectHeight.Location = New System.Drawing.Point(95, 35)
        Me.NumericUpDownAspectHeight.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.NumericUpDownAspectHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAspectHeight.Name = "NumericUpDownAspectHeight"
        Me.NumericUpDownAspectHeight.Size = New System.Drawing.Size(94, 20)
        Me.NumericUpDownAspectHeight.TabIndex = 13
        Me.NumericUpDownAspectHeight.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownAspectWidth
        '
        Me.NumericUpDownAspectWidth.Location = New System.Drawing.Point(96, 5)
        Me.NumericUpDownAspectWidth.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.NumericUpDownAspectWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAspectWidth.Name = "NumericUpDownAspectWidth"
        Me.NumericUpDownAspectWidth.Size = New System.Drawing.Size(94, 20)
        Me.NumericUpDownAspectWidth.TabIndex = 12
        Me.NumericUpDownAspectWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelAspectRatio
        '
        Me.LabelAspectRatio.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelAspectRatio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelAspectRatio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAspectRatio.Location = New System.Drawing.Point(96, 66)
        Me.LabelAspectRatio.Name = "LabelAspectRatio"
        Me.LabelAspectRatio.Size = New System.Drawing.Size(94, 19)
        Me.LabelAspectRatio.TabIndex = 11
        Me.LabelAspectRatio.Text = "LabelAspectRatio"
        Me.LabelAspectRatio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Aspect Ratio"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Height"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Width"
        '
        'TabPageOuterBorder
        '
        Me.TabPageOuterBorder.Controls.Add(Me.NumericUpDownOuterBorderWidth)
        Me.TabPageOuterBorder.Controls.Add(Me.Label4)
        Me.TabPageOuterBorder.Controls.Add(Me.Label5)
        Me.TabPageOuterBorder.Controls.Add(Me.UcColorPickerOuterBorder)
        Me.TabPageOuterBorder.Location = New System.Drawing.Point(4, 22)
        Me.TabPageOuterBorder.Name = "TabPageOuterBorder"
        Me.TabPageOuterBorder.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOuterBorder.Size = New System.Drawing.Size(442, 116)
        Me.TabPageOuterBorder.TabIndex = 1
        Me.TabPageOuterBorder.Text = "Outer Border"
        Me.TabPageOuterBorder.UseVisualStyleBackColor = True
        '
        'NumericUpDownOuterBorderWidth
        '
        Me.NumericUpDownOuterBorderWidth.Location = New System.Drawing.Point(76, 13)
        Me.NumericUpDownOuterBorderWidth.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDownOuterBorderWidth.Name = "NumericUpDownOuterBorderWidth"
        Me.NumericUpDownOuterBorderWidth.Size = New System.Drawing.Size(65, 20)
        Me.NumericUpDownOuterBorderWidth.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Color"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Width"
        '
        'TabPagePhotoBorder
        '
        Me.TabPagePhotoBorder.Controls.Add(Me.UcColorPickerPhotoBorder)
        Me.TabPagePhotoBorder.Controls.Add(Me.Label7)
        Me.TabPagePhotoBorder.Controls.Add(Me.NumericUpDownPhotoBorder)
        Me.TabPagePhotoBorder.Controls.Add(Me.Label6)
        Me.TabPagePhotoBorder.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePhotoBorder.Name = "TabPagePhotoBorder"
        Me.TabPagePhotoBorder.Size = New System.Drawing.Size(442, 116)
        Me.TabPagePhotoBorder.TabIndex = 2
        Me.TabPagePhotoBorder.Text = "Photograph Border"
        Me.TabPagePhotoBorder.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Color"
        '
        'NumericUpDownPhotoBorder
        '
        Me.NumericUpDownPhotoBorder.Location = New System.Drawing.Point(85, 19)
        Me.NumericUpDownPhotoBorder.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDownPhotoBorder.Name = "NumericUpDownPhotoBorder"
        Me.NumericUpDownPhotoBorder.Size = New System.Drawing.Size(70, 20)
        Me.NumericUpDownPhotoBorder.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Width"
        '
        'TabPageJPEG
        '
        Me.TabPageJPEG.Controls.Add(Me.Label9)
        Me.TabPageJPEG.Controls.Add(Me.NumericUpDownJPEG)
        Me.TabPageJPEG.Controls.Add(Me.Label8)
        Me.TabPageJPEG.Location = New System.Drawing.Point(4, 22)
        Me.TabPageJPEG.Name = "TabPageJPEG"
        Me.TabPageJPEG.Size = New System.Drawing.Size(442, 116)
        Me.TabPageJPEG.TabIndex = 3
        Me.TabPageJPEG.Text = "JPEG Save Quality"
        Me.TabPageJPEG.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(189, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "(1-100) Higher Quality = Higher file size"
        '
        'NumericUpDownJPEG
        '
        Me.NumericUpDownJPEG.Location = New System.Drawing.Point(122, 17)
        Me.NumericUpDownJPEG.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownJPEG.Name = "NumericUpDownJPEG"
        Me.NumericUpDownJPEG.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDownJPEG.TabIndex = 1
        Me.NumericUpDownJPEG.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "JPEG Save Quality"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(12, 165)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(42, 23)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(60, 165)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(69, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'UcColorPickerOuterBorder
        '
        Me.UcColorPickerOuterBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcColorPickerOuterBorder.Location = New System.Drawing.Point(76, 50)
        Me.UcColorPickerOuterBorder.Name = "UcColorPickerOuterBorder"
        Me.UcColorPickerOuterBorder.Size = New System.Drawing.Size(20, 20)
        Me.UcColorPickerOuterBorder.TabIndex = 5
        '
        'UcColorPickerPhotoBorder
        '
        Me.UcColorPickerPhotoBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcColorPickerPhotoBorder.Location = New System.Drawing.Point(85, 54)
        Me.UcColorPickerPhotoBorder.Name = "UcColorPickerPhotoBorder"
        Me.UcColorPickerPhotoBorder.Size = New System.Drawing.Size(20, 20)
        Me.UcColorPickerPhotoBorder.TabIndex = 3
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 201)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageAspectRatio.ResumeLayout(False)
        Me.TabPageAspectRatio.PerformLayout()
        CType(Me.NumericUpDownAspectHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownAspectWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOuterBorder.ResumeLayout(False)
        Me.TabPageOuterBorder.PerformLayout()
        CType(Me.NumericUpDownOuterBorderWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePhotoBorder.ResumeLayout(False)
        Me.TabPagePhotoBorder.PerformLayout()
        CType(Me.NumericUpDownPhotoBorder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageJPEG.ResumeLayout(False)
        Me.TabPageJPEG.PerformLayout()
        CType(Me.NumericUpDownJPEG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPageAspectRatio As System.Windows.Forms.TabPage
    Friend WithEvents LabelAspectRatio As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPageOuterBorder As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPagePhotoBorder As System.Windows.Forms.TabPage
    Friend WithEvents NumericUpDownOuterBorderWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents UcColorPickerOuterBorder As PhotoCaptions.ucColorPicker
    Friend WithEvents UcColorPickerPhotoBorder As PhotoCaptions.ucColorPicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPhotoBorder As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPageJPEG As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownJPEG As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownAspectHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownAspectWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelAspectFract As System.Windows.Forms.Label
    Friend WithEvents LabelAspectError As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
