<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.AverageGroup1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.code = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ColorPic1 = New System.Windows.Forms.PictureBox()
        Me.B1 = New System.Windows.Forms.TextBox()
        Me.G1 = New System.Windows.Forms.TextBox()
        Me.R1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GoRun1 = New System.Windows.Forms.Button()
        Me.FileOpen1 = New System.Windows.Forms.Button()
        Me.PathBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MainPic1 = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.BackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.AverageGroup1.SuspendLayout()
        CType(Me.ColorPic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainPic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AverageGroup1
        '
        Me.AverageGroup1.Controls.Add(Me.Label12)
        Me.AverageGroup1.Controls.Add(Me.Button1)
        Me.AverageGroup1.Controls.Add(Me.Label10)
        Me.AverageGroup1.Controls.Add(Me.code)
        Me.AverageGroup1.Controls.Add(Me.Label6)
        Me.AverageGroup1.Controls.Add(Me.Label5)
        Me.AverageGroup1.Controls.Add(Me.ColorPic1)
        Me.AverageGroup1.Controls.Add(Me.B1)
        Me.AverageGroup1.Controls.Add(Me.G1)
        Me.AverageGroup1.Controls.Add(Me.R1)
        Me.AverageGroup1.Controls.Add(Me.Label4)
        Me.AverageGroup1.Controls.Add(Me.Label3)
        Me.AverageGroup1.Controls.Add(Me.Label2)
        Me.AverageGroup1.Controls.Add(Me.GoRun1)
        Me.AverageGroup1.Controls.Add(Me.FileOpen1)
        Me.AverageGroup1.Controls.Add(Me.PathBox1)
        Me.AverageGroup1.Controls.Add(Me.Label1)
        Me.AverageGroup1.Controls.Add(Me.MainPic1)
        Me.AverageGroup1.Location = New System.Drawing.Point(9, 5)
        Me.AverageGroup1.Margin = New System.Windows.Forms.Padding(2)
        Me.AverageGroup1.Name = "AverageGroup1"
        Me.AverageGroup1.Padding = New System.Windows.Forms.Padding(2)
        Me.AverageGroup1.Size = New System.Drawing.Size(342, 191)
        Me.AverageGroup1.TabIndex = 0
        Me.AverageGroup1.TabStop = False
        Me.AverageGroup1.Text = "平均計算"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 108)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(210, 12)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "RGB表色系 - 色を数値として表現します。"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(164, 157)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 21)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "コピー(&P)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 161)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 12)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "カラーコード:"
        '
        'code
        '
        Me.code.Location = New System.Drawing.Point(72, 158)
        Me.code.Margin = New System.Windows.Forms.Padding(2)
        Me.code.Name = "code"
        Me.code.ReadOnly = True
        Me.code.Size = New System.Drawing.Size(88, 19)
        Me.code.TabIndex = 20
        Me.code.Text = "#000000"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(0, 67)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(255, 24)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "[...]を押すと参照ダイアログを利用できます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "画像ファイルを指定したら、[計算(C)]を押し" & _
    "て下さい。"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(286, 88)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "↓"
        '
        'ColorPic1
        '
        Me.ColorPic1.BackColor = System.Drawing.Color.White
        Me.ColorPic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColorPic1.Location = New System.Drawing.Point(257, 108)
        Me.ColorPic1.Margin = New System.Windows.Forms.Padding(2)
        Me.ColorPic1.Name = "ColorPic1"
        Me.ColorPic1.Size = New System.Drawing.Size(76, 76)
        Me.ColorPic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ColorPic1.TabIndex = 11
        Me.ColorPic1.TabStop = False
        '
        'B1
        '
        Me.B1.Location = New System.Drawing.Point(191, 128)
        Me.B1.Margin = New System.Windows.Forms.Padding(2)
        Me.B1.Name = "B1"
        Me.B1.ReadOnly = True
        Me.B1.Size = New System.Drawing.Size(55, 19)
        Me.B1.TabIndex = 10
        Me.B1.Text = "0"
        '
        'G1
        '
        Me.G1.Location = New System.Drawing.Point(107, 128)
        Me.G1.Margin = New System.Windows.Forms.Padding(2)
        Me.G1.Name = "G1"
        Me.G1.ReadOnly = True
        Me.G1.Size = New System.Drawing.Size(55, 19)
        Me.G1.TabIndex = 9
        Me.G1.Text = "0"
        '
        'R1
        '
        Me.R1.Location = New System.Drawing.Point(29, 128)
        Me.R1.Margin = New System.Windows.Forms.Padding(2)
        Me.R1.Name = "R1"
        Me.R1.ReadOnly = True
        Me.R1.Size = New System.Drawing.Size(55, 19)
        Me.R1.TabIndex = 8
        Me.R1.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(172, 130)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "B:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Lime
        Me.Label3.Location = New System.Drawing.Point(88, 130)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "G:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(10, 130)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "R:"
        '
        'GoRun1
        '
        Me.GoRun1.Location = New System.Drawing.Point(102, 38)
        Me.GoRun1.Margin = New System.Windows.Forms.Padding(2)
        Me.GoRun1.Name = "GoRun1"
        Me.GoRun1.Size = New System.Drawing.Size(59, 21)
        Me.GoRun1.TabIndex = 4
        Me.GoRun1.Text = "計算(&C)"
        Me.GoRun1.UseVisualStyleBackColor = True
        '
        'FileOpen1
        '
        Me.FileOpen1.Location = New System.Drawing.Point(220, 16)
        Me.FileOpen1.Margin = New System.Windows.Forms.Padding(2)
        Me.FileOpen1.Name = "FileOpen1"
        Me.FileOpen1.Size = New System.Drawing.Size(20, 18)
        Me.FileOpen1.TabIndex = 3
        Me.FileOpen1.Text = "..."
        Me.FileOpen1.UseVisualStyleBackColor = True
        '
        'PathBox1
        '
        Me.PathBox1.Location = New System.Drawing.Point(38, 16)
        Me.PathBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.PathBox1.Name = "PathBox1"
        Me.PathBox1.Size = New System.Drawing.Size(178, 19)
        Me.PathBox1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Path:"
        '
        'MainPic1
        '
        Me.MainPic1.BackColor = System.Drawing.Color.White
        Me.MainPic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MainPic1.Location = New System.Drawing.Point(257, 8)
        Me.MainPic1.Margin = New System.Windows.Forms.Padding(2)
        Me.MainPic1.Name = "MainPic1"
        Me.MainPic1.Size = New System.Drawing.Size(76, 76)
        Me.MainPic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.MainPic1.TabIndex = 0
        Me.MainPic1.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 198)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 10, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(359, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(257, 17)
        Me.ToolStripStatusLabel2.Text = "※大きい画像だと計算に数分かかる場合があります。"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(75, 17)
        Me.ToolStripStatusLabel1.Text = "Version 1.0.1 "
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "png"
        Me.OpenFileDialog.Filter = "イメージファイル(*.png;*.jpg;*.bmp)|*.png;*jpg;*.bmp|すべてのファイル(*.*)|*.*"
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 220)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.AverageGroup1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "画像色平均計算ツール"
        Me.AverageGroup1.ResumeLayout(False)
        Me.AverageGroup1.PerformLayout()
        CType(Me.ColorPic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainPic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AverageGroup1 As System.Windows.Forms.GroupBox
    Friend WithEvents MainPic1 As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents B1 As System.Windows.Forms.TextBox
    Friend WithEvents G1 As System.Windows.Forms.TextBox
    Friend WithEvents R1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GoRun1 As System.Windows.Forms.Button
    Friend WithEvents FileOpen1 As System.Windows.Forms.Button
    Friend WithEvents PathBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ColorPic1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents code As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BackgroundWorker As System.ComponentModel.BackgroundWorker

End Class
