<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form10
    Inherits System.Windows.Forms.Form

    'Formがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form10))
        Me.Button1002 = New System.Windows.Forms.Button()
        Me.Button1001 = New System.Windows.Forms.Button()
        Me.TabControl1001 = New System.Windows.Forms.TabControl()
        Me.TabPage1001 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1001 = New System.Windows.Forms.PictureBox()
        Me.TextBox1006 = New System.Windows.Forms.TextBox()
        Me.Label1008 = New System.Windows.Forms.Label()
        Me.TextBox1005 = New System.Windows.Forms.TextBox()
        Me.Label1007 = New System.Windows.Forms.Label()
        Me.TextBox1004 = New System.Windows.Forms.TextBox()
        Me.Label1006 = New System.Windows.Forms.Label()
        Me.TextBox1003 = New System.Windows.Forms.TextBox()
        Me.Label1005 = New System.Windows.Forms.Label()
        Me.TextBox1002 = New System.Windows.Forms.TextBox()
        Me.Label1004 = New System.Windows.Forms.Label()
        Me.TextBox1001 = New System.Windows.Forms.TextBox()
        Me.Label1003 = New System.Windows.Forms.Label()
        Me.Label1002 = New System.Windows.Forms.Label()
        Me.Label1001 = New System.Windows.Forms.Label()
        Me.TabPage1002 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1002 = New System.Windows.Forms.PictureBox()
        Me.Label1016 = New System.Windows.Forms.Label()
        Me.TextBox1011 = New System.Windows.Forms.TextBox()
        Me.Label1015 = New System.Windows.Forms.Label()
        Me.TextBox1010 = New System.Windows.Forms.TextBox()
        Me.Label1014 = New System.Windows.Forms.Label()
        Me.TextBox1009 = New System.Windows.Forms.TextBox()
        Me.Label1013 = New System.Windows.Forms.Label()
        Me.TextBox1008 = New System.Windows.Forms.TextBox()
        Me.Label1012 = New System.Windows.Forms.Label()
        Me.TextBox1007 = New System.Windows.Forms.TextBox()
        Me.Label1011 = New System.Windows.Forms.Label()
        Me.Label1010 = New System.Windows.Forms.Label()
        Me.Label1009 = New System.Windows.Forms.Label()
        Me.TextBox1012 = New System.Windows.Forms.TextBox()
        Me.Button1003 = New System.Windows.Forms.Button()
        Me.TabControl1001.SuspendLayout()
        Me.TabPage1001.SuspendLayout()
        CType(Me.PictureBox1001, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1002.SuspendLayout()
        CType(Me.PictureBox1002, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1002
        '
        Me.Button1002.BackColor = System.Drawing.SystemColors.Control
        Me.Button1002.Location = New System.Drawing.Point(617, 38)
        Me.Button1002.Name = "Button1002"
        Me.Button1002.Size = New System.Drawing.Size(80, 24)
        Me.Button1002.TabIndex = 2
        Me.Button1002.Text = "キャンセル"
        Me.Button1002.UseVisualStyleBackColor = False
        '
        'Button1001
        '
        Me.Button1001.BackColor = System.Drawing.SystemColors.Control
        Me.Button1001.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1001.Location = New System.Drawing.Point(617, 8)
        Me.Button1001.Name = "Button1001"
        Me.Button1001.Size = New System.Drawing.Size(80, 24)
        Me.Button1001.TabIndex = 1
        Me.Button1001.Text = "OK"
        Me.Button1001.UseVisualStyleBackColor = False
        '
        'TabControl1001
        '
        Me.TabControl1001.Controls.Add(Me.TabPage1001)
        Me.TabControl1001.Controls.Add(Me.TabPage1002)
        Me.TabControl1001.Location = New System.Drawing.Point(0, 48)
        Me.TabControl1001.Name = "TabControl1001"
        Me.TabControl1001.SelectedIndex = 0
        Me.TabControl1001.Size = New System.Drawing.Size(599, 392)
        Me.TabControl1001.TabIndex = 0
        '
        'TabPage1001
        '
        Me.TabPage1001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1001.Controls.Add(Me.Label2)
        Me.TabPage1001.Controls.Add(Me.Label1)
        Me.TabPage1001.Controls.Add(Me.PictureBox1001)
        Me.TabPage1001.Controls.Add(Me.TextBox1006)
        Me.TabPage1001.Controls.Add(Me.Label1008)
        Me.TabPage1001.Controls.Add(Me.TextBox1005)
        Me.TabPage1001.Controls.Add(Me.Label1007)
        Me.TabPage1001.Controls.Add(Me.TextBox1004)
        Me.TabPage1001.Controls.Add(Me.Label1006)
        Me.TabPage1001.Controls.Add(Me.TextBox1003)
        Me.TabPage1001.Controls.Add(Me.Label1005)
        Me.TabPage1001.Controls.Add(Me.TextBox1002)
        Me.TabPage1001.Controls.Add(Me.Label1004)
        Me.TabPage1001.Controls.Add(Me.TextBox1001)
        Me.TabPage1001.Controls.Add(Me.Label1003)
        Me.TabPage1001.Controls.Add(Me.Label1002)
        Me.TabPage1001.Controls.Add(Me.Label1001)
        Me.TabPage1001.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage1001.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1001.Name = "TabPage1001"
        Me.TabPage1001.Size = New System.Drawing.Size(591, 366)
        Me.TabPage1001.TabIndex = 0
        Me.TabPage1001.Text = "定常状態"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(485, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 24)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "計算結果"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(286, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(199, 24)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "項　　　目"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1001
        '
        Me.PictureBox1001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1001.Location = New System.Drawing.Point(16, 112)
        Me.PictureBox1001.Name = "PictureBox1001"
        Me.PictureBox1001.Size = New System.Drawing.Size(558, 248)
        Me.PictureBox1001.TabIndex = 39
        Me.PictureBox1001.TabStop = False
        '
        'TextBox1006
        '
        Me.TextBox1006.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1006.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1006.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1006.Location = New System.Drawing.Point(485, 80)
        Me.TextBox1006.Multiline = True
        Me.TextBox1006.Name = "TextBox1006"
        Me.TextBox1006.ReadOnly = True
        Me.TextBox1006.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1006.TabIndex = 5
        Me.TextBox1006.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1008
        '
        Me.Label1008.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1008.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1008.Location = New System.Drawing.Point(286, 80)
        Me.Label1008.Name = "Label1008"
        Me.Label1008.Size = New System.Drawing.Size(199, 24)
        Me.Label1008.TabIndex = 37
        Me.Label1008.Text = "影響半径　　 　R (m)"
        Me.Label1008.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1005
        '
        Me.TextBox1005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1005.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1005.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1005.Location = New System.Drawing.Point(485, 56)
        Me.TextBox1005.Multiline = True
        Me.TextBox1005.Name = "TextBox1005"
        Me.TextBox1005.ReadOnly = True
        Me.TextBox1005.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1005.TabIndex = 4
        Me.TextBox1005.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1007
        '
        Me.Label1007.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1007.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1007.Location = New System.Drawing.Point(286, 56)
        Me.Label1007.Name = "Label1007"
        Me.Label1007.Size = New System.Drawing.Size(199, 24)
        Me.Label1007.TabIndex = 35
        Me.Label1007.Text = "仮想井戸半径 　r (m)"
        Me.Label1007.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1004
        '
        Me.TextBox1004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1004.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1004.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1004.Location = New System.Drawing.Point(485, 32)
        Me.TextBox1004.Multiline = True
        Me.TextBox1004.Name = "TextBox1004"
        Me.TextBox1004.ReadOnly = True
        Me.TextBox1004.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1004.TabIndex = 3
        Me.TextBox1004.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1006
        '
        Me.Label1006.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1006.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1006.Location = New System.Drawing.Point(286, 32)
        Me.Label1006.Name = "Label1006"
        Me.Label1006.Size = New System.Drawing.Size(199, 24)
        Me.Label1006.TabIndex = 33
        Me.Label1006.Text = "水位低下必要揚水量 Q(m3/min)"
        Me.Label1006.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1003
        '
        Me.TextBox1003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1003.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1003.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1003.Location = New System.Drawing.Point(198, 80)
        Me.TextBox1003.Multiline = True
        Me.TextBox1003.Name = "TextBox1003"
        Me.TextBox1003.ReadOnly = True
        Me.TextBox1003.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1003.TabIndex = 2
        Me.TextBox1003.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1005
        '
        Me.Label1005.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1005.Enabled = False
        Me.Label1005.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1005.Location = New System.Drawing.Point(16, 80)
        Me.Label1005.Name = "Label1005"
        Me.Label1005.Size = New System.Drawing.Size(182, 24)
        Me.Label1005.TabIndex = 31
        Me.Label1005.Text = "見かけの影響半径   R'(m)"
        Me.Label1005.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1002
        '
        Me.TextBox1002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1002.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1002.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1002.Location = New System.Drawing.Point(198, 56)
        Me.TextBox1002.Multiline = True
        Me.TextBox1002.Name = "TextBox1002"
        Me.TextBox1002.ReadOnly = True
        Me.TextBox1002.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1002.TabIndex = 1
        Me.TextBox1002.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1004
        '
        Me.Label1004.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1004.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1004.Location = New System.Drawing.Point(16, 56)
        Me.Label1004.Name = "Label1004"
        Me.Label1004.Size = New System.Drawing.Size(182, 24)
        Me.Label1004.TabIndex = 29
        Me.Label1004.Text = "計算地下水位低下量 SD(m)"
        Me.Label1004.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1001
        '
        Me.TextBox1001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1001.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1001.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1001.Location = New System.Drawing.Point(198, 32)
        Me.TextBox1001.Multiline = True
        Me.TextBox1001.Name = "TextBox1001"
        Me.TextBox1001.ReadOnly = True
        Me.TextBox1001.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1001.TabIndex = 0
        Me.TextBox1001.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1003
        '
        Me.Label1003.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1003.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1003.Location = New System.Drawing.Point(16, 32)
        Me.Label1003.Name = "Label1003"
        Me.Label1003.Size = New System.Drawing.Size(182, 24)
        Me.Label1003.TabIndex = 27
        Me.Label1003.Text = "計画地下水位低下量 S (m)"
        Me.Label1003.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1002
        '
        Me.Label1002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1002.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1002.Location = New System.Drawing.Point(198, 8)
        Me.Label1002.Name = "Label1002"
        Me.Label1002.Size = New System.Drawing.Size(88, 24)
        Me.Label1002.TabIndex = 26
        Me.Label1002.Text = "計算結果"
        Me.Label1002.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1001
        '
        Me.Label1001.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1001.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1001.Location = New System.Drawing.Point(16, 8)
        Me.Label1001.Name = "Label1001"
        Me.Label1001.Size = New System.Drawing.Size(182, 24)
        Me.Label1001.TabIndex = 25
        Me.Label1001.Text = "項　　　目"
        Me.Label1001.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage1002
        '
        Me.TabPage1002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1002.Controls.Add(Me.Label4)
        Me.TabPage1002.Controls.Add(Me.Label3)
        Me.TabPage1002.Controls.Add(Me.PictureBox1002)
        Me.TabPage1002.Controls.Add(Me.Label1016)
        Me.TabPage1002.Controls.Add(Me.TextBox1011)
        Me.TabPage1002.Controls.Add(Me.Label1015)
        Me.TabPage1002.Controls.Add(Me.TextBox1010)
        Me.TabPage1002.Controls.Add(Me.Label1014)
        Me.TabPage1002.Controls.Add(Me.TextBox1009)
        Me.TabPage1002.Controls.Add(Me.Label1013)
        Me.TabPage1002.Controls.Add(Me.TextBox1008)
        Me.TabPage1002.Controls.Add(Me.Label1012)
        Me.TabPage1002.Controls.Add(Me.TextBox1007)
        Me.TabPage1002.Controls.Add(Me.Label1011)
        Me.TabPage1002.Controls.Add(Me.Label1010)
        Me.TabPage1002.Controls.Add(Me.Label1009)
        Me.TabPage1002.Controls.Add(Me.TextBox1012)
        Me.TabPage1002.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage1002.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1002.Name = "TabPage1002"
        Me.TabPage1002.Size = New System.Drawing.Size(591, 366)
        Me.TabPage1002.TabIndex = 1
        Me.TabPage1002.Text = "非定常状態"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(485, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 24)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "計算結果"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(286, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(199, 24)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "項　　　目"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1002
        '
        Me.PictureBox1002.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1002.Location = New System.Drawing.Point(16, 112)
        Me.PictureBox1002.Name = "PictureBox1002"
        Me.PictureBox1002.Size = New System.Drawing.Size(558, 248)
        Me.PictureBox1002.TabIndex = 39
        Me.PictureBox1002.TabStop = False
        '
        'Label1016
        '
        Me.Label1016.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1016.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1016.Location = New System.Drawing.Point(286, 80)
        Me.Label1016.Name = "Label1016"
        Me.Label1016.Size = New System.Drawing.Size(199, 24)
        Me.Label1016.TabIndex = 37
        Me.Label1016.Text = "影響半径　　 　R (m)"
        Me.Label1016.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1011
        '
        Me.TextBox1011.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1011.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1011.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1011.Location = New System.Drawing.Point(485, 56)
        Me.TextBox1011.Multiline = True
        Me.TextBox1011.Name = "TextBox1011"
        Me.TextBox1011.ReadOnly = True
        Me.TextBox1011.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1011.TabIndex = 5
        Me.TextBox1011.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1015
        '
        Me.Label1015.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1015.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1015.Location = New System.Drawing.Point(286, 56)
        Me.Label1015.Name = "Label1015"
        Me.Label1015.Size = New System.Drawing.Size(199, 24)
        Me.Label1015.TabIndex = 35
        Me.Label1015.Text = "仮想井戸半径 　r (m)"
        Me.Label1015.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1010
        '
        Me.TextBox1010.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1010.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1010.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1010.Location = New System.Drawing.Point(485, 32)
        Me.TextBox1010.Multiline = True
        Me.TextBox1010.Name = "TextBox1010"
        Me.TextBox1010.ReadOnly = True
        Me.TextBox1010.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1010.TabIndex = 4
        Me.TextBox1010.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1014
        '
        Me.Label1014.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1014.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1014.Location = New System.Drawing.Point(286, 32)
        Me.Label1014.Name = "Label1014"
        Me.Label1014.Size = New System.Drawing.Size(199, 24)
        Me.Label1014.TabIndex = 33
        Me.Label1014.Text = "水位低下必要揚水量 Q(m3/min)"
        Me.Label1014.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1009
        '
        Me.TextBox1009.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1009.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1009.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1009.Location = New System.Drawing.Point(198, 80)
        Me.TextBox1009.Multiline = True
        Me.TextBox1009.Name = "TextBox1009"
        Me.TextBox1009.ReadOnly = True
        Me.TextBox1009.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1009.TabIndex = 2
        Me.TextBox1009.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1013
        '
        Me.Label1013.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1013.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1013.Location = New System.Drawing.Point(16, 80)
        Me.Label1013.Name = "Label1013"
        Me.Label1013.Size = New System.Drawing.Size(182, 24)
        Me.Label1013.TabIndex = 31
        Me.Label1013.Text = "見かけの影響半径   R'(m)"
        Me.Label1013.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1008
        '
        Me.TextBox1008.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1008.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1008.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1008.Location = New System.Drawing.Point(198, 56)
        Me.TextBox1008.Multiline = True
        Me.TextBox1008.Name = "TextBox1008"
        Me.TextBox1008.ReadOnly = True
        Me.TextBox1008.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1008.TabIndex = 1
        Me.TextBox1008.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1012
        '
        Me.Label1012.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1012.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1012.Location = New System.Drawing.Point(16, 56)
        Me.Label1012.Name = "Label1012"
        Me.Label1012.Size = New System.Drawing.Size(182, 24)
        Me.Label1012.TabIndex = 29
        Me.Label1012.Text = "計算地下水位低下量 SD(m)"
        Me.Label1012.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1007
        '
        Me.TextBox1007.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1007.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1007.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1007.Location = New System.Drawing.Point(198, 32)
        Me.TextBox1007.Multiline = True
        Me.TextBox1007.Name = "TextBox1007"
        Me.TextBox1007.ReadOnly = True
        Me.TextBox1007.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1007.TabIndex = 3
        Me.TextBox1007.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1011
        '
        Me.Label1011.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1011.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1011.Location = New System.Drawing.Point(16, 32)
        Me.Label1011.Name = "Label1011"
        Me.Label1011.Size = New System.Drawing.Size(182, 24)
        Me.Label1011.TabIndex = 27
        Me.Label1011.Text = "計画地下水位低下量 S (m)"
        Me.Label1011.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1010
        '
        Me.Label1010.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1010.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1010.Location = New System.Drawing.Point(198, 8)
        Me.Label1010.Name = "Label1010"
        Me.Label1010.Size = New System.Drawing.Size(88, 24)
        Me.Label1010.TabIndex = 26
        Me.Label1010.Text = "計算結果"
        Me.Label1010.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1009
        '
        Me.Label1009.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1009.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1009.Location = New System.Drawing.Point(16, 8)
        Me.Label1009.Name = "Label1009"
        Me.Label1009.Size = New System.Drawing.Size(182, 24)
        Me.Label1009.TabIndex = 25
        Me.Label1009.Text = "項　　　目"
        Me.Label1009.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1012
        '
        Me.TextBox1012.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1012.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1012.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1012.Location = New System.Drawing.Point(485, 80)
        Me.TextBox1012.Multiline = True
        Me.TextBox1012.Name = "TextBox1012"
        Me.TextBox1012.ReadOnly = True
        Me.TextBox1012.Size = New System.Drawing.Size(88, 24)
        Me.TextBox1012.TabIndex = 6
        Me.TextBox1012.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button1003
        '
        Me.Button1003.BackColor = System.Drawing.SystemColors.Control
        Me.Button1003.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1003.Location = New System.Drawing.Point(16, 8)
        Me.Button1003.Name = "Button1003"
        Me.Button1003.Size = New System.Drawing.Size(168, 32)
        Me.Button1003.TabIndex = 29
        Me.Button1003.Text = "計算処理"
        Me.Button1003.UseVisualStyleBackColor = False
        '
        'Form10
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(709, 445)
        Me.Controls.Add(Me.Button1002)
        Me.Controls.Add(Me.Button1003)
        Me.Controls.Add(Me.TabControl1001)
        Me.Controls.Add(Me.Button1001)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form10"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "単一井戸とみなした場合の水位低下量"
        Me.TabControl1001.ResumeLayout(False)
        Me.TabPage1001.ResumeLayout(False)
        Me.TabPage1001.PerformLayout()
        CType(Me.PictureBox1001, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1002.ResumeLayout(False)
        Me.TabPage1002.PerformLayout()
        CType(Me.PictureBox1002, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button1002 As System.Windows.Forms.Button
    Friend WithEvents Button1001 As System.Windows.Forms.Button
    Friend WithEvents TabControl1001 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1001 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1001 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1006 As System.Windows.Forms.TextBox
    Friend WithEvents Label1008 As System.Windows.Forms.Label
    Friend WithEvents TextBox1005 As System.Windows.Forms.TextBox
    Friend WithEvents Label1007 As System.Windows.Forms.Label
    Friend WithEvents TextBox1004 As System.Windows.Forms.TextBox
    Friend WithEvents Label1006 As System.Windows.Forms.Label
    Friend WithEvents TextBox1003 As System.Windows.Forms.TextBox
    Friend WithEvents Label1005 As System.Windows.Forms.Label
    Friend WithEvents TextBox1002 As System.Windows.Forms.TextBox
    Friend WithEvents Label1004 As System.Windows.Forms.Label
    Friend WithEvents TextBox1001 As System.Windows.Forms.TextBox
    Friend WithEvents Label1003 As System.Windows.Forms.Label
    Friend WithEvents Label1002 As System.Windows.Forms.Label
    Friend WithEvents Label1001 As System.Windows.Forms.Label
    Friend WithEvents TabPage1002 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1002 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1016 As System.Windows.Forms.Label
    Friend WithEvents TextBox1011 As System.Windows.Forms.TextBox
    Friend WithEvents Label1015 As System.Windows.Forms.Label
    Friend WithEvents TextBox1010 As System.Windows.Forms.TextBox
    Friend WithEvents Label1014 As System.Windows.Forms.Label
    Friend WithEvents TextBox1009 As System.Windows.Forms.TextBox
    Friend WithEvents Label1013 As System.Windows.Forms.Label
    Friend WithEvents TextBox1008 As System.Windows.Forms.TextBox
    Friend WithEvents Label1012 As System.Windows.Forms.Label
    Friend WithEvents TextBox1007 As System.Windows.Forms.TextBox
    Friend WithEvents Label1011 As System.Windows.Forms.Label
    Friend WithEvents Label1010 As System.Windows.Forms.Label
    Friend WithEvents Label1009 As System.Windows.Forms.Label
    Friend WithEvents TextBox1012 As System.Windows.Forms.TextBox
    Friend WithEvents Button1003 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
