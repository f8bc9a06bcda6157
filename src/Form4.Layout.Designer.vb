Partial Class Form4
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        GroupBox401 = New GroupBox()
        RadioButton1 = New RadioButton()
        Radio402 = New RadioButton()
        TextBox404 = New TextBox()
        Label407 = New Label()
        Label405 = New Label()
        TextBox407 = New TextBox()
        Label402 = New Label()
        TextBox406 = New TextBox()
        TextBox405 = New TextBox()
        TextBox401 = New TextBox()
        Label404 = New Label()
        TextBox402 = New TextBox()
        Label401 = New Label()
        Label406 = New Label()
        Button401 = New Button()
        Button402 = New Button()
        TextBox410 = New TextBox()
        TextBox409 = New TextBox()
        TextBox408 = New TextBox()
        Label408 = New Label()
        Label409 = New Label()
        Label410 = New Label()
        PictureBox401 = New PictureBox()
        GroupBox404 = New GroupBox()
        Label14 = New Label()
        Label3 = New Label()
        Label1 = New Label()
        Label515 = New Label()
        Label19 = New Label()
        TextBox19 = New TextBox()
        TextBox20 = New TextBox()
        Label18 = New Label()
        TextBox17 = New TextBox()
        TextBox18 = New TextBox()
        Label17 = New Label()
        TextBox15 = New TextBox()
        TextBox16 = New TextBox()
        Label16 = New Label()
        TextBox13 = New TextBox()
        TextBox14 = New TextBox()
        PictureBox1 = New PictureBox()
        Label12 = New Label()
        TextBox11 = New TextBox()
        TextBox12 = New TextBox()
        Label11 = New Label()
        TextBox9 = New TextBox()
        TextBox10 = New TextBox()
        Label10 = New Label()
        TextBox7 = New TextBox()
        TextBox8 = New TextBox()
        Label9 = New Label()
        TextBox5 = New TextBox()
        TextBox6 = New TextBox()
        Label8 = New Label()
        TextBox3 = New TextBox()
        TextBox4 = New TextBox()
        Label7 = New Label()
        Label4 = New Label()
        Label5 = New Label()
        Label6 = New Label()
        TextBox1 = New TextBox()
        TextBox2 = New TextBox()
        Label15 = New Label()
        Label2 = New Label()
        TextBox21 = New TextBox()
        Label13 = New Label()
        Label20 = New Label()
        TextBox22 = New TextBox()
        TextBox23 = New TextBox()
        Label21 = New Label()
        TextBox24 = New TextBox()
        Label22 = New Label()
        TextBox25 = New TextBox()
        Label23 = New Label()
        Label24 = New Label()
        TextBox26 = New TextBox()
        GroupBox1 = New GroupBox()
        Label27 = New Label()
        Label28 = New Label()
        TextBox27 = New TextBox()
        GroupBox401.SuspendLayout()
        CType(PictureBox401, ComponentModel.ISupportInitialize).BeginInit()
        GroupBox404.SuspendLayout()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        GroupBox1.SuspendLayout()
        SuspendLayout()
        ' 
        ' GroupBox401
        ' 
        GroupBox401.Controls.Add(RadioButton1)
        GroupBox401.Controls.Add(Radio402)
        GroupBox401.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        GroupBox401.Location = New Point(8, 8)
        GroupBox401.Name = "GroupBox401"
        GroupBox401.Size = New Size(286, 77)
        GroupBox401.TabIndex = 0
        GroupBox401.TabStop = False
        GroupBox401.Text = "地下水状態"
        ' 
        ' RadioButton1
        ' 
        RadioButton1.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        RadioButton1.Location = New Point(9, 49)
        RadioButton1.Name = "RadioButton1"
        RadioButton1.Size = New Size(263, 18)
        RadioButton1.TabIndex = 2
        RadioButton1.Text = "被圧地下水(基本データで選択)"
        ' 
        ' Radio402
        ' 
        Radio402.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Radio402.Location = New Point(9, 25)
        Radio402.Name = "Radio402"
        Radio402.Size = New Size(263, 18)
        Radio402.TabIndex = 1
        Radio402.Text = "不圧地下水(基本データで選択)"
        ' 
        ' TextBox404
        ' 
        TextBox404.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox404.ImeMode = ImeMode.Disable
        TextBox404.Location = New Point(320, 144)
        TextBox404.Multiline = True
        TextBox404.Name = "TextBox404"
        TextBox404.Size = New Size(88, 24)
        TextBox404.TabIndex = 4
        TextBox404.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label407
        ' 
        Label407.BorderStyle = BorderStyle.FixedSingle
        Label407.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label407.Location = New Point(8, 240)
        Label407.Name = "Label407"
        Label407.Size = New Size(312, 24)
        Label407.TabIndex = 19
        Label407.Text = "排水ポンプ効率    　　　　 　　　　　　 η"
        Label407.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label405
        ' 
        Label405.BorderStyle = BorderStyle.FixedSingle
        Label405.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label405.Location = New Point(8, 216)
        Label405.Name = "Label405"
        Label405.Size = New Size(312, 24)
        Label405.TabIndex = 17
        Label405.Text = "ウェルポイント1本当りの揚水能力　  ｑ(m3/min)"
        Label405.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TextBox407
        ' 
        TextBox407.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox407.ImeMode = ImeMode.Disable
        TextBox407.Location = New Point(320, 240)
        TextBox407.Multiline = True
        TextBox407.Name = "TextBox407"
        TextBox407.Size = New Size(88, 24)
        TextBox407.TabIndex = 7
        TextBox407.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label402
        ' 
        Label402.BorderStyle = BorderStyle.FixedSingle
        Label402.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label402.Location = New Point(8, 120)
        Label402.Name = "Label402"
        Label402.Size = New Size(312, 24)
        Label402.TabIndex = 14
        Label402.Text = "初期水位から帯水層下端までの深さ　      H (m)"
        Label402.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TextBox406
        ' 
        TextBox406.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox406.ImeMode = ImeMode.Disable
        TextBox406.Location = New Point(320, 312)
        TextBox406.Multiline = True
        TextBox406.Name = "TextBox406"
        TextBox406.Size = New Size(88, 24)
        TextBox406.TabIndex = 6
        TextBox406.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox405
        ' 
        TextBox405.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox405.ImeMode = ImeMode.Disable
        TextBox405.Location = New Point(320, 216)
        TextBox405.Multiline = True
        TextBox405.Name = "TextBox405"
        TextBox405.Size = New Size(88, 24)
        TextBox405.TabIndex = 5
        TextBox405.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox401
        ' 
        TextBox401.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox401.ImeMode = ImeMode.Disable
        TextBox401.Location = New Point(320, 96)
        TextBox401.Multiline = True
        TextBox401.Name = "TextBox401"
        TextBox401.Size = New Size(88, 24)
        TextBox401.TabIndex = 1
        TextBox401.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label404
        ' 
        Label404.BorderStyle = BorderStyle.FixedSingle
        Label404.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label404.Location = New Point(8, 144)
        Label404.Name = "Label404"
        Label404.Size = New Size(312, 24)
        Label404.TabIndex = 16
        Label404.Text = "計画水位低下量  　　　　　　　　　  　  S (m)"
        Label404.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TextBox402
        ' 
        TextBox402.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox402.ForeColor = SystemColors.WindowText
        TextBox402.ImeMode = ImeMode.Disable
        TextBox402.Location = New Point(320, 120)
        TextBox402.Multiline = True
        TextBox402.Name = "TextBox402"
        TextBox402.Size = New Size(88, 24)
        TextBox402.TabIndex = 2
        TextBox402.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label401
        ' 
        Label401.BorderStyle = BorderStyle.FixedSingle
        Label401.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label401.Location = New Point(8, 96)
        Label401.Name = "Label401"
        Label401.Size = New Size(312, 24)
        Label401.TabIndex = 13
        Label401.Text = "地表面から初期水位までの深さ　　 　     GL(m)"
        Label401.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label406
        ' 
        Label406.BorderStyle = BorderStyle.FixedSingle
        Label406.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label406.Location = New Point(8, 312)
        Label406.Name = "Label406"
        Label406.Size = New Size(312, 24)
        Label406.TabIndex = 18
        Label406.Text = "揚水継続時間 (一般に t=14400 min)     t (min)"
        Label406.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Button401
        ' 
        Button401.BackColor = SystemColors.Control
        Button401.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Button401.Location = New Point(328, 12)
        Button401.Name = "Button401"
        Button401.Size = New Size(80, 23)
        Button401.TabIndex = 11
        Button401.Text = "OK"
        Button401.UseVisualStyleBackColor = False
        ' 
        ' Button402
        ' 
        Button402.BackColor = SystemColors.Control
        Button402.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Button402.Location = New Point(328, 52)
        Button402.Name = "Button402"
        Button402.Size = New Size(80, 23)
        Button402.TabIndex = 12
        Button402.Text = "キャンセル"
        Button402.UseVisualStyleBackColor = False
        ' 
        ' TextBox410
        ' 
        TextBox410.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox410.ImeMode = ImeMode.Disable
        TextBox410.Location = New Point(320, 336)
        TextBox410.Multiline = True
        TextBox410.Name = "TextBox410"
        TextBox410.Size = New Size(88, 24)
        TextBox410.TabIndex = 10
        TextBox410.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox409
        ' 
        TextBox409.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox409.ImeMode = ImeMode.Disable
        TextBox409.Location = New Point(320, 288)
        TextBox409.Multiline = True
        TextBox409.Name = "TextBox409"
        TextBox409.Size = New Size(88, 24)
        TextBox409.TabIndex = 9
        TextBox409.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox408
        ' 
        TextBox408.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox408.ForeColor = Color.Red
        TextBox408.ImeMode = ImeMode.Disable
        TextBox408.Location = New Point(320, 264)
        TextBox408.Multiline = True
        TextBox408.Name = "TextBox408"
        TextBox408.ReadOnly = True
        TextBox408.Size = New Size(112, 24)
        TextBox408.TabIndex = 8
        TextBox408.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label408
        ' 
        Label408.BorderStyle = BorderStyle.FixedSingle
        Label408.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label408.Location = New Point(8, 264)
        Label408.Name = "Label408"
        Label408.Size = New Size(312, 24)
        Label408.TabIndex = 20
        Label408.Text = "透水係数(加重平均値：層別データより)K(m/min)"
        Label408.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label409
        ' 
        Label409.BorderStyle = BorderStyle.FixedSingle
        Label409.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label409.Location = New Point(8, 288)
        Label409.Name = "Label409"
        Label409.Size = New Size(312, 24)
        Label409.TabIndex = 21
        Label409.Text = "貯留係数                                S"
        Label409.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label410
        ' 
        Label410.BorderStyle = BorderStyle.FixedSingle
        Label410.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label410.Location = New Point(8, 336)
        Label410.Name = "Label410"
        Label410.Size = New Size(312, 24)
        Label410.TabIndex = 22
        Label410.Text = "揚水安全率                              ｆ"
        Label410.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' PictureBox401
        ' 
        PictureBox401.BorderStyle = BorderStyle.FixedSingle
        PictureBox401.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        PictureBox401.Location = New Point(440, 22)
        PictureBox401.Name = "PictureBox401"
        PictureBox401.Size = New Size(336, 280)
        PictureBox401.TabIndex = 23
        PictureBox401.TabStop = False
        ' 
        ' GroupBox404
        ' 
        GroupBox404.Controls.Add(Label14)
        GroupBox404.Controls.Add(Label3)
        GroupBox404.Controls.Add(Label1)
        GroupBox404.Controls.Add(Label515)
        GroupBox404.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        GroupBox404.Location = New Point(608, 456)
        GroupBox404.Name = "GroupBox404"
        GroupBox404.Size = New Size(168, 143)
        GroupBox404.TabIndex = 29
        GroupBox404.TabStop = False
        GroupBox404.Text = "*参考"
        ' 
        ' Label14
        ' 
        Label14.ForeColor = SystemColors.HotTrack
        Label14.Location = New Point(4, 118)
        Label14.Name = "Label14"
        Label14.Size = New Size(160, 18)
        Label14.TabIndex = 33
        Label14.Text = "ポンプ効率η=0.5～0.7"
        ' 
        ' Label3
        ' 
        Label3.Location = New Point(8, 102)
        Label3.Name = "Label3"
        Label3.Size = New Size(152, 18)
        Label3.TabIndex = 5
        Label3.Text = "排水ポンプ効率の概略値"
        ' 
        ' Label1
        ' 
        Label1.Location = New Point(8, 16)
        Label1.Name = "Label1"
        Label1.Size = New Size(136, 16)
        Label1.TabIndex = 2
        Label1.Text = "貯留係数の概略値"
        ' 
        ' Label515
        ' 
        Label515.ForeColor = SystemColors.HotTrack
        Label515.Location = New Point(8, 32)
        Label515.Name = "Label515"
        Label515.Size = New Size(152, 72)
        Label515.TabIndex = 1
        Label515.Text = "不圧地下水" & vbCrLf & " S=0.001～0.0001" & vbCrLf & "被圧地下水" & vbCrLf & " S=0.35～0.01" & vbCrLf
        Label515.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label19
        ' 
        Label19.BorderStyle = BorderStyle.Fixed3D
        Label19.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label19.Location = New Point(8, 723)
        Label19.Name = "Label19"
        Label19.Size = New Size(48, 24)
        Label19.TabIndex = 61
        Label19.Text = "10"
        Label19.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox19
        ' 
        TextBox19.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox19.ImeMode = ImeMode.Disable
        TextBox19.Location = New Point(56, 724)
        TextBox19.Multiline = True
        TextBox19.Name = "TextBox19"
        TextBox19.Size = New Size(88, 24)
        TextBox19.TabIndex = 59
        TextBox19.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox20
        ' 
        TextBox20.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox20.ImeMode = ImeMode.Disable
        TextBox20.Location = New Point(144, 724)
        TextBox20.Multiline = True
        TextBox20.Name = "TextBox20"
        TextBox20.Size = New Size(136, 24)
        TextBox20.TabIndex = 60
        TextBox20.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label18
        ' 
        Label18.BorderStyle = BorderStyle.Fixed3D
        Label18.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label18.Location = New Point(8, 699)
        Label18.Name = "Label18"
        Label18.Size = New Size(48, 24)
        Label18.TabIndex = 58
        Label18.Text = "9"
        Label18.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox17
        ' 
        TextBox17.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox17.ImeMode = ImeMode.Disable
        TextBox17.Location = New Point(56, 700)
        TextBox17.Multiline = True
        TextBox17.Name = "TextBox17"
        TextBox17.Size = New Size(88, 24)
        TextBox17.TabIndex = 56
        TextBox17.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox18
        ' 
        TextBox18.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox18.ImeMode = ImeMode.Disable
        TextBox18.Location = New Point(144, 700)
        TextBox18.Multiline = True
        TextBox18.Name = "TextBox18"
        TextBox18.Size = New Size(136, 24)
        TextBox18.TabIndex = 57
        TextBox18.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label17
        ' 
        Label17.BorderStyle = BorderStyle.Fixed3D
        Label17.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label17.Location = New Point(8, 675)
        Label17.Name = "Label17"
        Label17.Size = New Size(48, 24)
        Label17.TabIndex = 55
        Label17.Text = "8"
        Label17.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox15
        ' 
        TextBox15.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox15.ImeMode = ImeMode.Disable
        TextBox15.Location = New Point(56, 676)
        TextBox15.Multiline = True
        TextBox15.Name = "TextBox15"
        TextBox15.Size = New Size(88, 24)
        TextBox15.TabIndex = 53
        TextBox15.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox16
        ' 
        TextBox16.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox16.ImeMode = ImeMode.Disable
        TextBox16.Location = New Point(144, 676)
        TextBox16.Multiline = True
        TextBox16.Name = "TextBox16"
        TextBox16.Size = New Size(136, 24)
        TextBox16.TabIndex = 54
        TextBox16.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label16
        ' 
        Label16.BorderStyle = BorderStyle.Fixed3D
        Label16.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label16.Location = New Point(8, 651)
        Label16.Name = "Label16"
        Label16.Size = New Size(48, 24)
        Label16.TabIndex = 52
        Label16.Text = "7"
        Label16.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox13
        ' 
        TextBox13.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox13.ImeMode = ImeMode.Disable
        TextBox13.Location = New Point(56, 652)
        TextBox13.Multiline = True
        TextBox13.Name = "TextBox13"
        TextBox13.Size = New Size(88, 24)
        TextBox13.TabIndex = 50
        TextBox13.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox14
        ' 
        TextBox14.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox14.ImeMode = ImeMode.Disable
        TextBox14.Location = New Point(144, 652)
        TextBox14.Multiline = True
        TextBox14.Name = "TextBox14"
        TextBox14.Size = New Size(136, 24)
        TextBox14.TabIndex = 51
        TextBox14.TextAlign = HorizontalAlignment.Right
        ' 
        ' PictureBox1
        ' 
        PictureBox1.BackColor = SystemColors.ActiveCaptionText
        PictureBox1.BorderStyle = BorderStyle.FixedSingle
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(296, 461)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(304, 224)
        PictureBox1.TabIndex = 49
        PictureBox1.TabStop = False
        ' 
        ' Label12
        ' 
        Label12.BorderStyle = BorderStyle.Fixed3D
        Label12.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label12.Location = New Point(8, 627)
        Label12.Name = "Label12"
        Label12.Size = New Size(48, 24)
        Label12.TabIndex = 45
        Label12.Text = "6"
        Label12.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox11
        ' 
        TextBox11.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox11.ImeMode = ImeMode.Disable
        TextBox11.Location = New Point(56, 628)
        TextBox11.Multiline = True
        TextBox11.Name = "TextBox11"
        TextBox11.Size = New Size(88, 24)
        TextBox11.TabIndex = 43
        TextBox11.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox12
        ' 
        TextBox12.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox12.ImeMode = ImeMode.Disable
        TextBox12.Location = New Point(144, 628)
        TextBox12.Multiline = True
        TextBox12.Name = "TextBox12"
        TextBox12.Size = New Size(136, 24)
        TextBox12.TabIndex = 44
        TextBox12.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label11
        ' 
        Label11.BorderStyle = BorderStyle.Fixed3D
        Label11.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label11.Location = New Point(8, 603)
        Label11.Name = "Label11"
        Label11.Size = New Size(48, 24)
        Label11.TabIndex = 42
        Label11.Text = "5"
        Label11.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox9
        ' 
        TextBox9.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox9.ImeMode = ImeMode.Disable
        TextBox9.Location = New Point(56, 604)
        TextBox9.Multiline = True
        TextBox9.Name = "TextBox9"
        TextBox9.Size = New Size(88, 24)
        TextBox9.TabIndex = 40
        TextBox9.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox10
        ' 
        TextBox10.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox10.ImeMode = ImeMode.Disable
        TextBox10.Location = New Point(144, 604)
        TextBox10.Multiline = True
        TextBox10.Name = "TextBox10"
        TextBox10.Size = New Size(136, 24)
        TextBox10.TabIndex = 41
        TextBox10.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label10
        ' 
        Label10.BorderStyle = BorderStyle.Fixed3D
        Label10.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label10.Location = New Point(8, 579)
        Label10.Name = "Label10"
        Label10.Size = New Size(48, 24)
        Label10.TabIndex = 39
        Label10.Text = "4"
        Label10.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox7
        ' 
        TextBox7.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox7.ImeMode = ImeMode.Disable
        TextBox7.Location = New Point(56, 580)
        TextBox7.Multiline = True
        TextBox7.Name = "TextBox7"
        TextBox7.Size = New Size(88, 24)
        TextBox7.TabIndex = 37
        TextBox7.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox8
        ' 
        TextBox8.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox8.ImeMode = ImeMode.Disable
        TextBox8.Location = New Point(144, 580)
        TextBox8.Multiline = True
        TextBox8.Name = "TextBox8"
        TextBox8.Size = New Size(136, 24)
        TextBox8.TabIndex = 38
        TextBox8.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label9
        ' 
        Label9.BorderStyle = BorderStyle.Fixed3D
        Label9.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label9.Location = New Point(8, 555)
        Label9.Name = "Label9"
        Label9.Size = New Size(48, 24)
        Label9.TabIndex = 36
        Label9.Text = "3"
        Label9.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox5
        ' 
        TextBox5.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox5.ImeMode = ImeMode.Disable
        TextBox5.Location = New Point(56, 556)
        TextBox5.Multiline = True
        TextBox5.Name = "TextBox5"
        TextBox5.Size = New Size(88, 24)
        TextBox5.TabIndex = 34
        TextBox5.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox6
        ' 
        TextBox6.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox6.ImeMode = ImeMode.Disable
        TextBox6.Location = New Point(144, 556)
        TextBox6.Multiline = True
        TextBox6.Name = "TextBox6"
        TextBox6.Size = New Size(136, 24)
        TextBox6.TabIndex = 35
        TextBox6.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label8
        ' 
        Label8.BorderStyle = BorderStyle.Fixed3D
        Label8.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label8.Location = New Point(8, 531)
        Label8.Name = "Label8"
        Label8.Size = New Size(48, 24)
        Label8.TabIndex = 33
        Label8.Text = "2"
        Label8.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox3
        ' 
        TextBox3.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox3.ImeMode = ImeMode.Disable
        TextBox3.Location = New Point(56, 532)
        TextBox3.Multiline = True
        TextBox3.Name = "TextBox3"
        TextBox3.Size = New Size(88, 24)
        TextBox3.TabIndex = 31
        TextBox3.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox4
        ' 
        TextBox4.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox4.ImeMode = ImeMode.Disable
        TextBox4.Location = New Point(144, 532)
        TextBox4.Multiline = True
        TextBox4.Name = "TextBox4"
        TextBox4.Size = New Size(136, 24)
        TextBox4.TabIndex = 32
        TextBox4.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label7
        ' 
        Label7.BorderStyle = BorderStyle.Fixed3D
        Label7.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label7.Location = New Point(8, 507)
        Label7.Name = "Label7"
        Label7.Size = New Size(48, 24)
        Label7.TabIndex = 30
        Label7.Text = "1"
        Label7.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label4
        ' 
        Label4.BorderStyle = BorderStyle.FixedSingle
        Label4.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label4.Location = New Point(8, 483)
        Label4.Name = "Label4"
        Label4.Size = New Size(48, 24)
        Label4.TabIndex = 29
        Label4.Text = "層番号"
        Label4.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label5
        ' 
        Label5.BorderStyle = BorderStyle.FixedSingle
        Label5.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label5.Location = New Point(56, 484)
        Label5.Name = "Label5"
        Label5.Size = New Size(88, 24)
        Label5.TabIndex = 27
        Label5.Text = "層厚　h(m)"
        Label5.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label6
        ' 
        Label6.BorderStyle = BorderStyle.FixedSingle
        Label6.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label6.Location = New Point(144, 484)
        Label6.Name = "Label6"
        Label6.Size = New Size(136, 24)
        Label6.TabIndex = 28
        Label6.Text = "透水係数　K(m/min)"
        Label6.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox1
        ' 
        TextBox1.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox1.ImeMode = ImeMode.Disable
        TextBox1.Location = New Point(56, 508)
        TextBox1.Multiline = True
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(88, 24)
        TextBox1.TabIndex = 23
        TextBox1.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox2
        ' 
        TextBox2.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox2.ImeMode = ImeMode.Disable
        TextBox2.Location = New Point(144, 508)
        TextBox2.Multiline = True
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New Size(136, 24)
        TextBox2.TabIndex = 24
        TextBox2.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label15
        ' 
        Label15.FlatStyle = FlatStyle.Popup
        Label15.Font = New Font("ＭＳ ゴシック", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label15.ForeColor = SystemColors.HotTrack
        Label15.Location = New Point(296, 696)
        Label15.Name = "Label15"
        Label15.Size = New Size(376, 24)
        Label15.TabIndex = 48
        Label15.Text = "＊　各層のデータは地表面より順番に入力する"
        ' 
        ' Label2
        ' 
        Label2.BorderStyle = BorderStyle.FixedSingle
        Label2.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label2.Location = New Point(8, 460)
        Label2.Name = "Label2"
        Label2.Size = New Size(272, 24)
        Label2.TabIndex = 62
        Label2.Text = "各層別地質データ"
        Label2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox21
        ' 
        TextBox21.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox21.ImeMode = ImeMode.Disable
        TextBox21.Location = New Point(320, 192)
        TextBox21.Multiline = True
        TextBox21.Name = "TextBox21"
        TextBox21.Size = New Size(88, 24)
        TextBox21.TabIndex = 64
        TextBox21.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label13
        ' 
        Label13.BorderStyle = BorderStyle.FixedSingle
        Label13.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label13.Location = New Point(8, 168)
        Label13.Name = "Label13"
        Label13.Size = New Size(312, 24)
        Label13.TabIndex = 65
        Label13.Text = "透水層厚　  　　　　　　　　　　　　    B (m)"
        Label13.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label20
        ' 
        Label20.BorderStyle = BorderStyle.FixedSingle
        Label20.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label20.Location = New Point(8, 192)
        Label20.Name = "Label20"
        Label20.Size = New Size(312, 24)
        Label20.TabIndex = 66
        Label20.Text = "内水位以深の井戸の長さ 　　　　　 　 　 W (m)"
        Label20.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TextBox22
        ' 
        TextBox22.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox22.ImeMode = ImeMode.Disable
        TextBox22.Location = New Point(320, 168)
        TextBox22.Multiline = True
        TextBox22.Name = "TextBox22"
        TextBox22.Size = New Size(88, 24)
        TextBox22.TabIndex = 67
        TextBox22.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox23
        ' 
        TextBox23.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox23.ImeMode = ImeMode.Disable
        TextBox23.Location = New Point(320, 360)
        TextBox23.Multiline = True
        TextBox23.Name = "TextBox23"
        TextBox23.Size = New Size(88, 24)
        TextBox23.TabIndex = 68
        TextBox23.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label21
        ' 
        Label21.BorderStyle = BorderStyle.FixedSingle
        Label21.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label21.Location = New Point(8, 360)
        Label21.Name = "Label21"
        Label21.Size = New Size(312, 24)
        Label21.TabIndex = 69
        Label21.Text = "止水壁の厚さ                           ｄ (m)"
        Label21.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TextBox24
        ' 
        TextBox24.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox24.ImeMode = ImeMode.Disable
        TextBox24.Location = New Point(320, 384)
        TextBox24.Multiline = True
        TextBox24.Name = "TextBox24"
        TextBox24.Size = New Size(88, 24)
        TextBox24.TabIndex = 70
        TextBox24.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label22
        ' 
        Label22.BorderStyle = BorderStyle.FixedSingle
        Label22.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label22.Location = New Point(8, 384)
        Label22.Name = "Label22"
        Label22.Size = New Size(312, 24)
        Label22.TabIndex = 71
        Label22.Text = "止水壁の深さ(地表から先端まで)         Lw（m)"
        Label22.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TextBox25
        ' 
        TextBox25.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox25.ImeMode = ImeMode.Disable
        TextBox25.Location = New Point(320, 408)
        TextBox25.Multiline = True
        TextBox25.Name = "TextBox25"
        TextBox25.Size = New Size(88, 24)
        TextBox25.TabIndex = 72
        TextBox25.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label23
        ' 
        Label23.BorderStyle = BorderStyle.FixedSingle
        Label23.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label23.Location = New Point(8, 408)
        Label23.Name = "Label23"
        Label23.Size = New Size(312, 24)
        Label23.TabIndex = 73
        Label23.Text = "止水壁の透水係数                    Kw (m/min)"
        Label23.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label24
        ' 
        Label24.BorderStyle = BorderStyle.Fixed3D
        Label24.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label24.Location = New Point(8, 748)
        Label24.Name = "Label24"
        Label24.Size = New Size(48, 24)
        Label24.TabIndex = 76
        Label24.Text = "合計"
        Label24.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' TextBox26
        ' 
        TextBox26.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox26.ImeMode = ImeMode.Disable
        TextBox26.Location = New Point(56, 748)
        TextBox26.Multiline = True
        TextBox26.Name = "TextBox26"
        TextBox26.ReadOnly = True
        TextBox26.Size = New Size(88, 24)
        TextBox26.TabIndex = 74
        TextBox26.TextAlign = HorizontalAlignment.Right
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Controls.Add(Label27)
        GroupBox1.Controls.Add(Label28)
        GroupBox1.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        GroupBox1.Location = New Point(440, 309)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(336, 125)
        GroupBox1.TabIndex = 77
        GroupBox1.TabStop = False
        GroupBox1.Text = "*参考"
        ' 
        ' Label27
        ' 
        Label27.Location = New Point(8, 18)
        Label27.Name = "Label27"
        Label27.Size = New Size(207, 17)
        Label27.TabIndex = 2
        Label27.Text = "止水壁の透水係数の概略値"
        ' 
        ' Label28
        ' 
        Label28.ForeColor = SystemColors.HotTrack
        Label28.Location = New Point(8, 35)
        Label28.Name = "Label28"
        Label28.Size = New Size(286, 85)
        Label28.TabIndex = 1
        Label28.Text = "鋼矢板" & vbCrLf & " Kw=4×10^-4～6×10^-6 m/min" & vbCrLf & "鋼管矢板" & vbCrLf & " Kw=3.5×10^-5 m/min" & vbCrLf & "ソイルセメント壁" & vbCrLf & " kw=9×10^-6～4×10^-6 m/min"
        Label28.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TextBox27
        ' 
        TextBox27.Font = New Font("ＭＳ ゴシック", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        TextBox27.ForeColor = SystemColors.WindowText
        TextBox27.ImeMode = ImeMode.Disable
        TextBox27.Location = New Point(144, 748)
        TextBox27.Multiline = True
        TextBox27.Name = "TextBox27"
        TextBox27.ReadOnly = True
        TextBox27.Size = New Size(136, 24)
        TextBox27.TabIndex = 78
        TextBox27.TextAlign = HorizontalAlignment.Right
        ' 
        ' Form4
        ' 
        AutoScaleBaseSize = New Size(7, 13)
        ClientSize = New Size(784, 788)
        Controls.Add(TextBox27)
        Controls.Add(GroupBox1)
        Controls.Add(Label24)
        Controls.Add(TextBox26)
        Controls.Add(TextBox25)
        Controls.Add(Label23)
        Controls.Add(TextBox24)
        Controls.Add(Label22)
        Controls.Add(TextBox23)
        Controls.Add(Label21)
        Controls.Add(TextBox22)
        Controls.Add(TextBox21)
        Controls.Add(Label13)
        Controls.Add(Label20)
        Controls.Add(Label2)
        Controls.Add(GroupBox401)
        Controls.Add(Button401)
        Controls.Add(Button402)
        Controls.Add(TextBox410)
        Controls.Add(TextBox408)
        Controls.Add(TextBox404)
        Controls.Add(TextBox409)
        Controls.Add(Label410)
        Controls.Add(TextBox401)
        Controls.Add(Label407)
        Controls.Add(Label401)
        Controls.Add(Label405)
        Controls.Add(Label406)
        Controls.Add(TextBox405)
        Controls.Add(Label408)
        Controls.Add(TextBox407)
        Controls.Add(Label409)
        Controls.Add(Label402)
        Controls.Add(Label404)
        Controls.Add(TextBox402)
        Controls.Add(TextBox406)
        Controls.Add(GroupBox404)
        Controls.Add(PictureBox401)
        Controls.Add(TextBox5)
        Controls.Add(Label18)
        Controls.Add(TextBox6)
        Controls.Add(TextBox4)
        Controls.Add(Label16)
        Controls.Add(Label4)
        Controls.Add(TextBox8)
        Controls.Add(Label9)
        Controls.Add(TextBox11)
        Controls.Add(TextBox17)
        Controls.Add(TextBox1)
        Controls.Add(Label8)
        Controls.Add(TextBox9)
        Controls.Add(Label19)
        Controls.Add(Label12)
        Controls.Add(TextBox15)
        Controls.Add(TextBox13)
        Controls.Add(Label17)
        Controls.Add(TextBox7)
        Controls.Add(Label5)
        Controls.Add(TextBox19)
        Controls.Add(TextBox20)
        Controls.Add(TextBox2)
        Controls.Add(TextBox18)
        Controls.Add(TextBox14)
        Controls.Add(TextBox16)
        Controls.Add(Label7)
        Controls.Add(Label10)
        Controls.Add(TextBox3)
        Controls.Add(Label11)
        Controls.Add(Label6)
        Controls.Add(TextBox10)
        Controls.Add(TextBox12)
        Controls.Add(PictureBox1)
        Controls.Add(Label15)
        Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "Form4"
        StartPosition = FormStartPosition.CenterScreen
        Text = "地下水状態"
        GroupBox401.ResumeLayout(False)
        CType(PictureBox401, ComponentModel.ISupportInitialize).EndInit()
        GroupBox404.ResumeLayout(False)
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        GroupBox1.ResumeLayout(False)
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
