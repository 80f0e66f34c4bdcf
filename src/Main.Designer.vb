<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.Combo_Question_Title = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_Ranking = New System.Windows.Forms.Button()
        Me.Button_Start = New System.Windows.Forms.Button()
        Me.Button_Regist = New System.Windows.Forms.Button()
        Me.Button_Add = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Combo_Question_Title
        '
        Me.Combo_Question_Title.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Question_Title.FormattingEnabled = True
        Me.Combo_Question_Title.Location = New System.Drawing.Point(76, 184)
        Me.Combo_Question_Title.Name = "Combo_Question_Title"
        Me.Combo_Question_Title.Size = New System.Drawing.Size(364, 20)
        Me.Combo_Question_Title.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 188)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "問題選択："
        '
        'Button_Ranking
        '
        Me.Button_Ranking.Enabled = False
        Me.Button_Ranking.Location = New System.Drawing.Point(224, 216)
        Me.Button_Ranking.Name = "Button_Ranking"
        Me.Button_Ranking.Size = New System.Drawing.Size(108, 32)
        Me.Button_Ranking.TabIndex = 2
        Me.Button_Ranking.Text = "ランキング表示"
        Me.Button_Ranking.UseVisualStyleBackColor = True
        '
        'Button_Start
        '
        Me.Button_Start.Enabled = False
        Me.Button_Start.ForeColor = System.Drawing.Color.Red
        Me.Button_Start.Location = New System.Drawing.Point(332, 216)
        Me.Button_Start.Name = "Button_Start"
        Me.Button_Start.Size = New System.Drawing.Size(108, 32)
        Me.Button_Start.TabIndex = 3
        Me.Button_Start.Text = "開始"
        Me.Button_Start.UseVisualStyleBackColor = True
        '
        'Button_Regist
        '
        Me.Button_Regist.Location = New System.Drawing.Point(8, 216)
        Me.Button_Regist.Name = "Button_Regist"
        Me.Button_Regist.Size = New System.Drawing.Size(108, 32)
        Me.Button_Regist.TabIndex = 4
        Me.Button_Regist.Text = "解除キー入力"
        Me.Button_Regist.UseVisualStyleBackColor = True
        '
        'Button_Add
        '
        Me.Button_Add.Enabled = False
        Me.Button_Add.Location = New System.Drawing.Point(116, 216)
        Me.Button_Add.Name = "Button_Add"
        Me.Button_Add.Size = New System.Drawing.Size(108, 32)
        Me.Button_Add.TabIndex = 5
        Me.Button_Add.Text = "問題エディター"
        Me.Button_Add.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 252)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(452, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Copyright(c) Fenrerio. All Right Reserved."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.title
        Me.ClientSize = New System.Drawing.Size(454, 275)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button_Add)
        Me.Controls.Add(Me.Button_Regist)
        Me.Controls.Add(Me.Button_Start)
        Me.Controls.Add(Me.Button_Ranking)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Combo_Question_Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUIZ4 (Ver.1.01)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Combo_Question_Title As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button_Ranking As System.Windows.Forms.Button
    Friend WithEvents Button_Start As System.Windows.Forms.Button
    Friend WithEvents Button_Regist As System.Windows.Forms.Button
    Friend WithEvents Button_Add As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
