<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.PictureBoxBorder = New System.Windows.Forms.PictureBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CaptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutPhotoCaptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsingPhotoCaptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSopenPhoto = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonOptions = New System.Windows.Forms.ToolStripButton
        Me.TSsetCaptions2 = New System.Windows.Forms.ToolStripButton
        Me.TSSaveImage = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.PictureBoxCaption = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PictureBoxCaptionGood = New System.Windows.Forms.PictureBox
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.UcImgCropBorder1 = New PhotoCaptions.ucImgCropBorder
        CType(Me.PictureBoxBorder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBoxCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCaptionGood, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxBorder
        '
        Me.PictureBoxBorder.BackColor = System.Drawing.Color.White
        Me.PictureBoxBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxBorder.Location = New System.Drawing.Point(26, 76)
        Me.PictureBoxBorder.Name = "PictureBoxBorder"
        Me.PictureBoxBorder.Size = New System.Drawing.Size(385, 140)
        Me.PictureBoxBorder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxBorder.TabIndex = 1
        Me.PictureBoxBorder.TabStop = False
        Me.PictureBoxBorder.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.FormatToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(670, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenImageToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenImageToolStripMenuItem
        '
        Me.OpenImageToolStripMenuItem.Image = CType(resources.GetObject("OpenImageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenImageToolStripMenuItem.Name = "OpenImageToolStripMenuItem"
        Me.OpenImageToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.OpenImageToolStripMenuItem.Text = "Open Image"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Enabled = False
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Enabled = False
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save as . . ."
        '
        'FormatToolStripMenuItem
        '
        Me.FormatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.CaptionsToolStripMenuItem})
        Me.FormatToolStripMenuItem.Name = "FormatToolStripMenuItem"
        Me.FormatToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.FormatToolStripMenuItem.Text = "Format"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Image = CType(resources.GetObject("OptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'CaptionsToolStripMenuItem
        '
        Me.CaptionsToolStripMenuItem.Enabled = False
        Me.CaptionsToolStripMenuItem.Image = CType(resources.GetObject("CaptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CaptionsToolStripMenuItem.Name = "CaptionsToolStripMenuItem"
        Me.CaptionsToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.CaptionsToolStripMenuItem.Text = "Set Captions"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutPhotoCaptionsToolStripMenuItem, Me.UsingPhotoCaptionsToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutPhotoCaptionsToolStripMenuItem
        '
        Me.AboutPhotoCaptionsToolStripMenuItem.Image = CType(resources.GetObject("AboutPhotoCaptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutPhotoCaptionsToolStripMenuItem.Name = "AboutPhotoCaptionsToolStripMenuItem"
        Me.AboutPhotoCaptionsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AboutPhotoCaptionsToolStripMenuItem.Text = "About Photo Captions"
        '
        'UsingPhotoCaptionsToolStripMenuItem
        '
        Me.UsingPhotoCaptionsToolStripMenuItem.Image = CType(resources.GetObject("UsingPhotoCaptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UsingPhotoCaptionsToolStripMenuItem.Name = "UsingPhotoCaptionsToolStripMenuItem"
        Me.UsingPhotoCaptionsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.UsingPhotoCaptionsToolStripMenuItem.Text = "Using Photo Captions"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSopenPhoto, Me.ToolStripButtonOptions, Me.TSsetCaptions2, Me.TSSaveImage})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(670, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSopenPhoto
        '
        Me.TSopenPhoto.Image = CType(resources.GetObject("TSopenPhoto.Image"), System.Drawing.Image)
        Me.TSopenPhoto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSopenPhoto.Name = "TSopenPhoto"
        Me.TSopenPhoto.Size = New System.Drawing.Size(84, 22)
        Me.TSopenPhoto.Text = "Open Photo"
        '
        'ToolStripButtonOptions
        '
        Me.ToolStripButtonOptions.Image = CType(resources.GetObject("ToolStripButtonOptions.Image"), System.Drawing.Image)
        Me.ToolStripButtonOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonOptions.Name = "ToolStripButtonOptions"
        Me.ToolStripButtonOptions.Size = New System.Drawing.Size(64, 22)
        Me.ToolStripButtonOptions.Text = "Options"
        '
        'TSsetCaptions2
        '
        Me.TSsetCaptions2.Enabled = False
        Me.TSsetCaptions2.Image = CType(resources.GetObject("TSsetCaptions2.Image"), System.Drawing.Image)
        Me.TSsetCaptions2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSsetCaptions2.Name = "TSsetCaptions2"
        Me.TSsetCaptions2.Size = New System.Drawing.Size(88, 22)
        Me.TSsetCaptions2.Text = "Set Captions"
        '
        'TSSaveImage
        '
        Me.TSSaveImage.Enabled = False
        Me.TSSaveImage.Image = CType(resources.GetObject("TSSaveImage.Image"), System.Drawing.Image)
        Me.TSSaveImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSaveImage.Name = "TSSaveImage"
        Me.TSSaveImage.Size = New System.Drawing.Size(84, 22)
        Me.TSSaveImage.Text = "Save Image"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 444)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(670, 22)
        Me.StatusStrip1.TabIndex = 4
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        Me.ToolStripProgressBar1.Visible = False
        '
        'PictureBoxCaption
        '
        Me.PictureBoxCaption.Location = New System.Drawing.Point(64, 165)
        Me.PictureBoxCaption.Name = "PictureBoxCaption"
        Me.PictureBoxCaption.Size = New System.Drawing.Size(137, 41)
        Me.PictureBoxCaption.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxCaption.TabIndex = 6
        Me.PictureBoxCaption.TabStop = False
        Me.PictureBoxCaption.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'PictureBoxCaptionGood
        '
        Me.PictureBoxCaptionGood.Location = New System.Drawing.Point(238, 168)
        Me.PictureBoxCaptionGood.Name = "PictureBoxCaptionGood"
        Me.PictureBoxCaptionGood.Size = New System.Drawing.Size(122, 31)
        Me.PictureBoxCaptionGood.TabIndex = 7
        Me.PictureBoxCaptionGood.TabStop = False
        Me.PictureBoxCaptionGood.Visible = False
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'UcImgCropBorder1
        '
        Me.UcImgCropBorder1.Location = New System.Drawing.Point(45, 88)
        Me.UcImgCropBorder1.Name = "UcImgCropBorder1"
        Me.UcImgCropBorder1.Size = New System.Drawing.Size(350, 81)
        Me.UcImgCropBorder1.TabIndex = 5
        Me.UcImgCropBorder1.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 466)
        Me.Controls.Add(Me.PictureBoxCaptionGood)
        Me.Controls.Add(Me.PictureBoxCaption)
        Me.Controls.Add(Me.UcImgCropBorder1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.PictureBoxBorder)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(400, 400)
        Me.Name = "Form1"
        Me.Text = "Photo Captions"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBoxBorder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBoxCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCaptionGood, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBoxBorder As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSopenPhoto As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSSaveImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents UcImgCropBorder1 As PhotoCaptions.ucImgCropBorder
    Friend WithEvents PictureBoxCaption As System.Windows.Forms.PictureBox
    Friend WithEvents TSsetCaptions2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents PictureBoxCaptionGood As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripButtonOptions As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents FormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutPhotoCaptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsingPhotoCaptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
