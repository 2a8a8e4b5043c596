<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucImgCropBorder
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.UcImageCrop1 = New PhotoCaptions.ucImageCrop
        Me.SuspendLayout()
        '
        'UcImageCrop1
        '
        Me.UcImageCrop1.Location = New System.Drawing.Point(0, 0)
        Me.UcImageCrop1.Name = "UcImageCrop1"
        Me.UcImageCrop1.Size = New System.Drawing.Size(150, 150)
        Me.UcImageCrop1.TabIndex = 0
        '
        'ucImgCropBorder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UcImageCrop1)
        Me.Name = "ucImgCropBorder"
        Me.Size = New System.Drawing.Size(150, 150)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UcImageCrop1 As PhotoCaptions.ucImageCrop
End Class
