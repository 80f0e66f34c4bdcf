<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class best10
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(best10))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label_Name1 = New System.Windows.Forms.Label()
        Me.Label_point1 = New System.Windows.Forms.Label()
        Me.Label_Seikai1 = New System.Windows.Forms.Label()
        Me.Label_Seikai2 = New System.Windows.Forms.Label()
        Me.Label_point2 = New System.Windows.Forms.Label()
        Me.Label_Name2 = New System.Windows.Forms.Label()
        Me.Label_Seikai3 = New System.Windows.Forms.Label()
        Me.Label_point3 = New System.Windows.Forms.Label()
        Me.Label_Name3 = New System.Windows.Forms.Label()
        Me.Label_Seikai4 = New System.Windows.Forms.Label()
        Me.Label_point4 = New System.Windows.Forms.Label()
        Me.Label_Name4 = New System.Windows.Forms.Label()
        Me.Label_Seikai5 = New System.Windows.Forms.Label()
        Me.Label_point5 = New System.Windows.Forms.Label()
        Me.Label_Name5 = New System.Windows.Forms.Label()
        Me.Label_Seikai6 = New System.Windows.Forms.Label()
        Me.Label_point6 = New System.Windows.Forms.Label()
        Me.Label_Name6 = New System.Windows.Forms.Label()
        Me.Label_Seikai7 = New System.Windows.Forms.Label()
        Me.Label_point7 = New System.Windows.Forms.Label()
        Me.Label_Name7 = New System.Windows.Forms.Label()
        Me.Label_Seikai8 = New System.Windows.Forms.Label()
        Me.Label_point8 = New System.Windows.Forms.Label()
        Me.Label_Name8 = New System.Windows.Forms.Label()
        Me.Label_Seikai9 = New System.Windows.Forms.Label()
        Me.Label_point9 = New System.Windows.Forms.Label()
        Me.Label_Name9 = New System.Windows.Forms.Label()
        Me.Label_Seikai10 = New System.Windows.Forms.Label()
        Me.Label_point10 = New System.Windows.Forms.Label()
        Me.Label_Name10 = New System.Windows.Forms.Label()
        Me.Label_RankingClear = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(44, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "【１】"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(44, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "【２】"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(44, 180)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "【３】"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(44, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "【４】"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(44, 252)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "【５】"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(44, 288)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "【６】"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(44, 324)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "【７】"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(44, 360)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 15)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "【８】"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(44, 396)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 15)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "【９】"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(44, 432)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 15)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "【10】"
        '
        'Label_Name1
        '
        Me.Label_Name1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Name1.Location = New System.Drawing.Point(104, 108)
        Me.Label_Name1.Name = "Label_Name1"
        Me.Label_Name1.Size = New System.Drawing.Size(176, 16)
        Me.Label_Name1.TabIndex = 10
        Me.Label_Name1.Text = "012345678901234567890"
        '
        'Label_point1
        '
        Me.Label_point1.BackColor = System.Drawing.Color.Transparent
        Me.Label_point1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_point1.Location = New System.Drawing.Point(104, 124)
        Me.Label_point1.Name = "Label_point1"
        Me.Label_point1.Size = New System.Drawing.Size(80, 16)
        Me.Label_point1.TabIndex = 11
        Me.Label_point1.Text = "得点：999"
        '
        'Label_Seikai1
        '
        Me.Label_Seikai1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seikai1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Seikai1.Location = New System.Drawing.Point(188, 124)
        Me.Label_Seikai1.Name = "Label_Seikai1"
        Me.Label_Seikai1.Size = New System.Drawing.Size(92, 16)
        Me.Label_Seikai1.TabIndex = 12
        Me.Label_Seikai1.Text = "正解数：99"
        '
        'Label_Seikai2
        '
        Me.Label_Seikai2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seikai2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Seikai2.Location = New System.Drawing.Point(188, 160)
        Me.Label_Seikai2.Name = "Label_Seikai2"
        Me.Label_Seikai2.Size = New System.Drawing.Size(92, 16)
        Me.Label_Seikai2.TabIndex = 15
        Me.Label_Seikai2.Text = "正解数：99"
        '
        'Label_point2
        '
        Me.Label_point2.BackColor = System.Drawing.Color.Transparent
        Me.Label_point2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_point2.Location = New System.Drawing.Point(104, 160)
        Me.Label_point2.Name = "Label_point2"
        Me.Label_point2.Size = New System.Drawing.Size(80, 16)
        Me.Label_point2.TabIndex = 14
        Me.Label_point2.Text = "得点：999"
        '
        'Label_Name2
        '
        Me.Label_Name2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Name2.Location = New System.Drawing.Point(104, 144)
        Me.Label_Name2.Name = "Label_Name2"
        Me.Label_Name2.Size = New System.Drawing.Size(176, 16)
        Me.Label_Name2.TabIndex = 13
        Me.Label_Name2.Text = "Label16"
        '
        'Label_Seikai3
        '
        Me.Label_Seikai3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seikai3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Seikai3.Location = New System.Drawing.Point(188, 196)
        Me.Label_Seikai3.Name = "Label_Seikai3"
        Me.Label_Seikai3.Size = New System.Drawing.Size(92, 16)
        Me.Label_Seikai3.TabIndex = 18
        Me.Label_Seikai3.Text = "正解数：99"
        '
        'Label_point3
        '
        Me.Label_point3.BackColor = System.Drawing.Color.Transparent
        Me.Label_point3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_point3.Location = New System.Drawing.Point(104, 196)
        Me.Label_point3.Name = "Label_point3"
        Me.Label_point3.Size = New System.Drawing.Size(80, 16)
        Me.Label_point3.TabIndex = 17
        Me.Label_point3.Text = "得点：999"
        '
        'Label_Name3
        '
        Me.Label_Name3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Name3.Location = New System.Drawing.Point(104, 180)
        Me.Label_Name3.Name = "Label_Name3"
        Me.Label_Name3.Size = New System.Drawing.Size(176, 16)
        Me.Label_Name3.TabIndex = 16
        Me.Label_Name3.Text = "Label19"
        '
        'Label_Seikai4
        '
        Me.Label_Seikai4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seikai4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Seikai4.Location = New System.Drawing.Point(188, 232)
        Me.Label_Seikai4.Name = "Label_Seikai4"
        Me.Label_Seikai4.Size = New System.Drawing.Size(92, 16)
        Me.Label_Seikai4.TabIndex = 21
        Me.Label_Seikai4.Text = "正解数：99"
        '
        'Label_point4
        '
        Me.Label_point4.BackColor = System.Drawing.Color.Transparent
        Me.Label_point4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_point4.Location = New System.Drawing.Point(104, 232)
        Me.Label_point4.Name = "Label_point4"
        Me.Label_point4.Size = New System.Drawing.Size(80, 16)
        Me.Label_point4.TabIndex = 20
        Me.Label_point4.Text = "得点：999"
        '
        'Label_Name4
        '
        Me.Label_Name4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Name4.Location = New System.Drawing.Point(104, 216)
        Me.Label_Name4.Name = "Label_Name4"
        Me.Label_Name4.Size = New System.Drawing.Size(176, 16)
        Me.Label_Name4.TabIndex = 19
        Me.Label_Name4.Text = "Label22"
        '
        'Label_Seikai5
        '
        Me.Label_Seikai5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seikai5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Seikai5.Location = New System.Drawing.Point(188, 268)
        Me.Label_Seikai5.Name = "Label_Seikai5"
        Me.Label_Seikai5.Size = New System.Drawing.Size(92, 16)
        Me.Label_Seikai5.TabIndex = 24
        Me.Label_Seikai5.Text = "正解数：99"
        '
        'Label_point5
        '
        Me.Label_point5.BackColor = System.Drawing.Color.Transparent
        Me.Label_point5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_point5.Location = New System.Drawing.Point(104, 268)
        Me.Label_point5.Name = "Label_point5"
        Me.Label_point5.Size = New System.Drawing.Size(80, 16)
        Me.Label_point5.TabIndex = 23
        Me.Label_point5.Text = "得点：999"
        '
        'Label_Name5
        '
        Me.Label_Name5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Name5.Location = New System.Drawing.Point(104, 252)
        Me.Label_Name5.Name = "Label_Name5"
        Me.Label_Name5.Size = New System.Drawing.Size(176, 16)
        Me.Label_Name5.TabIndex = 22
        Me.Label_Name5.Text = "Label25"
        '
        'Label_Seikai6
        '
        Me.Label_Seikai6.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seikai6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Seikai6.Location = New System.Drawing.Point(188, 304)
        Me.Label_Seikai6.Name = "Label_Seikai6"
        Me.Label_Seikai6.Size = New System.Drawing.Size(92, 16)
        Me.Label_Seikai6.TabIndex = 27
        Me.Label_Seikai6.Text = "正解数：99"
        '
        'Label_point6
        '
        Me.Label_point6.BackColor = System.Drawing.Color.Transparent
        Me.Label_point6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_point6.Location = New System.Drawing.Point(104, 304)
        Me.Label_point6.Name = "Label_point6"
        Me.Label_point6.Size = New System.Drawing.Size(80, 16)
        Me.Label_point6.TabIndex = 26
        Me.Label_point6.Text = "得点：999"
        '
        'Label_Name6
        '
        Me.Label_Name6.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Name6.Location = New System.Drawing.Point(104, 288)
        Me.Label_Name6.Name = "Label_Name6"
        Me.Label_Name6.Size = New System.Drawing.Size(176, 16)
        Me.Label_Name6.TabIndex = 25
        Me.Label_Name6.Text = "Label28"
        '
        'Label_Seikai7
        '
        Me.Label_Seikai7.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seikai7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Seikai7.Location = New System.Drawing.Point(188, 340)
        Me.Label_Seikai7.Name = "Label_Seikai7"
        Me.Label_Seikai7.Size = New System.Drawing.Size(92, 16)
        Me.Label_Seikai7.TabIndex = 30
        Me.Label_Seikai7.Text = "正解数：99"
        '
        'Label_point7
        '
        Me.Label_point7.BackColor = System.Drawing.Color.Transparent
        Me.Label_point7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_point7.Location = New System.Drawing.Point(104, 340)
        Me.Label_point7.Name = "Label_point7"
        Me.Label_point7.Size = New System.Drawing.Size(80, 16)
        Me.Label_point7.TabIndex = 29
        Me.Label_point7.Text = "得点：999"
        '
        'Label_Name7
        '
        Me.Label_Name7.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Name7.Location = New System.Drawing.Point(104, 324)
        Me.Label_Name7.Name = "Label_Name7"
        Me.Label_Name7.Size = New System.Drawing.Size(176, 16)
        Me.Label_Name7.TabIndex = 28
        Me.Label_Name7.Text = "Label31"
        '
        'Label_Seikai8
        '
        Me.Label_Seikai8.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seikai8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Seikai8.Location = New System.Drawing.Point(188, 376)
        Me.Label_Seikai8.Name = "Label_Seikai8"
        Me.Label_Seikai8.Size = New System.Drawing.Size(92, 16)
        Me.Label_Seikai8.TabIndex = 33
        Me.Label_Seikai8.Text = "正解数：99"
        '
        'Label_point8
        '
        Me.Label_point8.BackColor = System.Drawing.Color.Transparent
        Me.Label_point8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_point8.Location = New System.Drawing.Point(104, 376)
        Me.Label_point8.Name = "Label_point8"
        Me.Label_point8.Size = New System.Drawing.Size(80, 16)
        Me.Label_point8.TabIndex = 32
        Me.Label_point8.Text = "得点：999"
        '
        'Label_Name8
        '
        Me.Label_Name8.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Name8.Location = New System.Drawing.Point(104, 360)
        Me.Label_Name8.Name = "Label_Name8"
        Me.Label_Name8.Size = New System.Drawing.Size(176, 16)
        Me.Label_Name8.TabIndex = 31
        Me.Label_Name8.Text = "Label34"
        '
        'Label_Seikai9
        '
        Me.Label_Seikai9.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seikai9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Seikai9.Location = New System.Drawing.Point(188, 412)
        Me.Label_Seikai9.Name = "Label_Seikai9"
        Me.Label_Seikai9.Size = New System.Drawing.Size(92, 16)
        Me.Label_Seikai9.TabIndex = 36
        Me.Label_Seikai9.Text = "正解数：99"
        '
        'Label_point9
        '
        Me.Label_point9.BackColor = System.Drawing.Color.Transparent
        Me.Label_point9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_point9.Location = New System.Drawing.Point(104, 412)
        Me.Label_point9.Name = "Label_point9"
        Me.Label_point9.Size = New System.Drawing.Size(80, 16)
        Me.Label_point9.TabIndex = 35
        Me.Label_point9.Text = "得点：999"
        '
        'Label_Name9
        '
        Me.Label_Name9.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Name9.Location = New System.Drawing.Point(104, 396)
        Me.Label_Name9.Name = "Label_Name9"
        Me.Label_Name9.Size = New System.Drawing.Size(176, 16)
        Me.Label_Name9.TabIndex = 34
        Me.Label_Name9.Text = "Label37"
        '
        'Label_Seikai10
        '
        Me.Label_Seikai10.BackColor = System.Drawing.Color.Transparent
        Me.Label_Seikai10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Seikai10.Location = New System.Drawing.Point(188, 448)
        Me.Label_Seikai10.Name = "Label_Seikai10"
        Me.Label_Seikai10.Size = New System.Drawing.Size(92, 16)
        Me.Label_Seikai10.TabIndex = 39
        Me.Label_Seikai10.Text = "正解数：99"
        '
        'Label_point10
        '
        Me.Label_point10.BackColor = System.Drawing.Color.Transparent
        Me.Label_point10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_point10.Location = New System.Drawing.Point(104, 448)
        Me.Label_point10.Name = "Label_point10"
        Me.Label_point10.Size = New System.Drawing.Size(80, 16)
        Me.Label_point10.TabIndex = 38
        Me.Label_point10.Text = "得点：999"
        '
        'Label_Name10
        '
        Me.Label_Name10.BackColor = System.Drawing.Color.Transparent
        Me.Label_Name10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_Name10.Location = New System.Drawing.Point(104, 432)
        Me.Label_Name10.Name = "Label_Name10"
        Me.Label_Name10.Size = New System.Drawing.Size(176, 20)
        Me.Label_Name10.TabIndex = 37
        Me.Label_Name10.Text = "Label40"
        '
        'Label_RankingClear
        '
        Me.Label_RankingClear.AutoSize = True
        Me.Label_RankingClear.BackColor = System.Drawing.Color.Transparent
        Me.Label_RankingClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_RankingClear.Location = New System.Drawing.Point(252, 492)
        Me.Label_RankingClear.Name = "Label_RankingClear"
        Me.Label_RankingClear.Size = New System.Drawing.Size(86, 12)
        Me.Label_RankingClear.TabIndex = 40
        Me.Label_RankingClear.Text = "ランキング初期化"
        '
        'best10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.best10
        Me.ClientSize = New System.Drawing.Size(355, 512)
        Me.Controls.Add(Me.Label_RankingClear)
        Me.Controls.Add(Me.Label_Seikai10)
        Me.Controls.Add(Me.Label_point10)
        Me.Controls.Add(Me.Label_Name10)
        Me.Controls.Add(Me.Label_Seikai9)
        Me.Controls.Add(Me.Label_point9)
        Me.Controls.Add(Me.Label_Name9)
        Me.Controls.Add(Me.Label_Seikai8)
        Me.Controls.Add(Me.Label_point8)
        Me.Controls.Add(Me.Label_Name8)
        Me.Controls.Add(Me.Label_Seikai7)
        Me.Controls.Add(Me.Label_point7)
        Me.Controls.Add(Me.Label_Name7)
        Me.Controls.Add(Me.Label_Seikai6)
        Me.Controls.Add(Me.Label_point6)
        Me.Controls.Add(Me.Label_Name6)
        Me.Controls.Add(Me.Label_Seikai5)
        Me.Controls.Add(Me.Label_point5)
        Me.Controls.Add(Me.Label_Name5)
        Me.Controls.Add(Me.Label_Seikai4)
        Me.Controls.Add(Me.Label_point4)
        Me.Controls.Add(Me.Label_Name4)
        Me.Controls.Add(Me.Label_Seikai3)
        Me.Controls.Add(Me.Label_point3)
        Me.Controls.Add(Me.Label_Name3)
        Me.Controls.Add(Me.Label_Seikai2)
        Me.Controls.Add(Me.Label_point2)
        Me.Controls.Add(Me.Label_Name2)
        Me.Controls.Add(Me.Label_Seikai1)
        Me.Controls.Add(Me.Label_point1)
        Me.Controls.Add(Me.Label_Name1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "best10"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "得点ベスト10"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label_Name1 As System.Windows.Forms.Label
    Friend WithEvents Label_point1 As System.Windows.Forms.Label
    Friend WithEvents Label_Seikai1 As System.Windows.Forms.Label
    Friend WithEvents Label_Seikai2 As System.Windows.Forms.Label
    Friend WithEvents Label_point2 As System.Windows.Forms.Label
    Friend WithEvents Label_Name2 As System.Windows.Forms.Label
    Friend WithEvents Label_Seikai3 As System.Windows.Forms.Label
    Friend WithEvents Label_point3 As System.Windows.Forms.Label
    Friend WithEvents Label_Name3 As System.Windows.Forms.Label
    Friend WithEvents Label_Seikai4 As System.Windows.Forms.Label
    Friend WithEvents Label_point4 As System.Windows.Forms.Label
    Friend WithEvents Label_Name4 As System.Windows.Forms.Label
    Friend WithEvents Label_Seikai5 As System.Windows.Forms.Label
    Friend WithEvents Label_point5 As System.Windows.Forms.Label
    Friend WithEvents Label_Name5 As System.Windows.Forms.Label
    Friend WithEvents Label_Seikai6 As System.Windows.Forms.Label
    Friend WithEvents Label_point6 As System.Windows.Forms.Label
    Friend WithEvents Label_Name6 As System.Windows.Forms.Label
    Friend WithEvents Label_Seikai7 As System.Windows.Forms.Label
    Friend WithEvents Label_point7 As System.Windows.Forms.Label
    Friend WithEvents Label_Name7 As System.Windows.Forms.Label
    Friend WithEvents Label_Seikai8 As System.Windows.Forms.Label
    Friend WithEvents Label_point8 As System.Windows.Forms.Label
    Friend WithEvents Label_Name8 As System.Windows.Forms.Label
    Friend WithEvents Label_Seikai9 As System.Windows.Forms.Label
    Friend WithEvents Label_point9 As System.Windows.Forms.Label
    Friend WithEvents Label_Name9 As System.Windows.Forms.Label
    Friend WithEvents Label_Seikai10 As System.Windows.Forms.Label
    Friend WithEvents Label_point10 As System.Windows.Forms.Label
    Friend WithEvents Label_Name10 As System.Windows.Forms.Label
    Friend WithEvents Label_RankingClear As System.Windows.Forms.Label
End Class
