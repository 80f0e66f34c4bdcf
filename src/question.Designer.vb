<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class question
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(question))
        Me.Label_Question = New System.Windows.Forms.Label()
        Me.Label_Question_Title = New System.Windows.Forms.Label()
        Me.Label_Answer1 = New System.Windows.Forms.Label()
        Me.Label_Answer2 = New System.Windows.Forms.Label()
        Me.Label_Answer3 = New System.Windows.Forms.Label()
        Me.Label_Answer4 = New System.Windows.Forms.Label()
        Me.Label_Question_No = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Picture_MaruBatu = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture_MaruBatu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Question
        '
        Me.Label_Question.BackColor = System.Drawing.Color.Transparent
        Me.Label_Question.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Question.ForeColor = System.Drawing.Color.Yellow
        Me.Label_Question.Location = New System.Drawing.Point(184, 104)
        Me.Label_Question.Name = "Label_Question"
        Me.Label_Question.Size = New System.Drawing.Size(492, 120)
        Me.Label_Question.TabIndex = 0
        '
        'Label_Question_Title
        '
        Me.Label_Question_Title.BackColor = System.Drawing.Color.Transparent
        Me.Label_Question_Title.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Question_Title.Location = New System.Drawing.Point(20, 28)
        Me.Label_Question_Title.Name = "Label_Question_Title"
        Me.Label_Question_Title.Size = New System.Drawing.Size(480, 28)
        Me.Label_Question_Title.TabIndex = 1
        Me.Label_Question_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Answer1
        '
        Me.Label_Answer1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Answer1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Answer1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Answer1.Location = New System.Drawing.Point(16, 240)
        Me.Label_Answer1.Name = "Label_Answer1"
        Me.Label_Answer1.Size = New System.Drawing.Size(668, 44)
        Me.Label_Answer1.TabIndex = 2
        Me.Label_Answer1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Answer2
        '
        Me.Label_Answer2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Answer2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Answer2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Answer2.Location = New System.Drawing.Point(16, 288)
        Me.Label_Answer2.Name = "Label_Answer2"
        Me.Label_Answer2.Size = New System.Drawing.Size(668, 44)
        Me.Label_Answer2.TabIndex = 3
        Me.Label_Answer2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Answer3
        '
        Me.Label_Answer3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Answer3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Answer3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Answer3.Location = New System.Drawing.Point(16, 336)
        Me.Label_Answer3.Name = "Label_Answer3"
        Me.Label_Answer3.Size = New System.Drawing.Size(668, 44)
        Me.Label_Answer3.TabIndex = 4
        Me.Label_Answer3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Answer4
        '
        Me.Label_Answer4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Answer4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Answer4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Answer4.Location = New System.Drawing.Point(16, 388)
        Me.Label_Answer4.Name = "Label_Answer4"
        Me.Label_Answer4.Size = New System.Drawing.Size(668, 44)
        Me.Label_Answer4.TabIndex = 5
        Me.Label_Answer4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Question_No
        '
        Me.Label_Question_No.BackColor = System.Drawing.Color.Transparent
        Me.Label_Question_No.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Question_No.ForeColor = System.Drawing.Color.Yellow
        Me.Label_Question_No.Location = New System.Drawing.Point(184, 80)
        Me.Label_Question_No.Name = "Label_Question_No"
        Me.Label_Question_No.Size = New System.Drawing.Size(492, 20)
        Me.Label_Question_No.TabIndex = 6
        Me.Label_Question_No.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(20, 80)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(144, 144)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Picture_MaruBatu
        '
        Me.Picture_MaruBatu.BackColor = System.Drawing.Color.Transparent
        Me.Picture_MaruBatu.Image = Global.quiz4.My.Resources.Resources.batu
        Me.Picture_MaruBatu.Location = New System.Drawing.Point(368, 104)
        Me.Picture_MaruBatu.Name = "Picture_MaruBatu"
        Me.Picture_MaruBatu.Size = New System.Drawing.Size(120, 120)
        Me.Picture_MaruBatu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture_MaruBatu.TabIndex = 10
        Me.Picture_MaruBatu.TabStop = False
        Me.Picture_MaruBatu.Visible = False
        '
        'Timer1
        '
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 452)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(676, 20)
        Me.ProgressBar1.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 436)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "制限時間"
        '
        'question
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(701, 479)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Picture_MaruBatu)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label_Question_No)
        Me.Controls.Add(Me.Label_Answer4)
        Me.Controls.Add(Me.Label_Answer3)
        Me.Controls.Add(Me.Label_Answer2)
        Me.Controls.Add(Me.Label_Answer1)
        Me.Controls.Add(Me.Label_Question_Title)
        Me.Controls.Add(Me.Label_Question)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "question"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUIZ4"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_MaruBatu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_Question As System.Windows.Forms.Label
    Friend WithEvents Label_Question_Title As System.Windows.Forms.Label
    Friend WithEvents Label_Answer1 As System.Windows.Forms.Label
    Friend WithEvents Label_Answer2 As System.Windows.Forms.Label
    Friend WithEvents Label_Answer3 As System.Windows.Forms.Label
    Friend WithEvents Label_Answer4 As System.Windows.Forms.Label
    Friend WithEvents Label_Question_No As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture_MaruBatu As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
