<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetCaptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxUnderline5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxUnderline4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxUnderline3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxUnderline2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxItalic5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxItalic4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxItalic3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxItalic2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBold5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBold4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBold3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBold2 = New System.Windows.Forms.CheckBox()
        Me.TextBoxCap5 = New System.Windows.Forms.TextBox()
        Me.TextBoxCap4 = New System.Windows.Forms.TextBox()
        Me.TextBoxCap3 = New System.Windows.Forms.TextBox()
        Me.TextBoxCap2 = New System.Windows.Forms.TextBox()
        Me.CheckBoxUnderline1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxItalic1 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBoxBold1 = New System.Windows.Forms.CheckBox()
        Me.TextBoxCap1 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxFont = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.UcColorPickerFont = New PhotoCaptions.ucColorPicker()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(22, 421)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(63, 25)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxUnderline5)
        Me.GroupBox1.Controls.Add(Me.CheckBoxUnderline4)
        Me.GroupBox1.Controls.Add(Me.CheckBoxUnderline3)
        Me.GroupBox1.Controls.Add(Me.CheckBoxUnderline2)
        Me.GroupBox1.Controls.Add(Me.CheckBoxItalic5)
        Me.GroupBox1.Controls.Add(Me.CheckBoxItalic4)
        Me.GroupBox1.Controls.Add(Me.CheckBoxItalic3)
        Me.GroupBox1.Controls.Add(Me.CheckBoxItalic2)
        Me.GroupBox1.Controls.Add(Me.CheckBoxBold5)
        Me.GroupBox1.Controls.Add(Me.CheckBoxBold4)
        Me.GroupBox1.Controls.Add(Me.CheckBoxBold3)
        Me.GroupBox1.Controls.Add(Me.CheckBoxBold2)
        Me.GroupBox1.Controls.Add(Me.TextBoxCap5)
        Me.GroupBox1.Controls.Add(Me.TextBoxCap4)
        Me.GroupBox1.Controls.Add(Me.TextBoxCap3)
        Me.GroupBox1.Controls.Add(Me.TextBoxCap2)
        Me.GroupBox1.Controls.Add(Me.CheckBoxUnderline1)
        Me.GroupBox1.Controls.Add(Me.CheckBoxItalic1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CheckBoxBold1)
        Me.GroupBox1.Controls.Add(Me.TextBoxCap1)
        Me.GroupBox1.Location = New System.Drawing.Point(22, 140)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(534, 255)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Captions"
        '
        'CheckBoxUnderline5
        '
        Me.CheckBoxUnderline5.AutoSize = True
        Me.CheckBoxUnderline5.Location = New System.Drawing.Point(472, 201)
        Me.CheckBoxUnderline5.Name = "CheckBoxUnderline5"
        Me.CheckBoxUnderline5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxUnderline5.TabIndex = 32
        Me.CheckBoxUnderline5.UseVisualStyleBackColor = True
        '
        'CheckBoxUnderline4
        '
        Me.CheckBoxUnderline4.AutoSize = True
        Me.CheckBoxUnderline4.Location = New System.Drawing.Point(472, 162)
        Me.CheckBoxUnderline4.Name = "CheckBoxUnderline4"
        Me.CheckBoxUnderline4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxUnderline4.TabIndex = 31
        Me.CheckBoxUnderline4.UseVisualStyleBackColor = True
        '
        'CheckBoxUnderline3
        '
        Me.CheckBoxUnderline3.AutoSize = True
        Me.CheckBoxUnderline3.Location = New System.Drawing.Point(472, 121)
        Me.CheckBoxUnderline3.Name = "CheckBoxUnderline3"
        Me.CheckBoxUnderline3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxUnderline3.TabIndex = 30
        Me.CheckBoxUnderline3.UseVisualStyleBackColor = True
        '
        'CheckBoxUnderline2
        '
        Me.CheckBoxUnderline2.AutoSize = True
        Me.CheckBoxUnderline2.Location = New System.Drawing.Point(472, 83)
        Me.CheckBoxUnderline2.Name = "CheckBoxUnderline2"
        Me.CheckBoxUnderline2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxUnderline2.TabIndex = 29
        Me.CheckBoxUnderline2.UseVisualStyleBackColor = True
        '
        'CheckBoxItalic5
        '
        Me.CheckBoxItalic5.AutoSize = True
        Me.CheckBoxItalic5.Location = New System.Drawing.Point(437, 201)
        Me.CheckBoxItalic5.Name = "CheckBoxItalic5"
        Me.CheckBoxItalic5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxItalic5.TabIndex = 28
        Me.CheckBoxItalic5.UseVisualStyleBackColor = True
        '
        'CheckBoxItalic4
        '
        Me.CheckBoxItalic4.AutoSize = True
        Me.CheckBoxItalic4.Location = New System.Drawing.Point(437, 162)
        Me.CheckBoxItalic4.Name = "CheckBoxItalic4"
        Me.CheckBoxItalic4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxItalic4.TabIndex = 27
        Me.CheckBoxItalic4.UseVisualStyleBackColor = True
        '
        'CheckBoxItalic3
        '
        Me.CheckBoxItalic3.AutoSize = True
        Me.CheckBoxItalic3.Location = New System.Drawing.Point(437, 121)
        Me.CheckBoxItalic3.Name = "CheckBoxItalic3"
        Me.CheckBoxItalic3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxItalic3.TabIndex = 26
        Me.CheckBoxItalic3.UseVisualStyleBackColor = True
        '
        'CheckBoxItalic2
        '
        Me.CheckBoxItalic2.AutoSize = True
        Me.CheckBoxItalic2.Location = New System.Drawing.Point(437, 83)
        Me.CheckBoxItalic2.Name = "CheckBoxItalic2"
        Me.CheckBoxItalic2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxItalic2.TabIndex = 25
        Me.CheckBoxItalic2.UseVisualStyleBackColor = True
        '
        'CheckBoxBold5
        '
        Me.CheckBoxBold5.AutoSize = True
        Me.CheckBoxBold5.Location = New System.Drawing.Point(399, 201)
        Me.CheckBoxBold5.Name = "CheckBoxBold5"
        Me.CheckBoxBold5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxBold5.TabIndex = 24
        Me.CheckBoxBold5.UseVisualStyleBackColor = True
        '
        'CheckBoxBold4
        '
        Me.CheckBoxBold4.AutoSize = True
        Me.CheckBoxBold4.Location = New System.Drawing.Point(399, 162)
        Me.CheckBoxBold4.Name = "CheckBoxBold4"
        Me.CheckBoxBold4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxBold4.TabIndex = 23
        Me.CheckBoxBold4.UseVisualStyleBackColor = True
        '
        'CheckBoxBold3
        '
        Me.CheckBoxBold3.AutoSize = True
        Me.CheckBoxBold3.Location = New System.Drawing.Point(399, 121)
        Me.CheckBoxBold3.Name = "CheckBoxBold3"
        Me.CheckBoxBold3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxBold3.TabIndex = 22
        Me.CheckBoxBold3.UseVisualStyleBackColor = True
        '
        'CheckBoxBold2
        '
        Me.CheckBoxBold2.AutoSize = True
        Me.CheckBoxBold2.Location = New System.Drawing.Point(399, 83)
        Me.CheckBoxBold2.Name = "CheckBoxBold2"
        Me.CheckBoxBold2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxBold2.TabIndex = 21
        Me.CheckBoxBold2.UseVisualStyleBackColor = True
        '
        'TextBoxCap5
        '
        Me.TextBoxCap5.Location = New System.Drawing.Point(13, 198)
        Me.TextBoxCap5.Name = "TextBoxCap5"
        Me.TextBoxCap5.Size = New System.Drawing.Size(368, 20)
        Me.TextBoxCap5.TabIndex = 5
        '
        'TextBoxCap4
        '
        Me.TextBoxCap4.Location = New System.Drawing.Point(13, 159)
        Me.TextBoxCap4.Name = "TextBoxCap4"
        Me.TextBoxCap4.Size = New System.Drawing.Size(368, 20)
        Me.TextBoxCap4.TabIndex = 4
        '
        'TextBoxCap3
        '
        Me.TextBoxCap3.Location = New System.Drawing.Point(13, 118)
        Me.TextBoxCap3.Name = "TextBoxCap3"
        Me.TextBoxCap3.Size = New System.Drawing.Size(368, 20)
        Me.TextBoxCap3.TabIndex = 3
        '
        'TextBoxCap2
        '
        Me.TextBoxCap2.Location = New System.Drawing.Point(13, 80)
        Me.TextBoxCap2.Name = "TextBoxCap2"
        Me.TextBoxCap2.Size = New System.Drawing.Size(368, 20)
        Me.TextBoxCap2.TabIndex = 2
        '
        'CheckBoxUnderline1
        '
        Me.CheckBoxUnderline1.AutoSize = True
        Me.CheckBoxUnderline1.Location = New System.Drawing.Point(472, 46)
        Me.CheckBoxUnderline1.Name = "CheckBoxUnderline1"
        Me.CheckBoxUnderline1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxUnderline1.TabIndex = 16
        Me.CheckBoxUnderline1.UseVisualStyleBackColor = True
        '
        'CheckBoxItalic1
        '
        Me.CheckBoxItalic1.AutoSize = True
        Me.CheckBoxItalic1.Location = New System.Drawing.Point(437, 46)
        Me.CheckBoxItalic1.Name = "CheckBoxItalic1"
        Me.CheckBoxItalic1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxItalic1.TabIndex = 15
        Me.CheckBoxItalic1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(469, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Underline"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(434, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Italic"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(396, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Bold"
        '
        'CheckBoxBold1
        '
        Me.CheckBoxBold1.AutoSize = True
        Me.CheckBoxBold1.Location = New System.Drawing.Point(399, 46)
        Me.CheckBoxBold1.Name = "CheckBoxBold1"
        Me.CheckBoxBold1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxBold1.TabIndex = 11
        Me.CheckBoxBold1.UseVisualStyleBackColor = True
        '
        'TextBoxCap1
        '
        Me.TextBoxCap1.Location = New System.Drawing.Point(13, 43)
        Me.TextBoxCap1.Name = "TextBoxCap1"
        Me.TextBoxCap1.Size = New System.Drawing.Size(368, 20)
        Me.TextBoxCap1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.UcColorPickerFont)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ComboBoxFont)
        Me.GroupBox2.Location = New System.Drawing.Point(22, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(533, 82)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Font"
        '
        'ComboBoxFont
        '
        Me.ComboBoxFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFont.FormattingEnabled = True
        Me.ComboBoxFont.Location = New System.Drawing.Point(13, 44)
        Me.ComboBoxFont.Name = "ComboBoxFont"
        Me.ComboBoxFont.Size = New System.Drawing.Size(269, 21)
        Me.ComboBoxFont.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Font"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(309, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Color"
        '
        'UcColorPickerFont
        '
        Me.UcColorPickerFont.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcColorPickerFont.Location = New System.Drawing.Point(312, 45)
        Me.UcColorPickerFont.Name = "UcColorPickerFont"
        Me.UcColorPickerFont.Size = New System.Drawing.Size(20, 20)
        Me.UcColorPickerFont.TabIndex = 2
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(91, 421)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(59, 25)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmGetCaptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 467)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGetCaptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Captions"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxUnderline1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxItalic1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxBold1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxCap1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxFont As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxCap5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCap4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCap3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCap2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxUnderline5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxUnderline4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxUnderline3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxUnderline2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxItalic5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxItalic4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxItalic3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxItalic2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBold5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBold4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBold3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBold2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UcColorPickerFont As PhotoCaptions.ucColorPicker
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
