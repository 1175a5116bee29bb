<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormKozai
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnExe = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtFeed3 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtKaisu = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtSpeed = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtSpeedR = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtFukasa = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtZrapid = New System.Windows.Forms.TextBox()
        Me.txtFeed = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtNokosi = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtDia = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMaxHaba = New System.Windows.Forms.TextBox()
        Me.txtMiniHaba = New System.Windows.Forms.TextBox()
        Me.txtZkirikomi = New System.Windows.Forms.TextBox()
        Me.txtFeedR = New System.Windows.Forms.TextBox()
        Me.txtDia2 = New System.Windows.Forms.TextBox()
        Me.txtNige = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.txtDir = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtNagasa = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtLenZ = New System.Windows.Forms.TextBox()
        Me.txtLenY = New System.Windows.Forms.TextBox()
        Me.txtLenX = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtAngle = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.btnKozai = New System.Windows.Forms.Button()
        Me.BtnAra = New System.Windows.Forms.Button()
        Me.BtnSiage = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RdobtnNo = New System.Windows.Forms.RadioButton()
        Me.RdobtnYes = New System.Windows.Forms.RadioButton()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Rdobtn2way = New System.Windows.Forms.RadioButton()
        Me.Rdobtn1way = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtFile2 = New System.Windows.Forms.TextBox()
        Me.txtFile4 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtFile3 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.BtnAraCheck = New System.Windows.Forms.Button()
        Me.BtnSiageCheck = New System.Windows.Forms.Button()
        Me.btnEditF = New System.Windows.Forms.Button()
        Me.btnEditR = New System.Windows.Forms.Button()
        Me.btnEditRC = New System.Windows.Forms.Button()
        Me.btnEditFC = New System.Windows.Forms.Button()
        Me.BtnTimeS = New System.Windows.Forms.Button()
        Me.BtnTimeA = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExe
        '
        Me.btnExe.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnExe.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExe.Location = New System.Drawing.Point(721, 605)
        Me.btnExe.Name = "btnExe"
        Me.btnExe.Size = New System.Drawing.Size(100, 33)
        Me.btnExe.TabIndex = 10
        Me.btnExe.Text = "実行"
        Me.btnExe.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(31, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(220, 27)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "鋼材合わせ面加工"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(29, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "直径："
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Blue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(20, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(356, 46)
        Me.Panel1.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(277, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "mm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(29, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 15)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "送り速度："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(277, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 15)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "mm/min"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(28, 134)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 15)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Ｚ切り込み量："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(277, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 15)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "mm/time"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(28, 163)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 15)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "標準切削幅："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(277, 163)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 15)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "mm"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(28, 190)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 15)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "最大切削幅："
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(277, 190)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 15)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "mm"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(20, 525)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(124, 15)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "書き込みフォルダー："
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.txtFeed3)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.Label49)
        Me.Panel2.Controls.Add(Me.Label78)
        Me.Panel2.Controls.Add(Me.txtKaisu)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.txtSpeed)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.txtSpeedR)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.txtFukasa)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.txtZrapid)
        Me.Panel2.Controls.Add(Me.txtFeed)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.txtNokosi)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.txtDia)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.txtMaxHaba)
        Me.Panel2.Controls.Add(Me.txtMiniHaba)
        Me.Panel2.Controls.Add(Me.txtZkirikomi)
        Me.Panel2.Controls.Add(Me.txtFeedR)
        Me.Panel2.Controls.Add(Me.txtDia2)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Location = New System.Drawing.Point(20, 63)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(356, 456)
        Me.Panel2.TabIndex = 1
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label50.Location = New System.Drawing.Point(219, 247)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(124, 16)
        Me.Label50.TabIndex = 71
        Me.Label50.Text = "(OFFSET  D01)"
        '
        'txtFeed3
        '
        Me.txtFeed3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFeed3.Location = New System.Drawing.Point(178, 424)
        Me.txtFeed3.Name = "txtFeed3"
        Me.txtFeed3.Size = New System.Drawing.Size(84, 22)
        Me.txtFeed3.TabIndex = 14
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.Location = New System.Drawing.Point(31, 424)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(99, 15)
        Me.Label46.TabIndex = 69
        Me.Label46.Text = "先頭戻り速度："
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.Location = New System.Drawing.Point(274, 424)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(59, 15)
        Me.Label49.TabIndex = 70
        Me.Label49.Text = "mm/min"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label78.Location = New System.Drawing.Point(38, 404)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(254, 15)
        Me.Label78.TabIndex = 67
        Me.Label78.Text = "切削深さ＝材料高さ＋刃先突き出し長さ"
        '
        'txtKaisu
        '
        Me.txtKaisu.AcceptsTab = True
        Me.txtKaisu.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKaisu.Location = New System.Drawing.Point(202, 349)
        Me.txtKaisu.Name = "txtKaisu"
        Me.txtKaisu.Size = New System.Drawing.Size(61, 22)
        Me.txtKaisu.TabIndex = 12
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(31, 380)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(70, 15)
        Me.Label35.TabIndex = 64
        Me.Label35.Text = "切削深さ："
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.Location = New System.Drawing.Point(275, 380)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(29, 15)
        Me.Label36.TabIndex = 65
        Me.Label36.Text = "mm"
        '
        'txtSpeed
        '
        Me.txtSpeed.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSpeed.Location = New System.Drawing.Point(179, 321)
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.Size = New System.Drawing.Size(84, 22)
        Me.txtSpeed.TabIndex = 11
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(32, 324)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 15)
        Me.Label27.TabIndex = 61
        Me.Label27.Text = "回転数："
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(275, 324)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(57, 15)
        Me.Label29.TabIndex = 62
        Me.Label29.Text = "rev/min"
        '
        'txtSpeedR
        '
        Me.txtSpeedR.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSpeedR.Location = New System.Drawing.Point(179, 103)
        Me.txtSpeedR.Name = "txtSpeedR"
        Me.txtSpeedR.Size = New System.Drawing.Size(84, 22)
        Me.txtSpeedR.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(28, 103)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(60, 15)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = "回転数："
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(277, 106)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 15)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "rev/min"
        '
        'txtFukasa
        '
        Me.txtFukasa.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFukasa.Location = New System.Drawing.Point(202, 377)
        Me.txtFukasa.Name = "txtFukasa"
        Me.txtFukasa.Size = New System.Drawing.Size(61, 22)
        Me.txtFukasa.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(32, 352)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 15)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "仕上回数："
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(275, 352)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(22, 15)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "回"
        '
        'txtZrapid
        '
        Me.txtZrapid.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtZrapid.Location = New System.Drawing.Point(178, 4)
        Me.txtZrapid.Name = "txtZrapid"
        Me.txtZrapid.Size = New System.Drawing.Size(84, 22)
        Me.txtZrapid.TabIndex = 1
        '
        'txtFeed
        '
        Me.txtFeed.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFeed.Location = New System.Drawing.Point(179, 294)
        Me.txtFeed.Name = "txtFeed"
        Me.txtFeed.Size = New System.Drawing.Size(84, 22)
        Me.txtFeed.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(27, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 15)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "早送りＺ高さ："
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(276, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 15)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "mm"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(32, 297)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(69, 15)
        Me.Label32.TabIndex = 52
        Me.Label32.Text = "送り速度："
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.Location = New System.Drawing.Point(275, 297)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(59, 15)
        Me.Label33.TabIndex = 53
        Me.Label33.Text = "mm/min"
        '
        'txtNokosi
        '
        Me.txtNokosi.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNokosi.Location = New System.Drawing.Point(202, 214)
        Me.txtNokosi.Name = "txtNokosi"
        Me.txtNokosi.Size = New System.Drawing.Size(61, 22)
        Me.txtNokosi.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(277, 214)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 15)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "mm"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(32, 217)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(86, 15)
        Me.Label31.TabIndex = 47
        Me.Label31.Text = "鋼材残し量："
        '
        'txtDia
        '
        Me.txtDia.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDia.Location = New System.Drawing.Point(179, 267)
        Me.txtDia.Name = "txtDia"
        Me.txtDia.Size = New System.Drawing.Size(84, 22)
        Me.txtDia.TabIndex = 9
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(32, 270)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 15)
        Me.Label25.TabIndex = 43
        Me.Label25.Text = "直径："
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(277, 267)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 15)
        Me.Label28.TabIndex = 44
        Me.Label28.Text = "mm"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(15, 245)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(198, 19)
        Me.Label24.TabIndex = 41
        Me.Label24.Text = "仕上げ　エンドミル"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(14, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(114, 19)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "荒取り工具"
        '
        'txtMaxHaba
        '
        Me.txtMaxHaba.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMaxHaba.Location = New System.Drawing.Point(202, 187)
        Me.txtMaxHaba.Name = "txtMaxHaba"
        Me.txtMaxHaba.Size = New System.Drawing.Size(61, 22)
        Me.txtMaxHaba.TabIndex = 7
        '
        'txtMiniHaba
        '
        Me.txtMiniHaba.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMiniHaba.Location = New System.Drawing.Point(202, 160)
        Me.txtMiniHaba.Name = "txtMiniHaba"
        Me.txtMiniHaba.Size = New System.Drawing.Size(61, 22)
        Me.txtMiniHaba.TabIndex = 6
        '
        'txtZkirikomi
        '
        Me.txtZkirikomi.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtZkirikomi.Location = New System.Drawing.Point(202, 132)
        Me.txtZkirikomi.Name = "txtZkirikomi"
        Me.txtZkirikomi.Size = New System.Drawing.Size(61, 22)
        Me.txtZkirikomi.TabIndex = 5
        '
        'txtFeedR
        '
        Me.txtFeedR.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFeedR.Location = New System.Drawing.Point(179, 76)
        Me.txtFeedR.Name = "txtFeedR"
        Me.txtFeedR.Size = New System.Drawing.Size(84, 22)
        Me.txtFeedR.TabIndex = 3
        '
        'txtDia2
        '
        Me.txtDia2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDia2.Location = New System.Drawing.Point(179, 47)
        Me.txtDia2.Name = "txtDia2"
        Me.txtDia2.Size = New System.Drawing.Size(84, 22)
        Me.txtDia2.TabIndex = 2
        '
        'txtNige
        '
        Me.txtNige.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNige.Location = New System.Drawing.Point(168, 159)
        Me.txtNige.Name = "txtNige"
        Me.txtNige.Size = New System.Drawing.Size(61, 22)
        Me.txtNige.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(235, 163)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 15)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "mm"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 163)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 15)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "周囲の安全領域："
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(831, 605)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 33)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "終了"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSelect.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(601, 534)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 30)
        Me.btnSelect.TabIndex = 9
        Me.btnSelect.Text = "選択"
        Me.btnSelect.UseVisualStyleBackColor = False
        '
        'txtDir
        '
        Me.txtDir.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDir.Location = New System.Drawing.Point(20, 544)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.Size = New System.Drawing.Size(575, 22)
        Me.txtDir.TabIndex = 8
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.PaleGreen
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.Label44)
        Me.Panel6.Controls.Add(Me.Label20)
        Me.Panel6.Controls.Add(Me.GroupBox3)
        Me.Panel6.Controls.Add(Me.Label54)
        Me.Panel6.Controls.Add(Me.txtNagasa)
        Me.Panel6.Controls.Add(Me.Label48)
        Me.Panel6.Controls.Add(Me.GroupBox2)
        Me.Panel6.Controls.Add(Me.Label53)
        Me.Panel6.Controls.Add(Me.GroupBox1)
        Me.Panel6.Controls.Add(Me.Label52)
        Me.Panel6.Controls.Add(Me.Label38)
        Me.Panel6.Controls.Add(Me.txtNige)
        Me.Panel6.Controls.Add(Me.Label39)
        Me.Panel6.Controls.Add(Me.Label40)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.Label41)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.Label42)
        Me.Panel6.Controls.Add(Me.txtLenZ)
        Me.Panel6.Controls.Add(Me.txtLenY)
        Me.Panel6.Controls.Add(Me.txtLenX)
        Me.Panel6.Controls.Add(Me.Label43)
        Me.Panel6.Controls.Add(Me.txtAngle)
        Me.Panel6.Controls.Add(Me.Label45)
        Me.Panel6.Controls.Add(Me.Label47)
        Me.Panel6.Location = New System.Drawing.Point(391, 272)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(540, 194)
        Me.Panel6.TabIndex = 2
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.Location = New System.Drawing.Point(23, 112)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(0, 15)
        Me.Label44.TabIndex = 52
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(280, 166)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(197, 15)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "【 この領域の外で、Zが下がる。】"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton8)
        Me.GroupBox3.Controls.Add(Me.RadioButton7)
        Me.GroupBox3.Location = New System.Drawing.Point(328, 126)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(186, 36)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(104, 14)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(75, 16)
        Me.RadioButton8.TabIndex = 1
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "２．左角度"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(12, 14)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(75, 16)
        Me.RadioButton7.TabIndex = 0
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "１．右角度"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.Location = New System.Drawing.Point(24, 132)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(116, 15)
        Me.Label54.TabIndex = 32
        Me.Label54.Text = "角度（単位　度）："
        '
        'txtNagasa
        '
        Me.txtNagasa.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNagasa.Location = New System.Drawing.Point(169, 96)
        Me.txtNagasa.Name = "txtNagasa"
        Me.txtNagasa.Size = New System.Drawing.Size(84, 22)
        Me.txtNagasa.TabIndex = 5
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.Location = New System.Drawing.Point(259, 99)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(29, 15)
        Me.Label48.TabIndex = 30
        Me.Label48.Text = "mm"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.PaleGreen
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Location = New System.Drawing.Point(328, 90)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(186, 35)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(102, 14)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(75, 16)
        Me.RadioButton6.TabIndex = 1
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "２．縦方向"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(9, 14)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(75, 16)
        Me.RadioButton5.TabIndex = 0
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "１．横方向"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.Location = New System.Drawing.Point(23, 103)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(124, 15)
        Me.Label53.TabIndex = 27
        Me.Label53.Text = "基準点からの寸法："
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(134, 49)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 40)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(275, 16)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(75, 19)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "４．右下"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(190, 16)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(75, 19)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "３．右上"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(95, 16)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(75, 19)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "２．左下"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(9, 16)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(75, 19)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "１．左上"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.Location = New System.Drawing.Point(24, 67)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(90, 15)
        Me.Label52.TabIndex = 25
        Me.Label52.Text = "加工基準点："
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.Location = New System.Drawing.Point(360, 25)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(16, 15)
        Me.Label38.TabIndex = 24
        Me.Label38.Text = "X"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.Location = New System.Drawing.Point(236, 25)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(16, 15)
        Me.Label39.TabIndex = 23
        Me.Label39.Text = "X"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.Location = New System.Drawing.Point(478, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(29, 15)
        Me.Label40.TabIndex = 22
        Me.Label40.Text = "mm"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.Location = New System.Drawing.Point(412, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(32, 15)
        Me.Label41.TabIndex = 21
        Me.Label41.Text = "高さ"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.Location = New System.Drawing.Point(287, 3)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(22, 15)
        Me.Label42.TabIndex = 20
        Me.Label42.Text = "縦"
        '
        'txtLenZ
        '
        Me.txtLenZ.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLenZ.Location = New System.Drawing.Point(388, 22)
        Me.txtLenZ.Name = "txtLenZ"
        Me.txtLenZ.Size = New System.Drawing.Size(84, 22)
        Me.txtLenZ.TabIndex = 3
        '
        'txtLenY
        '
        Me.txtLenY.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLenY.Location = New System.Drawing.Point(263, 22)
        Me.txtLenY.Name = "txtLenY"
        Me.txtLenY.Size = New System.Drawing.Size(84, 22)
        Me.txtLenY.TabIndex = 2
        '
        'txtLenX
        '
        Me.txtLenX.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLenX.Location = New System.Drawing.Point(143, 21)
        Me.txtLenX.Name = "txtLenX"
        Me.txtLenX.Size = New System.Drawing.Size(84, 22)
        Me.txtLenX.TabIndex = 1
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.Location = New System.Drawing.Point(171, 5)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(22, 15)
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "横"
        '
        'txtAngle
        '
        Me.txtAngle.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAngle.Location = New System.Drawing.Point(168, 129)
        Me.txtAngle.Name = "txtAngle"
        Me.txtAngle.Size = New System.Drawing.Size(84, 22)
        Me.txtAngle.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Blue
        Me.Label45.Location = New System.Drawing.Point(10, 17)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(118, 24)
        Me.Label45.TabIndex = 2
        Me.Label45.Text = "材料寸法："
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.Location = New System.Drawing.Point(259, 132)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(22, 15)
        Me.Label47.TabIndex = 5
        Me.Label47.Text = "度"
        '
        'btnKozai
        '
        Me.btnKozai.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnKozai.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKozai.Location = New System.Drawing.Point(821, 471)
        Me.btnKozai.Name = "btnKozai"
        Me.btnKozai.Size = New System.Drawing.Size(110, 33)
        Me.btnKozai.TabIndex = 3
        Me.btnKozai.Text = "図形表示"
        Me.btnKozai.UseVisualStyleBackColor = False
        '
        'BtnAra
        '
        Me.BtnAra.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnAra.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnAra.Location = New System.Drawing.Point(831, 527)
        Me.BtnAra.Name = "BtnAra"
        Me.BtnAra.Size = New System.Drawing.Size(100, 31)
        Me.BtnAra.TabIndex = 11
        Me.BtnAra.Text = "荒取り表示"
        Me.BtnAra.UseVisualStyleBackColor = False
        '
        'BtnSiage
        '
        Me.BtnSiage.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnSiage.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSiage.Location = New System.Drawing.Point(831, 562)
        Me.BtnSiage.Name = "BtnSiage"
        Me.BtnSiage.Size = New System.Drawing.Size(100, 31)
        Me.BtnSiage.TabIndex = 12
        Me.BtnSiage.Text = "仕上げ表示"
        Me.BtnSiage.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.RdobtnNo)
        Me.Panel5.Controls.Add(Me.RdobtnYes)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Location = New System.Drawing.Point(392, 472)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(200, 33)
        Me.Panel5.TabIndex = 4
        '
        'RdobtnNo
        '
        Me.RdobtnNo.AutoSize = True
        Me.RdobtnNo.Checked = True
        Me.RdobtnNo.Location = New System.Drawing.Point(135, 8)
        Me.RdobtnNo.Name = "RdobtnNo"
        Me.RdobtnNo.Size = New System.Drawing.Size(42, 16)
        Me.RdobtnNo.TabIndex = 2
        Me.RdobtnNo.TabStop = True
        Me.RdobtnNo.Text = "なし"
        Me.RdobtnNo.UseVisualStyleBackColor = True
        '
        'RdobtnYes
        '
        Me.RdobtnYes.AutoSize = True
        Me.RdobtnYes.Location = New System.Drawing.Point(79, 8)
        Me.RdobtnYes.Name = "RdobtnYes"
        Me.RdobtnYes.Size = New System.Drawing.Size(41, 16)
        Me.RdobtnYes.TabIndex = 1
        Me.RdobtnYes.Text = "あり"
        Me.RdobtnYes.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(11, 6)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(38, 16)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "G92"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.Location = New System.Drawing.Point(703, 508)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(234, 16)
        Me.Label37.TabIndex = 48
        Me.Label37.Text = "------- Graphic Display -------"
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources.Kozai_Ara2
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Location = New System.Drawing.Point(391, 12)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(270, 253)
        Me.Panel3.TabIndex = 46
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = My.Resources.Resources.Kozai_Siage2
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Location = New System.Drawing.Point(683, 11)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(248, 253)
        Me.Panel4.TabIndex = 24
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.Rdobtn2way)
        Me.Panel7.Controls.Add(Me.Rdobtn1way)
        Me.Panel7.Location = New System.Drawing.Point(608, 472)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(170, 33)
        Me.Panel7.TabIndex = 5
        '
        'Rdobtn2way
        '
        Me.Rdobtn2way.AutoSize = True
        Me.Rdobtn2way.Checked = True
        Me.Rdobtn2way.Location = New System.Drawing.Point(90, 8)
        Me.Rdobtn2way.Name = "Rdobtn2way"
        Me.Rdobtn2way.Size = New System.Drawing.Size(47, 16)
        Me.Rdobtn2way.TabIndex = 2
        Me.Rdobtn2way.TabStop = True
        Me.Rdobtn2way.Text = "往復"
        Me.Rdobtn2way.UseVisualStyleBackColor = True
        '
        'Rdobtn1way
        '
        Me.Rdobtn1way.AutoSize = True
        Me.Rdobtn1way.Location = New System.Drawing.Point(11, 8)
        Me.Rdobtn1way.Name = "Rdobtn1way"
        Me.Rdobtn1way.Size = New System.Drawing.Size(59, 16)
        Me.Rdobtn1way.TabIndex = 1
        Me.Rdobtn1way.Text = "一方向"
        Me.Rdobtn1way.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(336, 574)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 15)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "荒取りファイル："
        '
        'txtFile
        '
        Me.txtFile.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFile.Location = New System.Drawing.Point(442, 599)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(130, 23)
        Me.txtFile.TabIndex = 7
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(336, 601)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(99, 15)
        Me.Label30.TabIndex = 41
        Me.Label30.Text = "仕上げファイル："
        '
        'txtFile2
        '
        Me.txtFile2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFile2.Location = New System.Drawing.Point(442, 570)
        Me.txtFile2.Name = "txtFile2"
        Me.txtFile2.Size = New System.Drawing.Size(130, 23)
        Me.txtFile2.TabIndex = 6
        '
        'txtFile4
        '
        Me.txtFile4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFile4.Location = New System.Drawing.Point(126, 572)
        Me.txtFile4.Name = "txtFile4"
        Me.txtFile4.Size = New System.Drawing.Size(130, 23)
        Me.txtFile4.TabIndex = 49
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.Location = New System.Drawing.Point(18, 605)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(97, 15)
        Me.Label51.TabIndex = 52
        Me.Label51.Text = "仕上げチェック："
        '
        'txtFile3
        '
        Me.txtFile3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFile3.Location = New System.Drawing.Point(126, 601)
        Me.txtFile3.Name = "txtFile3"
        Me.txtFile3.Size = New System.Drawing.Size(130, 23)
        Me.txtFile3.TabIndex = 50
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.Location = New System.Drawing.Point(21, 576)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(94, 15)
        Me.Label55.TabIndex = 51
        Me.Label55.Text = "荒取りチェック："
        '
        'BtnAraCheck
        '
        Me.BtnAraCheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnAraCheck.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnAraCheck.Location = New System.Drawing.Point(719, 527)
        Me.BtnAraCheck.Name = "BtnAraCheck"
        Me.BtnAraCheck.Size = New System.Drawing.Size(100, 31)
        Me.BtnAraCheck.TabIndex = 53
        Me.BtnAraCheck.Text = "荒取りチェック"
        Me.BtnAraCheck.UseVisualStyleBackColor = False
        '
        'BtnSiageCheck
        '
        Me.BtnSiageCheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnSiageCheck.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSiageCheck.Location = New System.Drawing.Point(720, 562)
        Me.BtnSiageCheck.Name = "BtnSiageCheck"
        Me.BtnSiageCheck.Size = New System.Drawing.Size(100, 32)
        Me.BtnSiageCheck.TabIndex = 54
        Me.BtnSiageCheck.Text = "仕上チェック"
        Me.BtnSiageCheck.UseVisualStyleBackColor = False
        '
        'btnEditF
        '
        Me.btnEditF.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnEditF.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEditF.Location = New System.Drawing.Point(578, 599)
        Me.btnEditF.Name = "btnEditF"
        Me.btnEditF.Size = New System.Drawing.Size(55, 28)
        Me.btnEditF.TabIndex = 181
        Me.btnEditF.Text = "編集"
        Me.btnEditF.UseVisualStyleBackColor = False
        '
        'btnEditR
        '
        Me.btnEditR.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnEditR.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEditR.Location = New System.Drawing.Point(578, 567)
        Me.btnEditR.Name = "btnEditR"
        Me.btnEditR.Size = New System.Drawing.Size(55, 28)
        Me.btnEditR.TabIndex = 180
        Me.btnEditR.Text = "編集"
        Me.btnEditR.UseVisualStyleBackColor = False
        '
        'btnEditRC
        '
        Me.btnEditRC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnEditRC.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEditRC.Location = New System.Drawing.Point(264, 567)
        Me.btnEditRC.Name = "btnEditRC"
        Me.btnEditRC.Size = New System.Drawing.Size(55, 28)
        Me.btnEditRC.TabIndex = 179
        Me.btnEditRC.Text = "編集"
        Me.btnEditRC.UseVisualStyleBackColor = False
        '
        'btnEditFC
        '
        Me.btnEditFC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnEditFC.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEditFC.Location = New System.Drawing.Point(264, 599)
        Me.btnEditFC.Name = "btnEditFC"
        Me.btnEditFC.Size = New System.Drawing.Size(55, 28)
        Me.btnEditFC.TabIndex = 182
        Me.btnEditFC.Text = "編集"
        Me.btnEditFC.UseVisualStyleBackColor = False
        '
        'BtnTimeS
        '
        Me.BtnTimeS.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnTimeS.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnTimeS.Location = New System.Drawing.Point(640, 599)
        Me.BtnTimeS.Name = "BtnTimeS"
        Me.BtnTimeS.Size = New System.Drawing.Size(58, 28)
        Me.BtnTimeS.TabIndex = 207
        Me.BtnTimeS.Text = "時間"
        Me.BtnTimeS.UseVisualStyleBackColor = False
        '
        'BtnTimeA
        '
        Me.BtnTimeA.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnTimeA.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnTimeA.Location = New System.Drawing.Point(639, 567)
        Me.BtnTimeA.Name = "BtnTimeA"
        Me.BtnTimeA.Size = New System.Drawing.Size(59, 28)
        Me.BtnTimeA.TabIndex = 206
        Me.BtnTimeA.Text = "時間"
        Me.BtnTimeA.UseVisualStyleBackColor = False
        '
        'FormKozai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.NavajoWhite
        Me.ClientSize = New System.Drawing.Size(949, 647)
        Me.Controls.Add(Me.BtnTimeS)
        Me.Controls.Add(Me.BtnTimeA)
        Me.Controls.Add(Me.btnEditFC)
        Me.Controls.Add(Me.btnEditF)
        Me.Controls.Add(Me.BtnSiageCheck)
        Me.Controls.Add(Me.BtnAraCheck)
        Me.Controls.Add(Me.btnEditR)
        Me.Controls.Add(Me.txtFile4)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.btnEditRC)
        Me.Controls.Add(Me.txtFile3)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.btnKozai)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.BtnSiage)
        Me.Controls.Add(Me.BtnAra)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.txtFile2)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.txtDir)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnExe)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FormKozai"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "鋼材合わせ面　定義＆作成"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
