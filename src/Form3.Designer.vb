<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Me.DataSet301 = New System.Data.DataSet()
        Me.DataTable301 = New System.Data.DataTable()
        Me.DataColumn301 = New System.Data.DataColumn()
        Me.DataColumn302 = New System.Data.DataColumn()
        Me.DataColumn303 = New System.Data.DataColumn()
        Me.GroupBox301 = New System.Windows.Forms.GroupBox()
        Me.RadioButton301 = New System.Windows.Forms.RadioButton()
        Me.RadioButton302 = New System.Windows.Forms.RadioButton()
        Me.RadioButton303 = New System.Windows.Forms.RadioButton()
        Me.RadioButton304 = New System.Windows.Forms.RadioButton()
        Me.Label301 = New System.Windows.Forms.Label()
        Me.TextBox301 = New System.Windows.Forms.TextBox()
        Me.Label302 = New System.Windows.Forms.Label()
        Me.TextBox302 = New System.Windows.Forms.TextBox()
        Me.Label303 = New System.Windows.Forms.Label()
        Me.TextBox303 = New System.Windows.Forms.TextBox()
        Me.DataGrid301 = New System.Windows.Forms.DataGrid()
        Me.Button301 = New System.Windows.Forms.Button()
        Me.Button302 = New System.Windows.Forms.Button()
        Me.GroupBox301.SuspendLayout()
        CType(Me.DataSet301, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable301, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid301, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataSet301.DataSetName = "NewDataSet"
        Me.DataSet301.Locale = New System.Globalization.CultureInfo("ja-JP")
        Me.DataSet301.Tables.AddRange(New System.Data.DataTable() {Me.DataTable301})
        Me.DataTable301.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn301, Me.DataColumn302, Me.DataColumn303})
        Me.DataTable301.TableName = "Table301"
        Me.DataColumn301.ColumnName = "番号"
        Me.DataColumn301.ReadOnly = True
        Me.DataColumn302.ColumnName = "X座標"
        Me.DataColumn303.ColumnName = "Y座標"
        CType(Me.DataSet301, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable301, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid301, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuspendLayout()
        '
        'GroupBox301
        '
        Me.GroupBox301.Controls.Add(Me.RadioButton301)
        Me.GroupBox301.Controls.Add(Me.RadioButton302)
        Me.GroupBox301.Controls.Add(Me.RadioButton303)
        Me.GroupBox301.Controls.Add(Me.RadioButton304)
        Me.GroupBox301.Location = New System.Drawing.Point(16, 10)
        Me.GroupBox301.Name = "GroupBox301"
        Me.GroupBox301.Size = New System.Drawing.Size(408, 76)
        Me.GroupBox301.Text = "仮想井戸半径の求め方"
        '
        'RadioButton301
        '
        Me.RadioButton301.Location = New System.Drawing.Point(10, 20)
        Me.RadioButton301.Name = "RadioButton301"
        Me.RadioButton301.Size = New System.Drawing.Size(180, 24)
        Me.RadioButton301.Text = "入力値"
        Me.RadioButton301.Checked = True
        '
        'RadioButton302
        '
        Me.RadioButton302.Location = New System.Drawing.Point(200, 20)
        Me.RadioButton302.Name = "RadioButton302"
        Me.RadioButton302.Size = New System.Drawing.Size(180, 24)
        Me.RadioButton302.Text = "面積から"
        '
        'RadioButton303
        '
        Me.RadioButton303.Location = New System.Drawing.Point(10, 46)
        Me.RadioButton303.Name = "RadioButton303"
        Me.RadioButton303.Size = New System.Drawing.Size(180, 24)
        Me.RadioButton303.Text = "周長から"
        '
        'RadioButton304
        '
        Me.RadioButton304.Location = New System.Drawing.Point(200, 46)
        Me.RadioButton304.Name = "RadioButton304"
        Me.RadioButton304.Size = New System.Drawing.Size(180, 24)
        Me.RadioButton304.Text = "面積・周長の大きい方"
        '
        'Label301
        '
        Me.Label301.Location = New System.Drawing.Point(16, 100)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(260, 20)
        Me.Label301.Text = "仮想井戸半径 r (m)"
        '
        'TextBox301
        '
        Me.TextBox301.Location = New System.Drawing.Point(300, 96)
        Me.TextBox301.Name = "TextBox301"
        Me.TextBox301.Size = New System.Drawing.Size(124, 23)
        '
        'Label302
        '
        Me.Label302.Location = New System.Drawing.Point(16, 130)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(260, 20)
        Me.Label302.Text = "断面２次元浸透延長 L (m)"
        '
        'TextBox302
        '
        Me.TextBox302.Location = New System.Drawing.Point(300, 126)
        Me.TextBox302.Name = "TextBox302"
        Me.TextBox302.Size = New System.Drawing.Size(124, 23)
        '
        'Label303
        '
        Me.Label303.Location = New System.Drawing.Point(16, 160)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(260, 20)
        Me.Label303.Text = "形状範囲の点数 (1～12)"
        '
        'TextBox303
        '
        Me.TextBox303.Location = New System.Drawing.Point(300, 156)
        Me.TextBox303.Name = "TextBox303"
        Me.TextBox303.Size = New System.Drawing.Size(124, 23)
        '
        'DataGrid301
        '
        Me.DataGrid301.Location = New System.Drawing.Point(16, 190)
        Me.DataGrid301.Name = "DataGrid301"
        Me.DataGrid301.Size = New System.Drawing.Size(408, 322)
        Me.DataGrid301.DataMember = "Table301"
        Me.DataGrid301.DataSource = Me.DataSet301
        Me.DataGrid301.HeaderForeColor = System.Drawing.SystemColors.ControlText
        '
        'Button301
        '
        Me.Button301.Location = New System.Drawing.Point(144, 526)
        Me.Button301.Name = "Button301"
        Me.Button301.Size = New System.Drawing.Size(130, 32)
        Me.Button301.Text = "ＯＫ"
        '
        'Button302
        '
        Me.Button302.Location = New System.Drawing.Point(294, 526)
        Me.Button302.Name = "Button302"
        Me.Button302.Size = New System.Drawing.Size(130, 32)
        Me.Button302.Text = "キャンセル"
        '
        'Form3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(440, 570)
        Me.Controls.Add(Me.Button302)
        Me.Controls.Add(Me.Button301)
        Me.Controls.Add(Me.DataGrid301)
        Me.Controls.Add(Me.TextBox303)
        Me.Controls.Add(Me.Label303)
        Me.Controls.Add(Me.TextBox302)
        Me.Controls.Add(Me.Label302)
        Me.Controls.Add(Me.TextBox301)
        Me.Controls.Add(Me.Label301)
        Me.Controls.Add(Me.GroupBox301)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "仮想井戸半径・形状"
        Me.GroupBox301.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataSet301 As System.Data.DataSet
    Friend WithEvents DataTable301 As System.Data.DataTable
    Friend WithEvents DataColumn301 As System.Data.DataColumn
    Friend WithEvents DataColumn302 As System.Data.DataColumn
    Friend WithEvents DataColumn303 As System.Data.DataColumn
    Friend WithEvents GroupBox301 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton301 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton302 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton303 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton304 As System.Windows.Forms.RadioButton
    Friend WithEvents Label301 As System.Windows.Forms.Label
    Friend WithEvents TextBox301 As System.Windows.Forms.TextBox
    Friend WithEvents Label302 As System.Windows.Forms.Label
    Friend WithEvents TextBox302 As System.Windows.Forms.TextBox
    Friend WithEvents Label303 As System.Windows.Forms.Label
    Friend WithEvents TextBox303 As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid301 As System.Windows.Forms.DataGrid
    Friend WithEvents Button301 As System.Windows.Forms.Button
    Friend WithEvents Button302 As System.Windows.Forms.Button

End Class
