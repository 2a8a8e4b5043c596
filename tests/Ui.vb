<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on a UI thread of its own, so that it gets its own default form instances, and
''' answers the modal dialogs the program opens, in the order queued, as a user would.
''' </summary>
Friend Module Ui
    <ThreadStatic> Private Answers As Queue(Of Action(Of Form))
    <ThreadStatic> Private Answering As List(Of Form)
    <ThreadStatic> Private AnswerFailure As Exception
    <ThreadStatic> Private Folder As DirectoryInfo
    ReadOnly PhotoColor As Color = Color.FromArgb(40, 90, 160)

    Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim uiThread As New Thread(
            Sub()
                Answers = New Queue(Of Action(Of Form))
                Answering = New List(Of Form)
                Folder = Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "PhotoCaptions.Tests." & Guid.NewGuid().ToString("N")))
                Try
                    body()
                    If AnswerFailure IsNot Nothing Then ExceptionDispatchInfo.Capture(AnswerFailure).Throw()
                    Assert.True(Answers.Count = 0, Answers.Count & " dialog(s) never opened")
                Catch ex As Exception
                    failure = If(AnswerFailure, ex)
                Finally
                    For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                        open.Dispose()
                    Next
                    Folder.Delete(True)
                End Try
            End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        Assert.True(uiThread.Join(TimeSpan.FromMinutes(2)), "the UI thread hung; open: " & String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.Name & " " & f.Text)))
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Function PathFor(ByVal name As String) As String
        Return IO.Path.Combine(Folder.FullName, name)
    End Function

    ''' <summary>
    ''' A photo of one colour, made in the test folder, as JPEG or GIF by the name's extension.
    ''' </summary>
    Function MakePhoto(ByVal name As String, ByVal width As Integer, ByVal height As Integer) As String
        Dim path = PathFor(name)
        Using photo As New Bitmap(width, height), paint = Graphics.FromImage(photo)
            paint.Clear(PhotoColor)
            photo.Save(path, If(name.EndsWith(".gif"), Imaging.ImageFormat.Gif, Imaging.ImageFormat.Jpeg))
        End Using
        Return path
    End Function

    ''' <summary>
    ''' Starts the main window as the program does, past the About box, at a known size.
    ''' </summary>
    Function StartMain() As PhotoCaptions.Form1
        Answer(Press("OK"))
        Dim main = MyProject.Forms.Form1
        main.Show()
        main.WindowState = FormWindowState.Normal
        main.ClientSize = New Size(800, 600)
        Return main
    End Function

    Sub OpenPhoto(ByVal main As PhotoCaptions.Form1, ByVal path As String)
        Answer(PickFile(path))
        main.TSopenPhoto.PerformClick()
    End Sub

    ''' <summary>
    ''' Types the lines into Set Captions, the first one bold, and presses OK.
    ''' </summary>
    Sub SetCaptions(ByVal main As PhotoCaptions.Form1, ByVal ParamArray lines() As String)
        Answer(Sub(dialog)
                   Dim captions = CType(dialog, PhotoCaptions.frmGetCaptions)
                   For line = 1 To 5
                       captions.CaptionTextBox(line).Text = If(line <= lines.Length, lines(line - 1), "")
                   Next
                   captions.CheckBoxBold1.Checked = True
                   Click(captions.cmdOK)
               End Sub)
        main.TSsetCaptions2.PerformClick()
    End Sub

    ''' <summary>
    ''' Queues what the user does in the next modal dialog to open. Each answer has a timer of its
    ''' own, made here rather than in another timer's tick, so that an answer can be given inside
    ''' a dialog that an earlier answer opened.
    ''' </summary>
    Sub Answer(ByVal act As Action(Of Form))
        Answers.Enqueue(act)
        Dim poll As New System.Windows.Forms.Timer With {.Interval = 50}
        Dim seen As Form = Nothing
        AddHandler poll.Tick,
            Sub()
                If Answers.Peek() IsNot act Then Return
                Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not Answering.Contains(f))
                ' A dialog is answered once it has been up for a whole tick, so that it has settled.
                If dialog Is Nothing OrElse dialog IsNot seen Then
                    seen = dialog
                    Return
                End If
                poll.Stop()
                Answers.Dequeue()
                ' An answered dialog is passed over until it has closed: it was shown when answered,
                ' so the next change of its visibility is its closing.
                Answering.Add(dialog)
                Dim closed As EventHandler = Nothing
                closed = Sub()
                             Answering.Remove(dialog)
                             RemoveHandler dialog.VisibleChanged, closed
                         End Sub
                AddHandler dialog.VisibleChanged, closed
                Try
                    act(dialog)
                Catch ex As Exception
                    If AnswerFailure Is Nothing Then AnswerFailure = ex
                    dialog.DialogResult = DialogResult.Cancel
                End Try
            End Sub
        poll.Start()
    End Sub

    ''' <summary>
    ''' The first control under root, at any depth, of type T that passes the test.
    ''' </summary>
    Function Find(Of T As Control)(ByVal root As Control, Optional ByVal test As Func(Of T, Boolean) = Nothing) As T
        For Each child As Control In root.Controls
            Dim hit = TryCast(child, T)
            If hit IsNot Nothing AndAlso (test Is Nothing OrElse test(hit)) Then Return hit
            hit = Find(child, test)
            If hit IsNot Nothing Then Return hit
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Raises a mouse or click event on a control as the window system does, through its
    ''' protected On... method.
    ''' </summary>
    Sub Raise(ByVal target As Control, ByVal name As String, ByVal e As EventArgs)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Sub Click(ByVal target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(dialog) Click(Find(Of Button)(dialog, Function(b) b.Text = text))
    End Function

    ''' <summary>
    ''' Types the full path into the file dialog's name box and accepts it, once the dialog has had
    ''' time to draw its thumbnails: Mono's file dialog deadlocks when it is accepted while it is
    ''' still making them.
    ''' </summary>
    Function PickFile(ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim settle = Stopwatch.StartNew()
                   While settle.ElapsedMilliseconds < 500
                       Application.DoEvents()
                       Thread.Sleep(10)
                   End While
                   Find(Of ComboBox)(dialog, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Click(CType(dialog.AcceptButton, Button))
               End Sub
    End Function

    ''' <summary>
    ''' Clicks the colour dialog's swatch of that colour (Mono's swatches hold it in InternalColor),
    ''' then OK.
    ''' </summary>
    Function PickColor(ByVal wanted As Color) As Action(Of Form)
        Return Sub(dialog)
                   Click(Find(Of Control)(dialog, Function(c)
                                                      Dim swatch = c.GetType().GetProperty("InternalColor")
                                                      Return swatch IsNot Nothing AndAlso CType(swatch.GetValue(c), Color).ToArgb() = wanted.ToArgb()
                                                  End Function))
                   Press("OK")(dialog)
               End Sub
    End Function
End Module
