Partial Class Form3
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    '注意:  以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って修正しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.Label301 = New System.Windows.Forms.Label
        Me.Label302 = New System.Windows.Forms.Label
        Me.GroupBox301 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label317 = New System.Windows.Forms.Label
        Me.Label316 = New System.Windows.Forms.Label
        Me.CheckedListBox2 = New System.Windows.Forms.CheckedListBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label315 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox315 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label314 = New System.Windows.Forms.Label
        Me.Label311 = New System.Windows.Forms.Label
        Me.TextBox314 = New System.Windows.Forms.TextBox
        Me.TextBox309 = New System.Windows.Forms.TextBox
        Me.TextBox311 = New System.Windows.Forms.TextBox
        Me.TextBox308 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox310 = New System.Windows.Forms.TextBox
        Me.Label306 = New System.Windows.Forms.Label
        Me.Label305 = New System.Windows.Forms.Label
        Me.Label310 = New System.Windows.Forms.Label
        Me.Label309 = New System.Windows.Forms.Label
        Me.Label307 = New System.Windows.Forms.Label
        Me.TextBox307 = New System.Windows.Forms.TextBox
        Me.TextBox306 = New System.Windows.Forms.TextBox
        Me.TextBox305 = New System.Windows.Forms.TextBox
        Me.TextBox304 = New System.Windows.Forms.TextBox
        Me.TextBox303 = New System.Windows.Forms.TextBox
        Me.Label303 = New System.Windows.Forms.Label
        Me.TextBox301 = New System.Windows.Forms.TextBox
        Me.TextBox302 = New System.Windows.Forms.TextBox
        Me.Button301 = New System.Windows.Forms.Button
        Me.Button302 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.CheckedListBox3 = New System.Windows.Forms.CheckedListBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox301.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label301
        '
        Me.Label301.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label301.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label301.Location = New System.Drawing.Point(8, 16)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(264, 24)
        Me.Label301.TabIndex = 5
        Me.Label301.Text = "照査地点より上流の流域面積"
        Me.Label301.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label302
        '
        Me.Label302.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label302.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label302.Location = New System.Drawing.Point(8, 40)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(264, 24)
        Me.Label302.TabIndex = 6
        Me.Label302.Text = "照査地点上流渓床勾配10°以上の流域面積"
        Me.Label302.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox301
        '
        Me.GroupBox301.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox301.Controls.Add(Me.Label5)
        Me.GroupBox301.Controls.Add(Me.Label29)
        Me.GroupBox301.Controls.Add(Me.Label30)
        Me.GroupBox301.Controls.Add(Me.Label41)
        Me.GroupBox301.Controls.Add(Me.Label42)
        Me.GroupBox301.Controls.Add(Me.Label39)
        Me.GroupBox301.Controls.Add(Me.Label40)
        Me.GroupBox301.Controls.Add(Me.Label38)
        Me.GroupBox301.Controls.Add(Me.Label6)
        Me.GroupBox301.Controls.Add(Me.TextBox3)
        Me.GroupBox301.Controls.Add(Me.TextBox2)
        Me.GroupBox301.Controls.Add(Me.Label4)
        Me.GroupBox301.Controls.Add(Me.Label3)
        Me.GroupBox301.Controls.Add(Me.Label317)
        Me.GroupBox301.Controls.Add(Me.Label316)
        Me.GroupBox301.Controls.Add(Me.CheckedListBox2)
        Me.GroupBox301.Controls.Add(Me.Label76)
        Me.GroupBox301.Controls.Add(Me.Label31)
        Me.GroupBox301.Controls.Add(Me.Label315)
        Me.GroupBox301.Controls.Add(Me.Label32)
        Me.GroupBox301.Controls.Add(Me.TextBox1)
        Me.GroupBox301.Controls.Add(Me.TextBox4)
        Me.GroupBox301.Controls.Add(Me.TextBox5)
        Me.GroupBox301.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox301.Location = New System.Drawing.Point(8, 518)
        Me.GroupBox301.Name = "GroupBox301"
        Me.GroupBox301.Size = New System.Drawing.Size(344, 182)
        Me.GroupBox301.TabIndex = 0
        Me.GroupBox301.TabStop = False
        Me.GroupBox301.Text = "土石流の流下屈曲度の照査データ"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(152, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 24)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "H"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 146)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(144, 24)
        Me.Label29.TabIndex = 75
        Me.Label29.Text = "流路屈曲部護岸の高さ"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(200, 146)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 24)
        Me.Label30.TabIndex = 76
        Me.Label30.Text = "ｍ"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Location = New System.Drawing.Point(200, 98)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(56, 24)
        Me.Label41.TabIndex = 71
        Me.Label41.Text = "度"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.Location = New System.Drawing.Point(152, 98)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(48, 24)
        Me.Label42.TabIndex = 70
        Me.Label42.Text = "θd"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Location = New System.Drawing.Point(200, 74)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(56, 24)
        Me.Label39.TabIndex = 69
        Me.Label39.Text = "ｍ"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.Location = New System.Drawing.Point(152, 74)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 24)
        Me.Label40.TabIndex = 68
        Me.Label40.Text = "R"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Location = New System.Drawing.Point(200, 50)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(56, 24)
        Me.Label38.TabIndex = 67
        Me.Label38.Text = "ｍ"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(152, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 24)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "B"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox3
        '
        Me.TextBox3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox3.Location = New System.Drawing.Point(256, 98)
        Me.TextBox3.MaxLength = 20
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(80, 24)
        Me.TextBox3.TabIndex = 49
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2
        '
        Me.TextBox2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox2.Location = New System.Drawing.Point(256, 74)
        Me.TextBox2.MaxLength = 20
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(80, 24)
        Me.TextBox2.TabIndex = 48
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(8, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 24)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "屈曲部曲率半径"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(8, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 24)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "流路幅"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label317
        '
        Me.Label317.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label317.Location = New System.Drawing.Point(8, 312)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New System.Drawing.Size(264, 24)
        Me.Label317.TabIndex = 40
        Me.Label317.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label316
        '
        Me.Label316.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label316.Location = New System.Drawing.Point(8, 16)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(192, 34)
        Me.Label316.TabIndex = 39
        Me.Label316.Text = "土石流の流下屈曲度の照査"
        Me.Label316.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckedListBox2
        '
        Me.CheckedListBox2.HorizontalScrollbar = True
        Me.CheckedListBox2.Items.AddRange(New Object() {"1.する", "2.しない"})
        Me.CheckedListBox2.Location = New System.Drawing.Point(200, 16)
        Me.CheckedListBox2.Name = "CheckedListBox2"
        Me.CheckedListBox2.Size = New System.Drawing.Size(136, 34)
        Me.CheckedListBox2.TabIndex = 65
        Me.CheckedListBox2.ThreeDCheckBoxes = True
        '
        'Label76
        '
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.Location = New System.Drawing.Point(8, 98)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(144, 24)
        Me.Label76.TabIndex = 73
        Me.Label76.Text = "屈曲部中心角"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(152, 122)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 24)
        Me.Label31.TabIndex = 63
        Me.Label31.Text = "α"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label315
        '
        Me.Label315.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label315.Location = New System.Drawing.Point(8, 122)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New System.Drawing.Size(144, 24)
        Me.Label315.TabIndex = 38
        Me.Label315.Text = "渓流流路の係数"
        Me.Label315.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(200, 122)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 24)
        Me.Label32.TabIndex = 62
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1.Location = New System.Drawing.Point(256, 50)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(80, 24)
        Me.TextBox1.TabIndex = 69
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox4
        '
        Me.TextBox4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox4.Location = New System.Drawing.Point(256, 122)
        Me.TextBox4.MaxLength = 20
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(80, 24)
        Me.TextBox4.TabIndex = 73
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox5
        '
        Me.TextBox5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox5.Location = New System.Drawing.Point(256, 146)
        Me.TextBox5.MaxLength = 20
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(80, 24)
        Me.TextBox5.TabIndex = 78
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox315
        '
        Me.TextBox315.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox315.Location = New System.Drawing.Point(256, 40)
        Me.TextBox315.MaxLength = 20
        Me.TextBox315.Multiline = True
        Me.TextBox315.Name = "TextBox315"
        Me.TextBox315.Size = New System.Drawing.Size(80, 24)
        Me.TextBox315.TabIndex = 41
        Me.TextBox315.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox315, "De=2～3m")
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(8, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(264, 24)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "砂礫の単位体積重量"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(8, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 24)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "砂礫の平均粒径"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label314
        '
        Me.Label314.Location = New System.Drawing.Point(16, 16)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New System.Drawing.Size(192, 16)
        Me.Label314.TabIndex = 37
        Me.Label314.Text = "河床堆積土砂の容積土砂濃度"
        Me.Label314.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label311
        '
        Me.Label311.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label311.Location = New System.Drawing.Point(8, 232)
        Me.Label311.Name = "Label311"
        Me.Label311.Size = New System.Drawing.Size(264, 24)
        Me.Label311.TabIndex = 34
        Me.Label311.Text = "粗度係数"
        Me.Label311.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox314
        '
        Me.TextBox314.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox314.Location = New System.Drawing.Point(256, 16)
        Me.TextBox314.MaxLength = 20
        Me.TextBox314.Multiline = True
        Me.TextBox314.Name = "TextBox314"
        Me.TextBox314.Size = New System.Drawing.Size(80, 24)
        Me.TextBox314.TabIndex = 16
        Me.TextBox314.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox314, "ρd=1.8～2.0tf/m3(18～20kN/m3)")
        '
        'TextBox309
        '
        Me.TextBox309.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox309.Location = New System.Drawing.Point(376, 184)
        Me.TextBox309.MaxLength = 20
        Me.TextBox309.Multiline = True
        Me.TextBox309.Name = "TextBox309"
        Me.TextBox309.Size = New System.Drawing.Size(80, 24)
        Me.TextBox309.TabIndex = 11
        Me.TextBox309.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox311
        '
        Me.TextBox311.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox311.Location = New System.Drawing.Point(376, 232)
        Me.TextBox311.MaxLength = 20
        Me.TextBox311.Multiline = True
        Me.TextBox311.Name = "TextBox311"
        Me.TextBox311.Size = New System.Drawing.Size(80, 24)
        Me.TextBox311.TabIndex = 13
        Me.TextBox311.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox311, "自然河道 n=0.1")
        '
        'TextBox308
        '
        Me.TextBox308.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox308.Location = New System.Drawing.Point(376, 112)
        Me.TextBox308.MaxLength = 20
        Me.TextBox308.Multiline = True
        Me.TextBox308.Name = "TextBox308"
        Me.TextBox308.Size = New System.Drawing.Size(80, 24)
        Me.TextBox308.TabIndex = 10
        Me.TextBox308.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox308, "φ=30°～45°")
        '
        'TextBox11
        '
        Me.TextBox11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox11.Location = New System.Drawing.Point(272, 176)
        Me.TextBox11.MaxLength = 20
        Me.TextBox11.Multiline = True
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(80, 24)
        Me.TextBox11.TabIndex = 15
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox310
        '
        Me.TextBox310.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox310.Location = New System.Drawing.Point(376, 208)
        Me.TextBox310.MaxLength = 20
        Me.TextBox310.Multiline = True
        Me.TextBox310.Name = "TextBox310"
        Me.TextBox310.Size = New System.Drawing.Size(80, 24)
        Me.TextBox310.TabIndex = 12
        Me.TextBox310.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label306
        '
        Me.Label306.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label306.Location = New System.Drawing.Point(8, 40)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(264, 24)
        Me.Label306.TabIndex = 44
        Me.Label306.Text = "流速計算地点上流100mの平均渓床勾配"
        Me.Label306.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label305
        '
        Me.Label305.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label305.Location = New System.Drawing.Point(8, 16)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(264, 24)
        Me.Label305.TabIndex = 43
        Me.Label305.Text = "渓床勾配"
        Me.Label305.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label310
        '
        Me.Label310.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label310.Location = New System.Drawing.Point(8, 112)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(264, 24)
        Me.Label310.TabIndex = 33
        Me.Label310.Text = "渓床堆積土砂のせん断抵抗角"
        Me.Label310.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label309
        '
        Me.Label309.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label309.Location = New System.Drawing.Point(8, 64)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(144, 48)
        Me.Label309.TabIndex = 32
        Me.Label309.Text = "流動中の土石流の土砂濃度"
        Me.Label309.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label307
        '
        Me.Label307.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label307.Location = New System.Drawing.Point(8, 64)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New System.Drawing.Size(264, 24)
        Me.Label307.TabIndex = 30
        Me.Label307.Text = "流下部の平均渓床勾配"
        Me.Label307.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox307
        '
        Me.TextBox307.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox307.Location = New System.Drawing.Point(376, 88)
        Me.TextBox307.MaxLength = 20
        Me.TextBox307.Multiline = True
        Me.TextBox307.Name = "TextBox307"
        Me.TextBox307.Size = New System.Drawing.Size(80, 24)
        Me.TextBox307.TabIndex = 9
        Me.TextBox307.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox307, "C*=0.7")
        '
        'TextBox306
        '
        Me.TextBox306.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox306.Location = New System.Drawing.Point(376, 64)
        Me.TextBox306.MaxLength = 20
        Me.TextBox306.Multiline = True
        Me.TextBox306.Name = "TextBox306"
        Me.TextBox306.Size = New System.Drawing.Size(80, 24)
        Me.TextBox306.TabIndex = 8
        Me.TextBox306.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox305
        '
        Me.TextBox305.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox305.Location = New System.Drawing.Point(376, 40)
        Me.TextBox305.MaxLength = 20
        Me.TextBox305.Multiline = True
        Me.TextBox305.Name = "TextBox305"
        Me.TextBox305.Size = New System.Drawing.Size(80, 24)
        Me.TextBox305.TabIndex = 7
        Me.TextBox305.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox304
        '
        Me.TextBox304.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox304.Location = New System.Drawing.Point(376, 16)
        Me.TextBox304.MaxLength = 20
        Me.TextBox304.Multiline = True
        Me.TextBox304.Name = "TextBox304"
        Me.TextBox304.Size = New System.Drawing.Size(80, 24)
        Me.TextBox304.TabIndex = 6
        Me.TextBox304.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox303
        '
        Me.TextBox303.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox303.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox303.Location = New System.Drawing.Point(376, 64)
        Me.TextBox303.MaxLength = 20
        Me.TextBox303.Multiline = True
        Me.TextBox303.Name = "TextBox303"
        Me.TextBox303.Size = New System.Drawing.Size(80, 24)
        Me.TextBox303.TabIndex = 5
        Me.TextBox303.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label303
        '
        Me.Label303.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label303.Location = New System.Drawing.Point(8, 88)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(264, 24)
        Me.Label303.TabIndex = 0
        Me.Label303.Text = "流出係数（先行降雨の影響考慮）　"
        Me.Label303.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox301
        '
        Me.TextBox301.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox301.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox301.Location = New System.Drawing.Point(376, 16)
        Me.TextBox301.MaxLength = 20
        Me.TextBox301.Multiline = True
        Me.TextBox301.Name = "TextBox301"
        Me.TextBox301.Size = New System.Drawing.Size(80, 24)
        Me.TextBox301.TabIndex = 4
        Me.TextBox301.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox302
        '
        Me.TextBox302.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox302.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox302.Location = New System.Drawing.Point(376, 40)
        Me.TextBox302.MaxLength = 20
        Me.TextBox302.Multiline = True
        Me.TextBox302.Name = "TextBox302"
        Me.TextBox302.Size = New System.Drawing.Size(80, 24)
        Me.TextBox302.TabIndex = 3
        Me.TextBox302.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button301
        '
        Me.Button301.BackColor = System.Drawing.SystemColors.Control
        Me.Button301.Location = New System.Drawing.Point(680, 24)
        Me.Button301.Name = "Button301"
        Me.Button301.Size = New System.Drawing.Size(80, 23)
        Me.Button301.TabIndex = 1
        Me.Button301.Text = "OK"
        Me.Button301.UseVisualStyleBackColor = False
        '
        'Button302
        '
        Me.Button302.BackColor = System.Drawing.SystemColors.Control
        Me.Button302.Location = New System.Drawing.Point(680, 64)
        Me.Button302.Name = "Button302"
        Me.Button302.Size = New System.Drawing.Size(80, 23)
        Me.Button302.TabIndex = 2
        Me.Button302.Text = "キャンセル"
        Me.Button302.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label80)
        Me.GroupBox1.Controls.Add(Me.Label79)
        Me.GroupBox1.Controls.Add(Me.Label78)
        Me.GroupBox1.Controls.Add(Me.TextBox13)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label301)
        Me.GroupBox1.Controls.Add(Me.TextBox302)
        Me.GroupBox1.Controls.Add(Me.Label302)
        Me.GroupBox1.Controls.Add(Me.TextBox301)
        Me.GroupBox1.Controls.Add(Me.Label303)
        Me.GroupBox1.Controls.Add(Me.TextBox303)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(464, 120)
        Me.GroupBox1.TabIndex = 47
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "流域面積・降雨量"
        '
        'Label80
        '
        Me.Label80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label80.Location = New System.Drawing.Point(320, 88)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(56, 24)
        Me.Label80.TabIndex = 16
        '
        'Label79
        '
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.Location = New System.Drawing.Point(272, 88)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(48, 24)
        Me.Label79.TabIndex = 15
        Me.Label79.Text = "ｆ"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label78
        '
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label78.Location = New System.Drawing.Point(8, 64)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(264, 24)
        Me.Label78.TabIndex = 14
        Me.Label78.Text = "洪水到達時間内平均降雨強度"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox13.Location = New System.Drawing.Point(376, 88)
        Me.TextBox13.MaxLength = 20
        Me.TextBox13.Multiline = True
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(80, 24)
        Me.TextBox13.TabIndex = 13
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox13, "f=1.0")
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(272, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 24)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "re"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(320, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 24)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "mm/hr"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(272, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 24)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "A1"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(320, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 24)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "km2"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(272, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 24)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "A"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(320, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 24)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "km2"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label94)
        Me.GroupBox2.Controls.Add(Me.Label92)
        Me.GroupBox2.Controls.Add(Me.TextBox14)
        Me.GroupBox2.Controls.Add(Me.Label89)
        Me.GroupBox2.Controls.Add(Me.Label88)
        Me.GroupBox2.Controls.Add(Me.Label87)
        Me.GroupBox2.Controls.Add(Me.TextBox12)
        Me.GroupBox2.Controls.Add(Me.Label77)
        Me.GroupBox2.Controls.Add(Me.Label75)
        Me.GroupBox2.Controls.Add(Me.Label74)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label306)
        Me.GroupBox2.Controls.Add(Me.Label307)
        Me.GroupBox2.Controls.Add(Me.TextBox305)
        Me.GroupBox2.Controls.Add(Me.Label305)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.TextBox304)
        Me.GroupBox2.Controls.Add(Me.TextBox306)
        Me.GroupBox2.Controls.Add(Me.TextBox307)
        Me.GroupBox2.Controls.Add(Me.Label310)
        Me.GroupBox2.Controls.Add(Me.TextBox308)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TextBox309)
        Me.GroupBox2.Controls.Add(Me.TextBox310)
        Me.GroupBox2.Controls.Add(Me.TextBox311)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label311)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 128)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(464, 264)
        Me.GroupBox2.TabIndex = 48
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "渓流データ"
        '
        'Label94
        '
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.Location = New System.Drawing.Point(320, 88)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(56, 24)
        Me.Label94.TabIndex = 70
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label92
        '
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Location = New System.Drawing.Point(8, 88)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(264, 24)
        Me.Label92.TabIndex = 68
        Me.Label92.Text = "渓床堆積土砂の容積土砂濃度"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox14
        '
        Me.TextBox14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox14.Location = New System.Drawing.Point(376, 160)
        Me.TextBox14.MaxLength = 20
        Me.TextBox14.Multiline = True
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(80, 24)
        Me.TextBox14.TabIndex = 67
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox14, "ρ=1～1.5tf/m3(9.8～14.7kN/m3)")
        '
        'Label89
        '
        Me.Label89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label89.Location = New System.Drawing.Point(320, 160)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(56, 24)
        Me.Label89.TabIndex = 66
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label88
        '
        Me.Label88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label88.Location = New System.Drawing.Point(272, 160)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(48, 24)
        Me.Label88.TabIndex = 65
        Me.Label88.Text = "ρ"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.Location = New System.Drawing.Point(8, 160)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(264, 24)
        Me.Label87.TabIndex = 64
        Me.Label87.Text = "堆積層の水の密度"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox12
        '
        Me.TextBox12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox12.Location = New System.Drawing.Point(376, 136)
        Me.TextBox12.MaxLength = 20
        Me.TextBox12.Multiline = True
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(80, 24)
        Me.TextBox12.TabIndex = 63
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox12, "σ=2.6tf/m3(26kN/m3)")
        '
        'Label77
        '
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.Location = New System.Drawing.Point(320, 136)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(56, 24)
        Me.Label77.TabIndex = 62
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Location = New System.Drawing.Point(272, 136)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(48, 24)
        Me.Label75.TabIndex = 61
        Me.Label75.Text = "σ"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Location = New System.Drawing.Point(8, 136)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(264, 24)
        Me.Label74.TabIndex = 60
        Me.Label74.Text = "堆積層の砂礫の密度"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(272, 232)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 24)
        Me.Label27.TabIndex = 59
        Me.Label27.Text = "ｎ"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(320, 232)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 24)
        Me.Label28.TabIndex = 58
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(272, 208)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 24)
        Me.Label25.TabIndex = 57
        Me.Label25.Text = "γs"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(320, 208)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(56, 24)
        Me.Label26.TabIndex = 56
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(272, 184)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 24)
        Me.Label23.TabIndex = 55
        Me.Label23.Text = "dm"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(320, 184)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 24)
        Me.Label24.TabIndex = 54
        Me.Label24.Text = "ｍ"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(272, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(48, 24)
        Me.Label21.TabIndex = 53
        Me.Label21.Text = "φ"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(320, 112)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 24)
        Me.Label22.TabIndex = 52
        Me.Label22.Text = "度"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(272, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 24)
        Me.Label17.TabIndex = 49
        Me.Label17.Text = "θ2"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(320, 64)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 24)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "度"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(272, 40)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 24)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "θ1"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(320, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 24)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "度"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(272, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 24)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "θ"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(320, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 24)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "度"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(272, 88)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 24)
        Me.Label19.TabIndex = 51
        Me.Label19.Text = "C*"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label91)
        Me.GroupBox4.Controls.Add(Me.Label90)
        Me.GroupBox4.Controls.Add(Me.Label86)
        Me.GroupBox4.Controls.Add(Me.Label85)
        Me.GroupBox4.Controls.Add(Me.Label84)
        Me.GroupBox4.Controls.Add(Me.Label83)
        Me.GroupBox4.Controls.Add(Me.Label82)
        Me.GroupBox4.Controls.Add(Me.Label81)
        Me.GroupBox4.Controls.Add(Me.Label72)
        Me.GroupBox4.Controls.Add(Me.Label73)
        Me.GroupBox4.Controls.Add(Me.Label69)
        Me.GroupBox4.Controls.Add(Me.Label71)
        Me.GroupBox4.Controls.Add(Me.Label70)
        Me.GroupBox4.Controls.Add(Me.Label68)
        Me.GroupBox4.Controls.Add(Me.Label67)
        Me.GroupBox4.Controls.Add(Me.Label65)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.Label314)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.Label66)
        Me.GroupBox4.Location = New System.Drawing.Point(488, 120)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(284, 352)
        Me.GroupBox4.TabIndex = 50
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "参考"
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(48, 184)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(202, 32)
        Me.Label91.TabIndex = 58
        Me.Label91.Text = "清水の常流　　　　 α=0.5   射流　　           α=1.0"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(48, 128)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(192, 40)
        Me.Label90.TabIndex = 57
        Me.Label90.Text = "自然河道フロント部 n=0.1   後続流　           n=0.06  三面張り流路工     n=0.03"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(96, 48)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(128, 16)
        Me.Label86.TabIndex = 56
        Me.Label86.Text = "σ=2.6 tf/m3"
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(96, 64)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(128, 16)
        Me.Label85.TabIndex = 55
        Me.Label85.Text = "σ=26kN/m3"
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(96, 80)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(154, 16)
        Me.Label84.TabIndex = 54
        Me.Label84.Text = "ρ=1.0～1.5 tf/m3"
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(96, 96)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(168, 24)
        Me.Label83.TabIndex = 53
        Me.Label83.Text = "ρ=9.8～14.7kN/m3"
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(16, 80)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(72, 16)
        Me.Label82.TabIndex = 52
        Me.Label82.Text = "水の密度："
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(16, 48)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(88, 16)
        Me.Label81.TabIndex = 51
        Me.Label81.Text = "砂礫の密度："
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(48, 328)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(218, 16)
        Me.Label72.TabIndex = 50
        Me.Label72.Text = "Eg=5.0×10^6  kN/m2"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(48, 312)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(202, 16)
        Me.Label73.TabIndex = 49
        Me.Label73.Text = "Eg=5.0×10^5  tf/m2"
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(16, 296)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(160, 16)
        Me.Label69.TabIndex = 48
        Me.Label69.Text = "花崗岩の弾性係数"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(48, 280)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(216, 16)
        Me.Label71.TabIndex = 47
        Me.Label71.Text = "Ec=0.1×2.6×10^11  kN/m2"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(48, 264)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(216, 16)
        Me.Label70.TabIndex = 45
        Me.Label70.Text = "Ec=0.1×2.6×10^10  tf/m2"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(40, 248)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(176, 16)
        Me.Label68.TabIndex = 43
        Me.Label68.Text = "終局強度割線弾性係数"
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(16, 232)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(160, 16)
        Me.Label67.TabIndex = 42
        Me.Label67.Text = "コンクリートの弾性係数"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(72, 32)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(168, 16)
        Me.Label65.TabIndex = 40
        Me.Label65.Text = "C*=1-n=0.7 , n：間隙率"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(16, 112)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 16)
        Me.Label34.TabIndex = 38
        Me.Label34.Text = "粗度係数"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(16, 168)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 16)
        Me.Label35.TabIndex = 39
        Me.Label35.Text = "渓流流路の係数"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(48, 216)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(218, 16)
        Me.Label66.TabIndex = 41
        Me.Label66.Text = "扇状地上の水路（土砂流）α=2.0"
        '
        'Label33
        '
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(144, 24)
        Me.Label33.TabIndex = 66
        Me.Label33.Text = "土石流の単位体積重量"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.TextBox314)
        Me.GroupBox5.Controls.Add(Me.TextBox315)
        Me.GroupBox5.Controls.Add(Me.Label309)
        Me.GroupBox5.Controls.Add(Me.Label93)
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Controls.Add(Me.CheckBox2)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 392)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(344, 120)
        Me.GroupBox5.TabIndex = 67
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "土石流データ"
        '
        'Label43
        '
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Location = New System.Drawing.Point(200, 40)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(56, 24)
        Me.Label43.TabIndex = 72
        Me.Label43.Text = "ｍ"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Location = New System.Drawing.Point(152, 40)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(48, 24)
        Me.Label44.TabIndex = 71
        Me.Label44.Text = "De"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.Location = New System.Drawing.Point(8, 40)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(144, 24)
        Me.Label45.TabIndex = 70
        Me.Label45.Text = "平均洗掘深"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(200, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(56, 24)
        Me.Label37.TabIndex = 68
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Location = New System.Drawing.Point(152, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 24)
        Me.Label36.TabIndex = 67
        Me.Label36.Text = "ρd"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label93
        '
        Me.Label93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label93.Location = New System.Drawing.Point(152, 64)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(48, 48)
        Me.Label93.TabIndex = 69
        Me.Label93.Text = "Cd"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CheckBox1.Location = New System.Drawing.Point(200, 64)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(136, 24)
        Me.CheckBox1.TabIndex = 100
        Me.CheckBox1.Text = "外部入力"
        Me.CheckBox1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.ThreeState = True
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox2.Location = New System.Drawing.Point(200, 88)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(136, 24)
        Me.CheckBox2.TabIndex = 101
        Me.CheckBox2.Text = "内部計算"
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Location = New System.Drawing.Point(8, 80)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(160, 24)
        Me.Label49.TabIndex = 77
        Me.Label49.Text = "礫の弾性係数"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(168, 56)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(48, 24)
        Me.Label47.TabIndex = 75
        Me.Label47.Text = "Ec"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.Location = New System.Drawing.Point(8, 56)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(160, 24)
        Me.Label48.TabIndex = 74
        Me.Label48.Text = "コンクリートの弾性係数"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(216, 56)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(56, 24)
        Me.Label46.TabIndex = 76
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.Location = New System.Drawing.Point(216, 80)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(56, 24)
        Me.Label50.TabIndex = 80
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Location = New System.Drawing.Point(168, 80)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(48, 24)
        Me.Label51.TabIndex = 79
        Me.Label51.Text = "Eg"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.Location = New System.Drawing.Point(216, 104)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(56, 24)
        Me.Label52.TabIndex = 83
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Location = New System.Drawing.Point(168, 104)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(48, 24)
        Me.Label53.TabIndex = 82
        Me.Label53.Text = "νc"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox6
        '
        Me.TextBox6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox6.Location = New System.Drawing.Point(272, 56)
        Me.TextBox6.MaxLength = 20
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(120, 24)
        Me.TextBox6.TabIndex = 81
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox6, "Ec=2.6E9tf/m2(2.6E10kN/m2)")
        '
        'Label54
        '
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.Location = New System.Drawing.Point(8, 104)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(160, 24)
        Me.Label54.TabIndex = 84
        Me.Label54.Text = "コンクリートのポアソン比"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Location = New System.Drawing.Point(8, 128)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(160, 24)
        Me.Label55.TabIndex = 88
        Me.Label55.Text = "礫のポアソン比"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.Location = New System.Drawing.Point(216, 128)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(56, 24)
        Me.Label56.TabIndex = 87
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Location = New System.Drawing.Point(168, 128)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(48, 24)
        Me.Label57.TabIndex = 86
        Me.Label57.Text = "νｇ"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox7
        '
        Me.TextBox7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox7.Location = New System.Drawing.Point(272, 80)
        Me.TextBox7.MaxLength = 20
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(120, 24)
        Me.TextBox7.TabIndex = 85
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox7, "Eg=5E5tf/m2(5E6kN/m2)")
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Location = New System.Drawing.Point(8, 152)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(160, 24)
        Me.Label58.TabIndex = 92
        Me.Label58.Text = "礫の半径"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.Location = New System.Drawing.Point(216, 152)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(56, 24)
        Me.Label59.TabIndex = 91
        Me.Label59.Text = "ｍ"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Location = New System.Drawing.Point(168, 152)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(48, 24)
        Me.Label60.TabIndex = 90
        Me.Label60.Text = "Ｒ"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox8
        '
        Me.TextBox8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox8.Location = New System.Drawing.Point(272, 104)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(80, 24)
        Me.TextBox8.TabIndex = 89
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox8, "νc=1/6")
        '
        'Label61
        '
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(8, 176)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(160, 24)
        Me.Label61.TabIndex = 96
        Me.Label61.Text = "衝突礫の質量"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.Location = New System.Drawing.Point(216, 176)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(56, 24)
        Me.Label62.TabIndex = 95
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Location = New System.Drawing.Point(168, 176)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(48, 24)
        Me.Label63.TabIndex = 94
        Me.Label63.Text = "ｍg"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox9
        '
        Me.TextBox9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox9.Location = New System.Drawing.Point(272, 128)
        Me.TextBox9.MaxLength = 20
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(80, 24)
        Me.TextBox9.TabIndex = 93
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox9, "νg=0.19～0.27")
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CheckedListBox3)
        Me.GroupBox6.Controls.Add(Me.Label64)
        Me.GroupBox6.Controls.Add(Me.Label48)
        Me.GroupBox6.Controls.Add(Me.Label47)
        Me.GroupBox6.Controls.Add(Me.Label46)
        Me.GroupBox6.Controls.Add(Me.Label49)
        Me.GroupBox6.Controls.Add(Me.Label51)
        Me.GroupBox6.Controls.Add(Me.Label50)
        Me.GroupBox6.Controls.Add(Me.Label54)
        Me.GroupBox6.Controls.Add(Me.Label53)
        Me.GroupBox6.Controls.Add(Me.Label52)
        Me.GroupBox6.Controls.Add(Me.TextBox6)
        Me.GroupBox6.Controls.Add(Me.Label55)
        Me.GroupBox6.Controls.Add(Me.Label57)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.TextBox7)
        Me.GroupBox6.Controls.Add(Me.TextBox8)
        Me.GroupBox6.Controls.Add(Me.TextBox9)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.Label60)
        Me.GroupBox6.Controls.Add(Me.Label63)
        Me.GroupBox6.Controls.Add(Me.Label61)
        Me.GroupBox6.Controls.Add(Me.Label59)
        Me.GroupBox6.Controls.Add(Me.Label62)
        Me.GroupBox6.Controls.Add(Me.TextBox10)
        Me.GroupBox6.Controls.Add(Me.TextBox11)
        Me.GroupBox6.Location = New System.Drawing.Point(372, 492)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(400, 208)
        Me.GroupBox6.TabIndex = 68
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "土石流礫衝突データ"
        '
        'CheckedListBox3
        '
        Me.CheckedListBox3.HorizontalScrollbar = True
        Me.CheckedListBox3.Items.AddRange(New Object() {"1.する", "2.しない"})
        Me.CheckedListBox3.Location = New System.Drawing.Point(272, 24)
        Me.CheckedListBox3.Name = "CheckedListBox3"
        Me.CheckedListBox3.Size = New System.Drawing.Size(120, 34)
        Me.CheckedListBox3.TabIndex = 98
        Me.CheckedListBox3.ThreeDCheckBoxes = True
        '
        'Label64
        '
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Location = New System.Drawing.Point(8, 24)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(264, 32)
        Me.Label64.TabIndex = 97
        Me.Label64.Text = "土石流礫衝突力の照査"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox10
        '
        Me.TextBox10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox10.Location = New System.Drawing.Point(272, 152)
        Me.TextBox10.MaxLength = 20
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(80, 24)
        Me.TextBox10.TabIndex = 74
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckedListBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(488, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(184, 104)
        Me.GroupBox3.TabIndex = 69
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "地質"
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.HorizontalScrollbar = True
        Me.CheckedListBox1.Items.AddRange(New Object() {"1.花崗岩地帯", "2.火山噴出物地帯", "3.第三紀層地帯", "4.破砕帯地帯", "5.その他の地帯"})
        Me.CheckedListBox1.Location = New System.Drawing.Point(8, 16)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(168, 79)
        Me.CheckedListBox1.TabIndex = 49
        Me.CheckedListBox1.ThreeDCheckBoxes = True
        '
        'Form3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(784, 713)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button302)
        Me.Controls.Add(Me.Button301)
        Me.Controls.Add(Me.GroupBox301)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "流域データ"
        Me.GroupBox301.ResumeLayout(False)
        Me.GroupBox301.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
