''' <summary>
''' Starts the application the way its framework does. It checks that the About box is shown before
''' the main window, that saving and captions start disabled, that About reports an unregistered
''' copy, and that the help page ships beside the program.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheAboutBoxThenTheMainWindow()
        Ui.Run(Sub()
                   Dim shown As Form = Nothing
                   Ui.Answer(Sub(dialog)
                                 shown = dialog
                                 Ui.Press("OK")(dialog)
                             End Sub)
                   Dim app = MyProject.Application
                   ' OnCreateMainForm is protected in the application framework, so it is called
                   ' by reflection. It is expected to show the About box, which the queued action
                   ' answers with OK, and to leave Form1 as MainForm.
                   app.GetType().GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
                   Dim main = CType(app.GetType().GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app), Form)
                   main.Show()

                   ' Both must be the default instances on this thread, which is why Ui.Run gives
                   ' each test a UI thread of its own.
                   Assert.Same(MyProject.Forms.frmAbout, shown)
                   Assert.Same(MyProject.Forms.Form1, main)
                   Assert.True(main.Visible)
                   Assert.Equal("Photo Captions", main.Text)
                   ' With no photo opened there is nothing to save or caption.
                   Assert.False(MyProject.Forms.Form1.TSSaveImage.Enabled)
                   Assert.False(MyProject.Forms.Form1.TSsetCaptions2.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndThatTheCopyIsUnregistered()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain()
                   Dim version As String = Nothing, registration As String = Nothing
                   Ui.Answer(Sub(dialog)
                                 Dim about = CType(dialog, PhotoCaptions.frmAbout)
                                 version = about.Label1.Text
                                 registration = about.LabelRegistration.Text
                                 Ui.Press("OK")(dialog)
                             End Sub)
                   main.AboutPhotoCaptionsToolStripMenuItem.PerformClick()

                   Assert.Equal("Photo Captions V1.2.3", version)
                   ' RegCode is a new Guid on each run, so the stored setting does not match it
                   ' and UpdateForm reports an unregistered copy.
                   Assert.StartsWith("Unregistered", registration)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheHelpPageIsBesideTheProgram()
        Ui.Run(Sub()
                   Dim main = Ui.StartMain()
                   Try
                       main.UsingPhotoCaptionsToolStripMenuItem.PerformClick()
                   Catch opening As ComponentModel.Win32Exception
                       ' Debian's Mono cannot open a document in the desktop's browser.
                   End Try
                   ' The click may throw, as caught above, so the test rests only on the help file
                   ' having been copied to help/help.htm under the program's base folder.
                   Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "help", "help.htm")))
               End Sub)
    End Sub
End Class
