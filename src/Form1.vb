''' <summary>
''' Finds the average colour of an image file and shows it as decimal RGB values, a hex code and a
''' swatch. A path comes from the open dialog, a drag-and-drop or the first command-line argument.
''' set_path loads the path into the preview, and PicAverage checks that the file decodes as a
''' bitmap, stores the path in the shared dats fields and starts the background worker. DoWork
''' writes its results back into dats, and RunWorkerCompleted reads them on the UI thread. The run
''' button stays disabled from start to completion.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' The fields are Shared, so the worker and the completion handler exchange data through the
    ''' type itself rather than through the worker's arguments.
    ''' </summary>
    Private Structure dats
        Shared code As String
        Shared r As Integer
        Shared g As Integer
        Shared b As Integer
        Shared pic As String
    End Structure
    Private Sub FileOpen1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileOpen1.Click
        If Me.OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.set_path(Me.OpenFileDialog.FileName)
        End If
        Me.OpenFileDialog.Dispose()
    End Sub

    Private Sub GoRun1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoRun1.Click
        Call Me.PicAverage(PathBox1.Text)
    End Sub

    Private Sub PicAverage(ByVal Pic As String)
        If Not System.IO.File.Exists(Pic) Then
            MsgBox("パスが無効です。", MsgBoxStyle.Critical, "Error")
            Return
        End If

        Try
            ' The bitmap is opened only to prove that the file decodes as an image. An
            ' ArgumentException stops here, before the worker starts.
            Dim BMP = New Bitmap(Pic)
            BMP.Dispose()
        Catch ex As ArgumentException
            MsgBox("イメージファイルを指定して下さい。", MsgBoxStyle.Critical, "Error")
            Return
        End Try

        Form1.dats.pic = Pic
        ' The cursor and button are restored in RunWorkerCompleted.
        Me.Cursor = Cursors.WaitCursor
        GoRun1.Enabled = False
        BackgroundWorker.RunWorkerAsync()
    End Sub

    Private Function set_path(ByVal path As String) As Boolean

        ' A missing file returns False without a message, and callers then skip PicAverage.
        If System.IO.File.Exists(path) Then
            PathBox1.Text = path
            Try
                ' Clearing the image first means a failed Load leaves the preview empty instead of
                ' showing the previous file.
                MainPic1.Image = Nothing
                MainPic1.ImageLocation = PathBox1.Text
                MainPic1.Load()
                Return True
            Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is OutOfMemoryException
                MsgBox("イメージファイルを指定して下さい。", MsgBoxStyle.Critical, "Error")
                PathBox1.Text = ""
                Return False
            End Try
        Else
            Return False
        End If


    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Clipboard.SetText(code.Text)
    End Sub

    Private Sub Form1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' Only the first dropped file is used. A drop while a calculation runs is ignored.
        If Not BackgroundWorker.IsBusy AndAlso set_path(e.Data.GetData(DataFormats.FileDrop)(0)) Then
            PicAverage(PathBox1.Text)
        End If
    End Sub

    Private Sub Form1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 is the program's own path, so index 1 is the first user argument.
        If Environment.GetCommandLineArgs.Count > 1 Then
            If set_path(Environment.GetCommandLineArgs(1)) Then
                PicAverage(PathBox1.Text)
            End If
        End If
    End Sub

    Private Sub BackgroundWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker.DoWork
        ' ULong holds large sums. Each channel adds at most 255 per pixel, so a 10000×10000 image
        ' can reach 25.5 billion, which is beyond Integer.
        Dim pR As ULong
        Dim pG As ULong
        Dim pB As ULong
        Try
            Dim cR As System.Drawing.Color
            Dim BMP = New Bitmap(Form1.dats.pic)

            Dim kR As String
            Dim kG As String
            Dim kB As String

            For iH As Integer = 0 To BMP.Size.Height - 1
                For iW As Integer = 0 To BMP.Size.Width - 1
                    cR = BMP.GetPixel(iW, iH)
                    pR += cR.R
                    pG += cR.G
                    pB += cR.B

                Next
            Next

            ' Integer division truncates twice, which equals flooring by the pixel count. For
            ' example, a red sum of 767 over a 3×1 image gives 255.
            pR = pR \ BMP.Size.Width \ BMP.Size.Height
            pG = pG \ BMP.Size.Width \ BMP.Size.Height
            pB = pB \ BMP.Size.Width \ BMP.Size.Height

            BMP.Dispose()


            Form1.dats.r = pR
            Form1.dats.g = pG
            Form1.dats.b = pB

            ' Hex(10) gives "A", so padding keeps every channel at two digits. R=10, G=255, B=0
            ' becomes "#0AFF00".
            kR = Hex(pR)
            If Len(kR) = 1 Then
                kR = "0" & kR
            End If

            kG = Hex(pG)
            If Len(kG) = 1 Then
                kG = "0" & kG
            End If

            kB = Hex(pB)
            If Len(kB) = 1 Then
                kB = "0" & kB
            End If

            Form1.dats.code = "#" & kR & kG & kB

            ' 0 marks success. On failure the exception message becomes the result, which the
            ' completion handler displays.
            e.Result = 0
        Catch ex As Exception
            e.Result = ex.Message
        End Try
    End Sub

    Private Sub BackgroundWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker.RunWorkerCompleted
        Me.Cursor = Cursors.Default
        ' A message string never equals the boxed 0, so any failure takes the Else branch.
        If e.Result.Equals(0) Then
            R1.Text = Form1.dats.r
            G1.Text = Form1.dats.g
            B1.Text = Form1.dats.b
            code.Text = Form1.dats.code
            ColorPic1.BackColor = Color.FromArgb(R1.Text, G1.Text, B1.Text)
        Else
            MsgBox("不明なエラーが発生しました。" & vbNewLine & e.Result, MsgBoxStyle.Critical, "Error")
        End If
        ' The button is re-enabled on both success and failure.
        GoRun1.Enabled = True
    End Sub
End Class
