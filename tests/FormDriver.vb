''' <summary>
''' Shows Form1 as the program does and answers the modal windows it opens: each message box is
''' recorded in <see cref="Messages"/> and closed, and Mono's file dialog is given <see cref="ChosenFile"/>.
''' </summary>
Friend Class FormDriver
    Implements IDisposable

    Public ReadOnly Form As New Form1()
    Public ReadOnly Messages As New List(Of String)
    Public ChosenFile As String
    Private WithEvents Answerer As New Timer With {.Interval = 50}

    Public Sub New()
        Answerer.Start()
        Form.Show()
        ' Under the test runner, Form1_Load meets the runner's own first argument, which is no image.
        WaitUntilIdle()
        Messages.Clear()
    End Sub

    ''' <summary>Pumps messages until 計算(C) is enabled, i.e. no calculation is running.</summary>
    Public Sub WaitUntilIdle()
        Dim limit = DateTime.Now.AddSeconds(30)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop Until Form.GoRun1.Enabled OrElse DateTime.Now > limit
    End Sub

    Public Sub Raise(eventMethod As String, e As DragEventArgs)
        GetType(Form).GetMethod(eventMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, {e})
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles Answerer.Tick
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If open.GetType().Name = "MessageBoxForm" Then
                Messages.Add(open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open))
                open.Close()
            End If
        Next
        Dim dialog = Field(Form.OpenFileDialog, "form")
        If ChosenFile IsNot Nothing AndAlso dialog IsNot Nothing AndAlso dialog.Visible Then
            Field(Form.OpenFileDialog, "fileNameComboBox").Text = ChosenFile
            Field(Form.OpenFileDialog, "openSaveButton").PerformClick()
        End If
    End Sub

    Private Shared Function Field(dialog As FileDialog, name As String) As Object
        Return GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
    End Function

    ''' <summary>Saves a square PNG whose every row holds the given pixels, and returns its path.</summary>
    Public Shared Function SaveImage(ParamArray pixels As Color()) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".png")
        Using bmp As New Bitmap(pixels.Length, pixels.Length)
            For i = 0 To pixels.Length * pixels.Length - 1
                bmp.SetPixel(i Mod pixels.Length, i \ pixels.Length, pixels(i Mod pixels.Length))
            Next
            bmp.Save(path, Imaging.ImageFormat.Png)
        End Using
        Return path
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Answerer.Dispose()
        Form.Close()
        Form.Dispose()
        Application.DoEvents()
    End Sub
End Class
