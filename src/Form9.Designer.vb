<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form9
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form9))
        Me.Label919 = New System.Windows.Forms.Label()
        Me.Label921 = New System.Windows.Forms.Label()
        Me.Button902 = New System.Windows.Forms.Button()
        Me.Button901 = New System.Windows.Forms.Button()
        Me.TabControl901 = New System.Windows.Forms.TabControl()
        Me.TabPage901 = New System.Windows.Forms.TabPage()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox911 = New System.Windows.Forms.TextBox()
        Me.Label909 = New System.Windows.Forms.Label()
        Me.TextBox910 = New System.Windows.Forms.TextBox()
        Me.TextBox905 = New System.Windows.Forms.TextBox()
        Me.Label908 = New System.Windows.Forms.Label()
        Me.TextBox909 = New System.Windows.Forms.TextBox()
        Me.TextBox904 = New System.Windows.Forms.TextBox()
        Me.Label907 = New System.Windows.Forms.Label()
        Me.TextBox908 = New System.Windows.Forms.TextBox()
        Me.TextBox903 = New System.Windows.Forms.TextBox()
        Me.Label906 = New System.Windows.Forms.Label()
        Me.TextBox907 = New System.Windows.Forms.TextBox()
        Me.TextBox902 = New System.Windows.Forms.TextBox()
        Me.Label905 = New System.Windows.Forms.Label()
        Me.TextBox906 = New System.Windows.Forms.TextBox()
        Me.TextBox901 = New System.Windows.Forms.TextBox()
        Me.Label903 = New System.Windows.Forms.Label()
        Me.Label902 = New System.Windows.Forms.Label()
        Me.Label901 = New System.Windows.Forms.Label()
        Me.Label904 = New System.Windows.Forms.Label()
        Me.TabPage902 = New System.Windows.Forms.TabPage()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox922 = New System.Windows.Forms.TextBox()
        Me.Label918 = New System.Windows.Forms.Label()
        Me.TextBox921 = New System.Windows.Forms.TextBox()
        Me.TextBox916 = New System.Windows.Forms.TextBox()
        Me.Label917 = New System.Windows.Forms.Label()
        Me.TextBox920 = New System.Windows.Forms.TextBox()
        Me.TextBox915 = New System.Windows.Forms.TextBox()
        Me.Label916 = New System.Windows.Forms.Label()
        Me.TextBox919 = New System.Windows.Forms.TextBox()
        Me.TextBox914 = New System.Windows.Forms.TextBox()
        Me.Label915 = New System.Windows.Forms.Label()
        Me.TextBox918 = New System.Windows.Forms.TextBox()
        Me.TextBox913 = New System.Windows.Forms.TextBox()
        Me.Label914 = New System.Windows.Forms.Label()
        Me.TextBox917 = New System.Windows.Forms.TextBox()
        Me.TextBox912 = New System.Windows.Forms.TextBox()
        Me.Label912 = New System.Windows.Forms.Label()
        Me.Label911 = New System.Windows.Forms.Label()
        Me.Label910 = New System.Windows.Forms.Label()
        Me.Label913 = New System.Windows.Forms.Label()
        Me.Button903 = New System.Windows.Forms.Button()
        Me.Button904 = New System.Windows.Forms.Button()
        Me.TabControl901.SuspendLayout()
        Me.TabPage901.SuspendLayout()
        Me.TabPage902.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label919
        '
        Me.Label919.Location = New System.Drawing.Point(16, 387)
        Me.Label919.Name = "Label919"
        Me.Label919.Size = New System.Drawing.Size(288, 23)
        Me.Label919.TabIndex = 2
        Me.Label919.Text = "*総揚水量設計値　＝総揚水量計算値×安全率"
        Me.Label919.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label921
        '
        Me.Label921.Location = New System.Drawing.Point(16, 411)
        Me.Label921.Name = "Label921"
        Me.Label921.Size = New System.Drawing.Size(488, 23)
        Me.Label921.TabIndex = 4
        Me.Label921.Text = "*ウェルポイント総必要本数＝総揚水量設計値／可能揚水量設計値"
        Me.Label921.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button902
        '
        Me.Button902.BackColor = System.Drawing.SystemColors.Control
        Me.Button902.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button902.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button902.Location = New System.Drawing.Point(424, 40)
        Me.Button902.Name = "Button902"
        Me.Button902.Size = New System.Drawing.Size(88, 24)
        Me.Button902.TabIndex = 26
        Me.Button902.Text = "キャンセル"
        Me.Button902.UseVisualStyleBackColor = False
        '
        'Button901
        '
        Me.Button901.BackColor = System.Drawing.SystemColors.Control
        Me.Button901.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button901.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button901.Location = New System.Drawing.Point(424, 8)
        Me.Button901.Name = "Button901"
        Me.Button901.Size = New System.Drawing.Size(88, 23)
        Me.Button901.TabIndex = 25
        Me.Button901.Text = "OK"
        Me.Button901.UseVisualStyleBackColor = False
        '
        'TabControl901
        '
        Me.TabControl901.Controls.Add(Me.TabPage901)
        Me.TabControl901.Controls.Add(Me.TabPage902)
        Me.TabControl901.Location = New System.Drawing.Point(16, 96)
        Me.TabControl901.Multiline = True
        Me.TabControl901.Name = "TabControl901"
        Me.TabControl901.SelectedIndex = 0
        Me.TabControl901.Size = New System.Drawing.Size(496, 277)
        Me.TabControl901.TabIndex = 27
        '
        'TabPage901
        '
        Me.TabPage901.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage901.Controls.Add(Me.TextBox3)
        Me.TabPage901.Controls.Add(Me.TextBox4)
        Me.TabPage901.Controls.Add(Me.Label1)
        Me.TabPage901.Controls.Add(Me.TextBox1)
        Me.TabPage901.Controls.Add(Me.TextBox911)
        Me.TabPage901.Controls.Add(Me.Label909)
        Me.TabPage901.Controls.Add(Me.TextBox910)
        Me.TabPage901.Controls.Add(Me.TextBox905)
        Me.TabPage901.Controls.Add(Me.Label908)
        Me.TabPage901.Controls.Add(Me.TextBox909)
        Me.TabPage901.Controls.Add(Me.TextBox904)
        Me.TabPage901.Controls.Add(Me.Label907)
        Me.TabPage901.Controls.Add(Me.TextBox908)
        Me.TabPage901.Controls.Add(Me.TextBox903)
        Me.TabPage901.Controls.Add(Me.Label906)
        Me.TabPage901.Controls.Add(Me.TextBox907)
        Me.TabPage901.Controls.Add(Me.TextBox902)
        Me.TabPage901.Controls.Add(Me.Label905)
        Me.TabPage901.Controls.Add(Me.TextBox906)
        Me.TabPage901.Controls.Add(Me.TextBox901)
        Me.TabPage901.Controls.Add(Me.Label903)
        Me.TabPage901.Controls.Add(Me.Label902)
        Me.TabPage901.Controls.Add(Me.Label901)
        Me.TabPage901.Controls.Add(Me.Label904)
        Me.TabPage901.Location = New System.Drawing.Point(4, 23)
        Me.TabPage901.Name = "TabPage901"
        Me.TabPage901.Size = New System.Drawing.Size(488, 250)
        Me.TabPage901.TabIndex = 0
        Me.TabPage901.Text = "定常状態"
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox3.Location = New System.Drawing.Point(304, 88)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(88, 24)
        Me.TextBox3.TabIndex = 51
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox4.Location = New System.Drawing.Point(216, 88)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(88, 24)
        Me.TextBox4.TabIndex = 50
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 24)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "見かけの影響半径    R'(m)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox1.Location = New System.Drawing.Point(8, 191)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(472, 48)
        Me.TextBox1.TabIndex = 48
        '
        'TextBox911
        '
        Me.TextBox911.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox911.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox911.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox911.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox911.Location = New System.Drawing.Point(392, 160)
        Me.TextBox911.Multiline = True
        Me.TextBox911.Name = "TextBox911"
        Me.TextBox911.Size = New System.Drawing.Size(88, 24)
        Me.TextBox911.TabIndex = 47
        Me.TextBox911.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label909
        '
        Me.Label909.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label909.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label909.Location = New System.Drawing.Point(392, 136)
        Me.Label909.Name = "Label909"
        Me.Label909.Size = New System.Drawing.Size(88, 24)
        Me.Label909.TabIndex = 46
        Me.Label909.Text = "設置数"
        Me.Label909.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox910
        '
        Me.TextBox910.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox910.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox910.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox910.Location = New System.Drawing.Point(304, 160)
        Me.TextBox910.Multiline = True
        Me.TextBox910.Name = "TextBox910"
        Me.TextBox910.ReadOnly = True
        Me.TextBox910.Size = New System.Drawing.Size(88, 24)
        Me.TextBox910.TabIndex = 45
        Me.TextBox910.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox905
        '
        Me.TextBox905.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox905.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox905.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox905.Location = New System.Drawing.Point(216, 160)
        Me.TextBox905.Multiline = True
        Me.TextBox905.Name = "TextBox905"
        Me.TextBox905.ReadOnly = True
        Me.TextBox905.Size = New System.Drawing.Size(88, 24)
        Me.TextBox905.TabIndex = 44
        Me.TextBox905.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label908
        '
        Me.Label908.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label908.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label908.Location = New System.Drawing.Point(8, 160)
        Me.Label908.Name = "Label908"
        Me.Label908.Size = New System.Drawing.Size(208, 24)
        Me.Label908.TabIndex = 43
        Me.Label908.Text = "ウェルポイント総必要本数 n(本)"
        Me.Label908.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox909
        '
        Me.TextBox909.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox909.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox909.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox909.Location = New System.Drawing.Point(304, 136)
        Me.TextBox909.Multiline = True
        Me.TextBox909.Name = "TextBox909"
        Me.TextBox909.ReadOnly = True
        Me.TextBox909.Size = New System.Drawing.Size(88, 24)
        Me.TextBox909.TabIndex = 42
        Me.TextBox909.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox904
        '
        Me.TextBox904.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox904.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox904.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox904.Location = New System.Drawing.Point(216, 136)
        Me.TextBox904.Multiline = True
        Me.TextBox904.Name = "TextBox904"
        Me.TextBox904.ReadOnly = True
        Me.TextBox904.Size = New System.Drawing.Size(88, 24)
        Me.TextBox904.TabIndex = 41
        Me.TextBox904.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label907
        '
        Me.Label907.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label907.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label907.Location = New System.Drawing.Point(8, 136)
        Me.Label907.Name = "Label907"
        Me.Label907.Size = New System.Drawing.Size(208, 24)
        Me.Label907.TabIndex = 40
        Me.Label907.Text = "WP1本当り可能揚水量 q (m3/min)"
        Me.Label907.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox908
        '
        Me.TextBox908.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox908.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox908.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox908.Location = New System.Drawing.Point(304, 112)
        Me.TextBox908.Multiline = True
        Me.TextBox908.Name = "TextBox908"
        Me.TextBox908.ReadOnly = True
        Me.TextBox908.Size = New System.Drawing.Size(88, 24)
        Me.TextBox908.TabIndex = 39
        Me.TextBox908.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox903
        '
        Me.TextBox903.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox903.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox903.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox903.Location = New System.Drawing.Point(216, 112)
        Me.TextBox903.Multiline = True
        Me.TextBox903.Name = "TextBox903"
        Me.TextBox903.ReadOnly = True
        Me.TextBox903.Size = New System.Drawing.Size(88, 24)
        Me.TextBox903.TabIndex = 38
        Me.TextBox903.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label906
        '
        Me.Label906.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label906.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label906.Location = New System.Drawing.Point(8, 112)
        Me.Label906.Name = "Label906"
        Me.Label906.Size = New System.Drawing.Size(208, 24)
        Me.Label906.TabIndex = 37
        Me.Label906.Text = "総揚水量          　Q (m3/min)"
        Me.Label906.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox907
        '
        Me.TextBox907.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox907.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox907.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox907.Location = New System.Drawing.Point(304, 64)
        Me.TextBox907.Multiline = True
        Me.TextBox907.Name = "TextBox907"
        Me.TextBox907.ReadOnly = True
        Me.TextBox907.Size = New System.Drawing.Size(88, 24)
        Me.TextBox907.TabIndex = 36
        Me.TextBox907.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox902
        '
        Me.TextBox902.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox902.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox902.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox902.Location = New System.Drawing.Point(216, 64)
        Me.TextBox902.Multiline = True
        Me.TextBox902.Name = "TextBox902"
        Me.TextBox902.ReadOnly = True
        Me.TextBox902.Size = New System.Drawing.Size(88, 24)
        Me.TextBox902.TabIndex = 35
        Me.TextBox902.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label905
        '
        Me.Label905.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label905.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label905.Location = New System.Drawing.Point(8, 64)
        Me.Label905.Name = "Label905"
        Me.Label905.Size = New System.Drawing.Size(208, 24)
        Me.Label905.TabIndex = 34
        Me.Label905.Text = "影響半径　          R (m)"
        Me.Label905.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox906
        '
        Me.TextBox906.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox906.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox906.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox906.Location = New System.Drawing.Point(304, 40)
        Me.TextBox906.Multiline = True
        Me.TextBox906.Name = "TextBox906"
        Me.TextBox906.ReadOnly = True
        Me.TextBox906.Size = New System.Drawing.Size(88, 24)
        Me.TextBox906.TabIndex = 33
        Me.TextBox906.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox901
        '
        Me.TextBox901.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox901.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox901.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox901.Location = New System.Drawing.Point(216, 40)
        Me.TextBox901.Multiline = True
        Me.TextBox901.Name = "TextBox901"
        Me.TextBox901.ReadOnly = True
        Me.TextBox901.Size = New System.Drawing.Size(88, 24)
        Me.TextBox901.TabIndex = 32
        Me.TextBox901.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label903
        '
        Me.Label903.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label903.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label903.Location = New System.Drawing.Point(304, 16)
        Me.Label903.Name = "Label903"
        Me.Label903.Size = New System.Drawing.Size(88, 24)
        Me.Label903.TabIndex = 31
        Me.Label903.Text = "設計値"
        Me.Label903.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label902
        '
        Me.Label902.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label902.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label902.Location = New System.Drawing.Point(216, 16)
        Me.Label902.Name = "Label902"
        Me.Label902.Size = New System.Drawing.Size(88, 24)
        Me.Label902.TabIndex = 30
        Me.Label902.Text = "計算結果"
        Me.Label902.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label901
        '
        Me.Label901.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label901.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label901.Location = New System.Drawing.Point(8, 16)
        Me.Label901.Name = "Label901"
        Me.Label901.Size = New System.Drawing.Size(208, 24)
        Me.Label901.TabIndex = 29
        Me.Label901.Text = "項　　　目"
        Me.Label901.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label904
        '
        Me.Label904.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label904.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label904.Location = New System.Drawing.Point(8, 40)
        Me.Label904.Name = "Label904"
        Me.Label904.Size = New System.Drawing.Size(208, 24)
        Me.Label904.TabIndex = 28
        Me.Label904.Text = "仮想井戸半径　      Ro(m)"
        Me.Label904.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage902
        '
        Me.TabPage902.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage902.Controls.Add(Me.TextBox5)
        Me.TabPage902.Controls.Add(Me.TextBox6)
        Me.TabPage902.Controls.Add(Me.Label2)
        Me.TabPage902.Controls.Add(Me.TextBox2)
        Me.TabPage902.Controls.Add(Me.TextBox922)
        Me.TabPage902.Controls.Add(Me.Label918)
        Me.TabPage902.Controls.Add(Me.TextBox921)
        Me.TabPage902.Controls.Add(Me.TextBox916)
        Me.TabPage902.Controls.Add(Me.Label917)
        Me.TabPage902.Controls.Add(Me.TextBox920)
        Me.TabPage902.Controls.Add(Me.TextBox915)
        Me.TabPage902.Controls.Add(Me.Label916)
        Me.TabPage902.Controls.Add(Me.TextBox919)
        Me.TabPage902.Controls.Add(Me.TextBox914)
        Me.TabPage902.Controls.Add(Me.Label915)
        Me.TabPage902.Controls.Add(Me.TextBox918)
        Me.TabPage902.Controls.Add(Me.TextBox913)
        Me.TabPage902.Controls.Add(Me.Label914)
        Me.TabPage902.Controls.Add(Me.TextBox917)
        Me.TabPage902.Controls.Add(Me.TextBox912)
        Me.TabPage902.Controls.Add(Me.Label912)
        Me.TabPage902.Controls.Add(Me.Label911)
        Me.TabPage902.Controls.Add(Me.Label910)
        Me.TabPage902.Controls.Add(Me.Label913)
        Me.TabPage902.Location = New System.Drawing.Point(4, 23)
        Me.TabPage902.Name = "TabPage902"
        Me.TabPage902.Size = New System.Drawing.Size(488, 250)
        Me.TabPage902.TabIndex = 1
        Me.TabPage902.Text = "非定常状態"
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox5.Location = New System.Drawing.Point(304, 88)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(88, 24)
        Me.TextBox5.TabIndex = 51
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox6.Location = New System.Drawing.Point(216, 88)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(88, 24)
        Me.TextBox6.TabIndex = 50
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 24)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "見かけの影響半径    R'(m)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox2.Location = New System.Drawing.Point(8, 191)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(472, 48)
        Me.TextBox2.TabIndex = 48
        '
        'TextBox922
        '
        Me.TextBox922.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox922.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox922.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox922.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox922.Location = New System.Drawing.Point(392, 160)
        Me.TextBox922.Multiline = True
        Me.TextBox922.Name = "TextBox922"
        Me.TextBox922.Size = New System.Drawing.Size(88, 24)
        Me.TextBox922.TabIndex = 47
        Me.TextBox922.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label918
        '
        Me.Label918.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label918.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label918.Location = New System.Drawing.Point(392, 136)
        Me.Label918.Name = "Label918"
        Me.Label918.Size = New System.Drawing.Size(88, 24)
        Me.Label918.TabIndex = 46
        Me.Label918.Text = "設置数"
        Me.Label918.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox921
        '
        Me.TextBox921.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox921.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox921.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox921.Location = New System.Drawing.Point(304, 160)
        Me.TextBox921.Multiline = True
        Me.TextBox921.Name = "TextBox921"
        Me.TextBox921.ReadOnly = True
        Me.TextBox921.Size = New System.Drawing.Size(88, 24)
        Me.TextBox921.TabIndex = 45
        Me.TextBox921.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox916
        '
        Me.TextBox916.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox916.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox916.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox916.Location = New System.Drawing.Point(216, 160)
        Me.TextBox916.Multiline = True
        Me.TextBox916.Name = "TextBox916"
        Me.TextBox916.ReadOnly = True
        Me.TextBox916.Size = New System.Drawing.Size(88, 24)
        Me.TextBox916.TabIndex = 44
        Me.TextBox916.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label917
        '
        Me.Label917.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label917.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label917.Location = New System.Drawing.Point(8, 160)
        Me.Label917.Name = "Label917"
        Me.Label917.Size = New System.Drawing.Size(208, 24)
        Me.Label917.TabIndex = 43
        Me.Label917.Text = "ウェルポイント総必要本数 n(本)"
        Me.Label917.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox920
        '
        Me.TextBox920.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox920.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox920.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox920.Location = New System.Drawing.Point(304, 136)
        Me.TextBox920.Multiline = True
        Me.TextBox920.Name = "TextBox920"
        Me.TextBox920.ReadOnly = True
        Me.TextBox920.Size = New System.Drawing.Size(88, 24)
        Me.TextBox920.TabIndex = 42
        Me.TextBox920.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox915
        '
        Me.TextBox915.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox915.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox915.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox915.Location = New System.Drawing.Point(216, 136)
        Me.TextBox915.Multiline = True
        Me.TextBox915.Name = "TextBox915"
        Me.TextBox915.ReadOnly = True
        Me.TextBox915.Size = New System.Drawing.Size(88, 24)
        Me.TextBox915.TabIndex = 41
        Me.TextBox915.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label916
        '
        Me.Label916.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label916.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label916.Location = New System.Drawing.Point(8, 136)
        Me.Label916.Name = "Label916"
        Me.Label916.Size = New System.Drawing.Size(208, 24)
        Me.Label916.TabIndex = 40
        Me.Label916.Text = "WP1本当り可能揚水量 q (m3/min)"
        Me.Label916.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox919
        '
        Me.TextBox919.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox919.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox919.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox919.Location = New System.Drawing.Point(304, 112)
        Me.TextBox919.Multiline = True
        Me.TextBox919.Name = "TextBox919"
        Me.TextBox919.ReadOnly = True
        Me.TextBox919.Size = New System.Drawing.Size(88, 24)
        Me.TextBox919.TabIndex = 39
        Me.TextBox919.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox914
        '
        Me.TextBox914.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox914.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox914.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox914.Location = New System.Drawing.Point(216, 112)
        Me.TextBox914.Multiline = True
        Me.TextBox914.Name = "TextBox914"
        Me.TextBox914.ReadOnly = True
        Me.TextBox914.Size = New System.Drawing.Size(88, 24)
        Me.TextBox914.TabIndex = 38
        Me.TextBox914.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label915
        '
        Me.Label915.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label915.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label915.Location = New System.Drawing.Point(8, 112)
        Me.Label915.Name = "Label915"
        Me.Label915.Size = New System.Drawing.Size(208, 24)
        Me.Label915.TabIndex = 37
        Me.Label915.Text = "総揚水量            Q (m3/min)"
        Me.Label915.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox918
        '
        Me.TextBox918.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox918.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox918.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox918.Location = New System.Drawing.Point(304, 64)
        Me.TextBox918.Multiline = True
        Me.TextBox918.Name = "TextBox918"
        Me.TextBox918.ReadOnly = True
        Me.TextBox918.Size = New System.Drawing.Size(88, 24)
        Me.TextBox918.TabIndex = 36
        Me.TextBox918.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox913
        '
        Me.TextBox913.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox913.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox913.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox913.Location = New System.Drawing.Point(216, 64)
        Me.TextBox913.Multiline = True
        Me.TextBox913.Name = "TextBox913"
        Me.TextBox913.ReadOnly = True
        Me.TextBox913.Size = New System.Drawing.Size(88, 24)
        Me.TextBox913.TabIndex = 35
        Me.TextBox913.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label914
        '
        Me.Label914.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label914.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label914.Location = New System.Drawing.Point(8, 64)
        Me.Label914.Name = "Label914"
        Me.Label914.Size = New System.Drawing.Size(208, 24)
        Me.Label914.TabIndex = 34
        Me.Label914.Text = "影響半径　          R (m)"
        Me.Label914.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox917
        '
        Me.TextBox917.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox917.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox917.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox917.Location = New System.Drawing.Point(304, 40)
        Me.TextBox917.Multiline = True
        Me.TextBox917.Name = "TextBox917"
        Me.TextBox917.ReadOnly = True
        Me.TextBox917.Size = New System.Drawing.Size(88, 24)
        Me.TextBox917.TabIndex = 33
        Me.TextBox917.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox912
        '
        Me.TextBox912.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox912.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox912.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox912.Location = New System.Drawing.Point(216, 40)
        Me.TextBox912.Multiline = True
        Me.TextBox912.Name = "TextBox912"
        Me.TextBox912.ReadOnly = True
        Me.TextBox912.Size = New System.Drawing.Size(88, 24)
        Me.TextBox912.TabIndex = 32
        Me.TextBox912.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label912
        '
        Me.Label912.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label912.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label912.Location = New System.Drawing.Point(304, 16)
        Me.Label912.Name = "Label912"
        Me.Label912.Size = New System.Drawing.Size(88, 24)
        Me.Label912.TabIndex = 31
        Me.Label912.Text = "設計値"
        Me.Label912.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label911
        '
        Me.Label911.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label911.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label911.Location = New System.Drawing.Point(216, 16)
        Me.Label911.Name = "Label911"
        Me.Label911.Size = New System.Drawing.Size(88, 24)
        Me.Label911.TabIndex = 30
        Me.Label911.Text = "計算結果"
        Me.Label911.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label910
        '
        Me.Label910.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label910.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label910.Location = New System.Drawing.Point(8, 16)
        Me.Label910.Name = "Label910"
        Me.Label910.Size = New System.Drawing.Size(208, 24)
        Me.Label910.TabIndex = 29
        Me.Label910.Text = "項　　目"
        Me.Label910.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label913
        '
        Me.Label913.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label913.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label913.Location = New System.Drawing.Point(8, 40)
        Me.Label913.Name = "Label913"
        Me.Label913.Size = New System.Drawing.Size(208, 24)
        Me.Label913.TabIndex = 28
        Me.Label913.Text = "仮想井戸半径　      Ro(m)"
        Me.Label913.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button903
        '
        Me.Button903.BackColor = System.Drawing.SystemColors.Control
        Me.Button903.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button903.Location = New System.Drawing.Point(16, 16)
        Me.Button903.Name = "Button903"
        Me.Button903.Size = New System.Drawing.Size(168, 32)
        Me.Button903.TabIndex = 28
        Me.Button903.Text = "計算処理"
        Me.Button903.UseVisualStyleBackColor = False
        '
        'Button904
        '
        Me.Button904.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button904.Location = New System.Drawing.Point(360, 72)
        Me.Button904.Name = "Button904"
        Me.Button904.Size = New System.Drawing.Size(152, 24)
        Me.Button904.TabIndex = 29
        Me.Button904.Text = "ウェル設置数変更"
        '
        'Form9
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(532, 457)
        Me.Controls.Add(Me.Button904)
        Me.Controls.Add(Me.Button903)
        Me.Controls.Add(Me.TabControl901)
        Me.Controls.Add(Me.Button902)
        Me.Controls.Add(Me.Button901)
        Me.Controls.Add(Me.Label921)
        Me.Controls.Add(Me.Label919)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form9"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "揚水量・ウェルポイント総本数の決定"
        Me.TabControl901.ResumeLayout(False)
        Me.TabPage901.ResumeLayout(False)
        Me.TabPage901.PerformLayout()
        Me.TabPage902.ResumeLayout(False)
        Me.TabPage902.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label919 As System.Windows.Forms.Label
    Friend WithEvents Label921 As System.Windows.Forms.Label
    Friend WithEvents Button902 As System.Windows.Forms.Button
    Friend WithEvents Button901 As System.Windows.Forms.Button
    Friend WithEvents TabControl901 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage901 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox911 As System.Windows.Forms.TextBox
    Friend WithEvents Label909 As System.Windows.Forms.Label
    Friend WithEvents TextBox910 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox905 As System.Windows.Forms.TextBox
    Friend WithEvents Label908 As System.Windows.Forms.Label
    Friend WithEvents TextBox909 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox904 As System.Windows.Forms.TextBox
    Friend WithEvents Label907 As System.Windows.Forms.Label
    Friend WithEvents TextBox908 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox903 As System.Windows.Forms.TextBox
    Friend WithEvents Label906 As System.Windows.Forms.Label
    Friend WithEvents TextBox907 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox902 As System.Windows.Forms.TextBox
    Friend WithEvents Label905 As System.Windows.Forms.Label
    Friend WithEvents TextBox906 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox901 As System.Windows.Forms.TextBox
    Friend WithEvents Label903 As System.Windows.Forms.Label
    Friend WithEvents Label902 As System.Windows.Forms.Label
    Friend WithEvents Label901 As System.Windows.Forms.Label
    Friend WithEvents Label904 As System.Windows.Forms.Label
    Friend WithEvents TabPage902 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox922 As System.Windows.Forms.TextBox
    Friend WithEvents Label918 As System.Windows.Forms.Label
    Friend WithEvents TextBox921 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox916 As System.Windows.Forms.TextBox
    Friend WithEvents Label917 As System.Windows.Forms.Label
    Friend WithEvents TextBox920 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox915 As System.Windows.Forms.TextBox
    Friend WithEvents Label916 As System.Windows.Forms.Label
    Friend WithEvents TextBox919 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox914 As System.Windows.Forms.TextBox
    Friend WithEvents Label915 As System.Windows.Forms.Label
    Friend WithEvents TextBox918 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox913 As System.Windows.Forms.TextBox
    Friend WithEvents Label914 As System.Windows.Forms.Label
    Friend WithEvents TextBox917 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox912 As System.Windows.Forms.TextBox
    Friend WithEvents Label912 As System.Windows.Forms.Label
    Friend WithEvents Label911 As System.Windows.Forms.Label
    Friend WithEvents Label910 As System.Windows.Forms.Label
    Friend WithEvents Label913 As System.Windows.Forms.Label
    Friend WithEvents Button903 As System.Windows.Forms.Button
    Friend WithEvents Button904 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox

End Class
