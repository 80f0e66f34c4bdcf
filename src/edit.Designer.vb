<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(edit))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lst_Question_List = New System.Windows.Forms.ListView()
        Me.Combo_Question_Title = New System.Windows.Forms.ComboBox()
        Me.Picture_Image = New System.Windows.Forms.PictureBox()
        Me.Text_Question = New System.Windows.Forms.TextBox()
        Me.Text_Answer1 = New System.Windows.Forms.TextBox()
        Me.Text_Answer2 = New System.Windows.Forms.TextBox()
        Me.Text_Answer3 = New System.Windows.Forms.TextBox()
        Me.Text_Answer4 = New System.Windows.Forms.TextBox()
        Me.Button_Add_Title = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text_Question_No = New System.Windows.Forms.TextBox()
        Me.Text_Mode = New System.Windows.Forms.TextBox()
        Me.Button_LoadImage = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button_Save = New System.Windows.Forms.Button()
        Me.Button_Delete = New System.Windows.Forms.Button()
        Me.Txt_Image_Path = New System.Windows.Forms.TextBox()
        Me.Text_Question_Byte = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Text_Answer1_Byte = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Text_Answer2_Byte = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Text_Answer3_Byte = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Text_Answer4_Byte = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Button_DeleteImage = New System.Windows.Forms.Button()
        Me.Button_Del_Title = New System.Windows.Forms.Button()
        Me.Button_Clear = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_Passwd = New System.Windows.Forms.TextBox()
        Me.Btn_PassSave = New System.Windows.Forms.Button()
        CType(Me.Picture_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "↓問題タイトルを選択して下さい。"
        '
        'Lst_Question_List
        '
        Me.Lst_Question_List.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lst_Question_List.FullRowSelect = True
        Me.Lst_Question_List.GridLines = True
        Me.Lst_Question_List.HideSelection = False
        Me.Lst_Question_List.Location = New System.Drawing.Point(12, 56)
        Me.Lst_Question_List.MultiSelect = False
        Me.Lst_Question_List.Name = "Lst_Question_List"
        Me.Lst_Question_List.Size = New System.Drawing.Size(604, 152)
        Me.Lst_Question_List.TabIndex = 1
        Me.Lst_Question_List.UseCompatibleStateImageBehavior = False
        Me.Lst_Question_List.View = System.Windows.Forms.View.Details
        '
        'Combo_Question_Title
        '
        Me.Combo_Question_Title.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo_Question_Title.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Combo_Question_Title.FormattingEnabled = True
        Me.Combo_Question_Title.Location = New System.Drawing.Point(12, 28)
        Me.Combo_Question_Title.Name = "Combo_Question_Title"
        Me.Combo_Question_Title.Size = New System.Drawing.Size(452, 23)
        Me.Combo_Question_Title.TabIndex = 2
        '
        'Picture_Image
        '
        Me.Picture_Image.BackColor = System.Drawing.Color.Transparent
        Me.Picture_Image.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture_Image.Location = New System.Drawing.Point(12, 232)
        Me.Picture_Image.Name = "Picture_Image"
        Me.Picture_Image.Size = New System.Drawing.Size(144, 144)
        Me.Picture_Image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture_Image.TabIndex = 8
        Me.Picture_Image.TabStop = False
        '
        'Text_Question
        '
        Me.Text_Question.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Text_Question.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Question.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Text_Question.Location = New System.Drawing.Point(160, 232)
        Me.Text_Question.Multiline = True
        Me.Text_Question.Name = "Text_Question"
        Me.Text_Question.Size = New System.Drawing.Size(456, 120)
        Me.Text_Question.TabIndex = 9
        Me.Text_Question.Text = resources.GetString("Text_Question.Text")
        '
        'Text_Answer1
        '
        Me.Text_Answer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text_Answer1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Answer1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Text_Answer1.Location = New System.Drawing.Point(76, 380)
        Me.Text_Answer1.Multiline = True
        Me.Text_Answer1.Name = "Text_Answer1"
        Me.Text_Answer1.Size = New System.Drawing.Size(540, 32)
        Me.Text_Answer1.TabIndex = 10
        Me.Text_Answer1.Text = "０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "８９０１２３４５６７８９０１２３４５６７８９０１" & _
            "２３４５６７８９０１２３４５"
        '
        'Text_Answer2
        '
        Me.Text_Answer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Text_Answer2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Answer2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Text_Answer2.Location = New System.Drawing.Point(76, 412)
        Me.Text_Answer2.Multiline = True
        Me.Text_Answer2.Name = "Text_Answer2"
        Me.Text_Answer2.Size = New System.Drawing.Size(540, 32)
        Me.Text_Answer2.TabIndex = 11
        Me.Text_Answer2.Text = "０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "８９０１２３４５６７８９０１２３４５６７８９０１" & _
            "２３４５６７８９０１２３４５"
        '
        'Text_Answer3
        '
        Me.Text_Answer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Text_Answer3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Answer3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Text_Answer3.Location = New System.Drawing.Point(76, 444)
        Me.Text_Answer3.Multiline = True
        Me.Text_Answer3.Name = "Text_Answer3"
        Me.Text_Answer3.Size = New System.Drawing.Size(540, 32)
        Me.Text_Answer3.TabIndex = 12
        Me.Text_Answer3.Text = "０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "８９０１２３４５６７８９０１２３４５６７８９０１" & _
            "２３４５６７８９０１２３４５"
        '
        'Text_Answer4
        '
        Me.Text_Answer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Text_Answer4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Answer4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Text_Answer4.Location = New System.Drawing.Point(76, 476)
        Me.Text_Answer4.Multiline = True
        Me.Text_Answer4.Name = "Text_Answer4"
        Me.Text_Answer4.Size = New System.Drawing.Size(540, 32)
        Me.Text_Answer4.TabIndex = 13
        Me.Text_Answer4.Text = "０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "８９０１２３４５６７８９０１２３４５６７８９０１" & _
            "２３４５６７８９０１２３４５"
        '
        'Button_Add_Title
        '
        Me.Button_Add_Title.Location = New System.Drawing.Point(468, 28)
        Me.Button_Add_Title.Name = "Button_Add_Title"
        Me.Button_Add_Title.Size = New System.Drawing.Size(72, 24)
        Me.Button_Add_Title.TabIndex = 14
        Me.Button_Add_Title.Text = "新規追加"
        Me.Button_Add_Title.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 216)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 12)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "イメージ画像："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(160, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 12)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "問題文： 問題番号＝"
        '
        'Text_Question_No
        '
        Me.Text_Question_No.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Text_Question_No.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Question_No.ForeColor = System.Drawing.Color.Red
        Me.Text_Question_No.Location = New System.Drawing.Point(268, 212)
        Me.Text_Question_No.Name = "Text_Question_No"
        Me.Text_Question_No.ReadOnly = True
        Me.Text_Question_No.Size = New System.Drawing.Size(40, 19)
        Me.Text_Question_No.TabIndex = 17
        Me.Text_Question_No.Text = "99999"
        Me.Text_Question_No.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_Mode
        '
        Me.Text_Mode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Text_Mode.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Mode.ForeColor = System.Drawing.Color.Blue
        Me.Text_Mode.Location = New System.Drawing.Point(308, 212)
        Me.Text_Mode.Name = "Text_Mode"
        Me.Text_Mode.ReadOnly = True
        Me.Text_Mode.Size = New System.Drawing.Size(40, 19)
        Me.Text_Mode.TabIndex = 18
        Me.Text_Mode.Text = "[新規]"
        Me.Text_Mode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_LoadImage
        '
        Me.Button_LoadImage.Enabled = False
        Me.Button_LoadImage.Location = New System.Drawing.Point(160, 352)
        Me.Button_LoadImage.Name = "Button_LoadImage"
        Me.Button_LoadImage.Size = New System.Drawing.Size(108, 24)
        Me.Button_LoadImage.TabIndex = 19
        Me.Button_LoadImage.Text = "イメージを取り込み"
        Me.Button_LoadImage.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(12, 384)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "正解"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(12, 416)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "不正解１"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(12, 448)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "不正解２"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(12, 480)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "不正解３"
        '
        'Button_Save
        '
        Me.Button_Save.Enabled = False
        Me.Button_Save.ForeColor = System.Drawing.Color.Red
        Me.Button_Save.Location = New System.Drawing.Point(528, 516)
        Me.Button_Save.Name = "Button_Save"
        Me.Button_Save.Size = New System.Drawing.Size(88, 28)
        Me.Button_Save.TabIndex = 24
        Me.Button_Save.Text = "登録"
        Me.Button_Save.UseVisualStyleBackColor = True
        '
        'Button_Delete
        '
        Me.Button_Delete.Enabled = False
        Me.Button_Delete.ForeColor = System.Drawing.Color.Black
        Me.Button_Delete.Location = New System.Drawing.Point(436, 516)
        Me.Button_Delete.Name = "Button_Delete"
        Me.Button_Delete.Size = New System.Drawing.Size(88, 28)
        Me.Button_Delete.TabIndex = 25
        Me.Button_Delete.Text = "削除"
        Me.Button_Delete.UseVisualStyleBackColor = True
        '
        'Txt_Image_Path
        '
        Me.Txt_Image_Path.Location = New System.Drawing.Point(12, 556)
        Me.Txt_Image_Path.Name = "Txt_Image_Path"
        Me.Txt_Image_Path.ReadOnly = True
        Me.Txt_Image_Path.Size = New System.Drawing.Size(604, 19)
        Me.Txt_Image_Path.TabIndex = 26
        '
        'Text_Question_Byte
        '
        Me.Text_Question_Byte.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Text_Question_Byte.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Question_Byte.ForeColor = System.Drawing.Color.Black
        Me.Text_Question_Byte.Location = New System.Drawing.Point(508, 212)
        Me.Text_Question_Byte.Name = "Text_Question_Byte"
        Me.Text_Question_Byte.ReadOnly = True
        Me.Text_Question_Byte.Size = New System.Drawing.Size(28, 19)
        Me.Text_Question_Byte.TabIndex = 27
        Me.Text_Question_Byte.Text = "999"
        Me.Text_Question_Byte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.Text_Question_Byte, "392バイトまで")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(532, 216)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 12)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Byte/392 Byte"
        '
        'Text_Answer1_Byte
        '
        Me.Text_Answer1_Byte.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Text_Answer1_Byte.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Answer1_Byte.ForeColor = System.Drawing.Color.Black
        Me.Text_Answer1_Byte.Location = New System.Drawing.Point(8, 396)
        Me.Text_Answer1_Byte.Name = "Text_Answer1_Byte"
        Me.Text_Answer1_Byte.ReadOnly = True
        Me.Text_Answer1_Byte.Size = New System.Drawing.Size(28, 19)
        Me.Text_Answer1_Byte.TabIndex = 29
        Me.Text_Answer1_Byte.Text = "999"
        Me.Text_Answer1_Byte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.Text_Answer1_Byte, "152バイトまで")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 400)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Byte"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(36, 432)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Byte"
        '
        'Text_Answer2_Byte
        '
        Me.Text_Answer2_Byte.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Text_Answer2_Byte.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Answer2_Byte.ForeColor = System.Drawing.Color.Black
        Me.Text_Answer2_Byte.Location = New System.Drawing.Point(8, 428)
        Me.Text_Answer2_Byte.Name = "Text_Answer2_Byte"
        Me.Text_Answer2_Byte.ReadOnly = True
        Me.Text_Answer2_Byte.Size = New System.Drawing.Size(28, 19)
        Me.Text_Answer2_Byte.TabIndex = 31
        Me.Text_Answer2_Byte.Text = "999"
        Me.Text_Answer2_Byte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.Text_Answer2_Byte, "152バイトまで")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(36, 464)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Byte"
        '
        'Text_Answer3_Byte
        '
        Me.Text_Answer3_Byte.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Text_Answer3_Byte.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Answer3_Byte.ForeColor = System.Drawing.Color.Black
        Me.Text_Answer3_Byte.Location = New System.Drawing.Point(8, 460)
        Me.Text_Answer3_Byte.Name = "Text_Answer3_Byte"
        Me.Text_Answer3_Byte.ReadOnly = True
        Me.Text_Answer3_Byte.Size = New System.Drawing.Size(28, 19)
        Me.Text_Answer3_Byte.TabIndex = 33
        Me.Text_Answer3_Byte.Text = "999"
        Me.Text_Answer3_Byte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.Text_Answer3_Byte, "152バイトまで")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(36, 496)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 12)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Byte"
        '
        'Text_Answer4_Byte
        '
        Me.Text_Answer4_Byte.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Text_Answer4_Byte.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Text_Answer4_Byte.ForeColor = System.Drawing.Color.Black
        Me.Text_Answer4_Byte.Location = New System.Drawing.Point(8, 492)
        Me.Text_Answer4_Byte.Name = "Text_Answer4_Byte"
        Me.Text_Answer4_Byte.ReadOnly = True
        Me.Text_Answer4_Byte.Size = New System.Drawing.Size(28, 19)
        Me.Text_Answer4_Byte.TabIndex = 35
        Me.Text_Answer4_Byte.Text = "999"
        Me.Text_Answer4_Byte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.Text_Answer4_Byte, "152バイトまで")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button_DeleteImage
        '
        Me.Button_DeleteImage.Enabled = False
        Me.Button_DeleteImage.Location = New System.Drawing.Point(268, 352)
        Me.Button_DeleteImage.Name = "Button_DeleteImage"
        Me.Button_DeleteImage.Size = New System.Drawing.Size(108, 24)
        Me.Button_DeleteImage.TabIndex = 37
        Me.Button_DeleteImage.Text = "イメージの解除"
        Me.Button_DeleteImage.UseVisualStyleBackColor = True
        '
        'Button_Del_Title
        '
        Me.Button_Del_Title.Enabled = False
        Me.Button_Del_Title.Location = New System.Drawing.Point(544, 28)
        Me.Button_Del_Title.Name = "Button_Del_Title"
        Me.Button_Del_Title.Size = New System.Drawing.Size(72, 24)
        Me.Button_Del_Title.TabIndex = 38
        Me.Button_Del_Title.Text = "全削除"
        Me.Button_Del_Title.UseVisualStyleBackColor = True
        '
        'Button_Clear
        '
        Me.Button_Clear.Enabled = False
        Me.Button_Clear.Location = New System.Drawing.Point(8, 516)
        Me.Button_Clear.Name = "Button_Clear"
        Me.Button_Clear.Size = New System.Drawing.Size(88, 28)
        Me.Button_Clear.TabIndex = 39
        Me.Button_Clear.Text = "入力クリア"
        Me.Button_Clear.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(104, 520)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(138, 24)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "エディタ表示・ランキングクリア" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "パスワード"
        '
        'Txt_Passwd
        '
        Me.Txt_Passwd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Txt_Passwd.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Txt_Passwd.Location = New System.Drawing.Point(244, 520)
        Me.Txt_Passwd.MaxLength = 10
        Me.Txt_Passwd.Name = "Txt_Passwd"
        Me.Txt_Passwd.Size = New System.Drawing.Size(96, 19)
        Me.Txt_Passwd.TabIndex = 41
        '
        'Btn_PassSave
        '
        Me.Btn_PassSave.Location = New System.Drawing.Point(340, 520)
        Me.Btn_PassSave.Name = "Btn_PassSave"
        Me.Btn_PassSave.Size = New System.Drawing.Size(40, 20)
        Me.Btn_PassSave.TabIndex = 42
        Me.Btn_PassSave.Text = "登録"
        Me.Btn_PassSave.UseVisualStyleBackColor = True
        '
        'edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 550)
        Me.Controls.Add(Me.Btn_PassSave)
        Me.Controls.Add(Me.Txt_Passwd)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Button_Clear)
        Me.Controls.Add(Me.Button_Del_Title)
        Me.Controls.Add(Me.Button_DeleteImage)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Text_Answer4_Byte)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Text_Answer3_Byte)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Text_Answer2_Byte)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Text_Answer1_Byte)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Text_Question_Byte)
        Me.Controls.Add(Me.Txt_Image_Path)
        Me.Controls.Add(Me.Button_Delete)
        Me.Controls.Add(Me.Button_Save)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button_LoadImage)
        Me.Controls.Add(Me.Text_Mode)
        Me.Controls.Add(Me.Text_Question_No)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button_Add_Title)
        Me.Controls.Add(Me.Text_Answer4)
        Me.Controls.Add(Me.Text_Answer3)
        Me.Controls.Add(Me.Text_Answer2)
        Me.Controls.Add(Me.Text_Answer1)
        Me.Controls.Add(Me.Text_Question)
        Me.Controls.Add(Me.Picture_Image)
        Me.Controls.Add(Me.Combo_Question_Title)
        Me.Controls.Add(Me.Lst_Question_List)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QUIZ4 問題文エディタ"
        CType(Me.Picture_Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lst_Question_List As System.Windows.Forms.ListView
    Friend WithEvents Combo_Question_Title As System.Windows.Forms.ComboBox
    Friend WithEvents Picture_Image As System.Windows.Forms.PictureBox
    Friend WithEvents Text_Question As System.Windows.Forms.TextBox
    Friend WithEvents Text_Answer1 As System.Windows.Forms.TextBox
    Friend WithEvents Text_Answer2 As System.Windows.Forms.TextBox
    Friend WithEvents Text_Answer3 As System.Windows.Forms.TextBox
    Friend WithEvents Text_Answer4 As System.Windows.Forms.TextBox
    Friend WithEvents Button_Add_Title As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text_Question_No As System.Windows.Forms.TextBox
    Friend WithEvents Text_Mode As System.Windows.Forms.TextBox
    Friend WithEvents Button_LoadImage As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button_Save As System.Windows.Forms.Button
    Friend WithEvents Button_Delete As System.Windows.Forms.Button
    Friend WithEvents Txt_Image_Path As System.Windows.Forms.TextBox
    Friend WithEvents Text_Question_Byte As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Text_Answer1_Byte As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Text_Answer2_Byte As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Text_Answer3_Byte As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Text_Answer4_Byte As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button_DeleteImage As System.Windows.Forms.Button
    Friend WithEvents Button_Del_Title As System.Windows.Forms.Button
    Friend WithEvents Button_Clear As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt_Passwd As System.Windows.Forms.TextBox
    Friend WithEvents Btn_PassSave As System.Windows.Forms.Button
End Class
