Public Class frmAbout

    ''' <summary>
    ''' Shows whether this copy is registered, by the same setting and code that Form1 checks.
    ''' </summary>
    Public Sub UpdateForm()
        If GetSetting("Photo Captions", "rg", "cd", "").ToLower = RegCode.ToString.ToLower Then
            LabelRegistration.Text = "Registered copy"
        Else
            LabelRegistration.Text = "Unregistered copy: opened photos are watermarked"
        End If
    End Sub
End Class
