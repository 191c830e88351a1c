''' <summary>
''' Tests for Form1 that drive it through FormDriver, which shows the form, records and closes each
''' message box, and answers the file dialog. Most tests set PathBox1 or raise drag events by
''' reflection, then click GoRun1. They then wait until GoRun1 is enabled again before checking the
''' channel labels, swatch, hex code and recorded messages. Test images come from
''' FormDriver.SaveImage, where every row repeats the given colours, so the per-channel averages
''' equal those of a single row. The last test instead starts the program under mono and inspects
''' the screen.
''' </summary>
Public Class Form1Tests
    ' In each row, red 255 + 0 + 1 = 256 and green 10 + 0 + 0 = 10 over three pixels: 85 and 3 after the floor, "03" after the pad.
    Private Shared ReadOnly Pixels As Color() = {Color.FromArgb(255, 10, 0), Color.Black, Color.FromArgb(1, 0, 0)}

    Private Shared Function SaveNotImage() As String
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, "not an image")
        Return path
    End Function

    <Fact>
    Public Sub CalculateShowsFlooredAverageAndPaddedCode()
        Using d As New FormDriver()
            d.Form.PathBox1.Text = FormDriver.SaveImage(Pixels)
            d.Form.GoRun1.PerformClick()
            d.WaitUntilIdle()
            ' Blue is 0 in all three pixels, and the code joins the two-digit hex of 85, 3 and 0
            ' as 55, 03 and 00.
            Assert.Equal({"85", "3", "0", "#550300"}, {d.Form.R1.Text, d.Form.G1.Text, d.Form.B1.Text, d.Form.code.Text})
            Assert.Equal(Color.FromArgb(85, 3, 0).ToArgb(), d.Form.ColorPic1.BackColor.ToArgb())
            Assert.Empty(d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub CalculateRejectsMissingPathAndNonImageWithoutStarting()
        ' The file exists but holds text, so it passes the path check and fails the image check.
        Dim notImage = SaveNotImage()
        Using d As New FormDriver()
            ' Appending ".gone" gives a missing path, so this click meets the path check and the
            ' next click meets the image check.
            d.Form.PathBox1.Text = notImage & ".gone"
            d.Form.GoRun1.PerformClick()
            d.Form.PathBox1.Text = notImage
            d.Form.GoRun1.PerformClick()
            Assert.Equal({"パスが無効です。", "イメージファイルを指定して下さい。"}, d.Messages)
            ' Neither rejection starts the worker, so GoRun1 stays enabled and code keeps
            ' "#000000".
            Assert.True(d.Form.GoRun1.Enabled)
            Assert.False(d.Form.BackgroundWorker.IsBusy)
            Assert.Equal("#000000", d.Form.code.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CopyPutsCodeOnClipboard()
        Using d As New FormDriver()
            ' Seeding the clipboard with other text shows that Button1 replaced it.
            Clipboard.SetText("before")
            d.Form.Button1.PerformClick()
            Assert.Equal(d.Form.code.Text, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub DropOfImageFileLoadsAndCalculates()
        Dim path = FormDriver.SaveImage(Pixels)
        Using d As New FormDriver()
            ' Plain text is not a file drop, so DragEnter leaves Effect at None, while the file
            ' drop below gets Copy.
            Dim text As New DragEventArgs(New DataObject(DataFormats.Text, "x"), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
            d.Raise("OnDragEnter", text)
            Assert.Equal(DragDropEffects.None, text.Effect)
            Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {path}), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
            d.Raise("OnDragEnter", drop)
            Assert.Equal(DragDropEffects.Copy, drop.Effect)
            ' A drop while a calculation runs is ignored, and that calculation ends as usual.
            d.Form.PathBox1.Text = FormDriver.SaveImage(Color.White)
            d.Form.GoRun1.PerformClick()
            d.Raise("OnDragDrop", drop)
            d.WaitUntilIdle()
            ' The all-white result shows that the drop raised during the calculation changed
            ' nothing.
            Assert.Equal("#FFFFFF", d.Form.code.Text)
            ' Once idle, the same drop sets the path, loads the image and calculates from Pixels.
            d.Raise("OnDragDrop", drop)
            d.WaitUntilIdle()
            Assert.Equal(path, d.Form.PathBox1.Text)
            Assert.NotNull(d.Form.MainPic1.Image)
            Assert.Equal("#550300", d.Form.code.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DropOfNonImageFileShowsErrorAndClearsPath()
        Dim notImage = SaveNotImage()
        Using d As New FormDriver()
            ' The drop is raised directly, with no DragEnter before it.
            d.Raise("OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {notImage}), 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy))
            Assert.Equal({"イメージファイルを指定して下さい。"}, d.Messages)
            Assert.Equal("", d.Form.PathBox1.Text)
            Assert.True(d.Form.GoRun1.Enabled)
            Assert.False(d.Form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub BrowseLoadsChosenImage()
        Using d As New FormDriver()
            d.ChosenFile = FormDriver.SaveImage(Pixels)
            d.Form.FileOpen1.PerformClick()
            Assert.Equal(d.ChosenFile, d.Form.PathBox1.Text)
            Assert.NotNull(d.Form.MainPic1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub FailedCalculationShowsErrorAndEnablesCalculate()
        Using d As New FormDriver()
            ' The worker reads the path from Form1.dats.pic; one that is gone makes it fail.
            GetType(Form1).GetNestedType("dats", BindingFlags.NonPublic).GetField("pic").SetValue(Nothing, IO.Path.GetTempFileName() & ".gone")
            ' GoRun1 is disabled first, so WaitUntilIdle, which stops once it is enabled, waits
            ' for the worker's completion to enable it.
            d.Form.GoRun1.Enabled = False
            d.Form.BackgroundWorker.RunWorkerAsync()
            d.WaitUntilIdle()
            Assert.Single(d.Messages)
            ' Only the fixed first line and its line break are compared, because text may follow
            ' them.
            Assert.StartsWith("不明なエラーが発生しました。" & vbNewLine, d.Messages(0))
            Assert.True(d.Form.GoRun1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithImageArgumentShowsImageAndAverage()
        ' Blue on the left half, green on the right: the average (0, 100, 127) shows only in the swatch.
        Dim halves = Enumerable.Repeat(Color.Blue, 8).Concat(Enumerable.Repeat(Color.FromArgb(0, 200, 0), 8)).ToArray()
        ' The image path is the only argument, so the program starts as it would from a shell.
        Dim program = Process.Start("mono", """" & GetType(Form1).Assembly.Location & """ """ & FormDriver.SaveImage(halves) & """")
        Try
            Dim blue = 0, average = 0
            Dim limit = DateTime.Now.AddSeconds(30)
            ' AndAlso binds tighter than OrElse, so polling ends when both counts pass or after 30
            ' seconds.
            Do Until blue > 1000 AndAlso average > 4000 OrElse DateTime.Now > limit
                Threading.Thread.Sleep(500)
                Using shot As New Bitmap(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
                    Graphics.FromImage(shot).CopyFromScreen(0, 0, 0, 0, shot.Size)
                    ' Index i maps to column i Mod width and row i \ width, covering every screen
                    ' pixel once.
                    Dim colours = Enumerable.Range(0, shot.Width * shot.Height).Select(Function(i) shot.GetPixel(i Mod shot.Width, i \ shot.Width).ToArgb()).ToArray()
                    blue = colours.Count(Function(c) c = Color.Blue.ToArgb())
                    ' Each row holds eight pixels of blue 255 among sixteen, so 127.5 is floored
                    ' to 127, and eight of green 200 give 100.
                    average = colours.Count(Function(c) c = Color.FromArgb(0, 100, 127).ToArgb())
                End Using
            Loop
            ' Rechecked because the loop may have ended on the time limit.
            Assert.True(blue > 1000 AndAlso average > 4000, $"{blue} pixels of the image's blue and {average} of its average on screen")
            Assert.False(program.HasExited)
        Finally
            ' Runs even when an assertion fails, so the started program never outlives the test.
            program.Kill()
        End Try
    End Sub
End Class
