<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form6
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
        Me.DataSet1 = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataSet2 = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataSet3 = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataSet4 = New System.Data.DataSet()
        Me.DataTable4 = New System.Data.DataTable()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataSet5 = New System.Data.DataSet()
        Me.DataTable5 = New System.Data.DataTable()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox601 = New System.Windows.Forms.TextBox()
        Me.TextBox602 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox604 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6605 = New System.Windows.Forms.Label()
        Me.TextBox605 = New System.Windows.Forms.TextBox()
        Me.Label6606 = New System.Windows.Forms.Label()
        Me.TextBox606 = New System.Windows.Forms.TextBox()
        Me.Label6607 = New System.Windows.Forms.Label()
        Me.TextBox607 = New System.Windows.Forms.TextBox()
        Me.RadioButton601 = New System.Windows.Forms.RadioButton()
        Me.RadioButton602 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6608 = New System.Windows.Forms.Label()
        Me.TextBox608 = New System.Windows.Forms.TextBox()
        Me.Label6609 = New System.Windows.Forms.Label()
        Me.TextBox609 = New System.Windows.Forms.TextBox()
        Me.Label6610 = New System.Windows.Forms.Label()
        Me.TextBox610 = New System.Windows.Forms.TextBox()
        Me.RadioButton603 = New System.Windows.Forms.RadioButton()
        Me.RadioButton604 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.DataGrid2 = New System.Windows.Forms.DataGrid()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label6611 = New System.Windows.Forms.Label()
        Me.TextBox611 = New System.Windows.Forms.TextBox()
        Me.Label6612 = New System.Windows.Forms.Label()
        Me.TextBox612 = New System.Windows.Forms.TextBox()
        Me.Label6613 = New System.Windows.Forms.Label()
        Me.TextBox613 = New System.Windows.Forms.TextBox()
        Me.RadioButton605 = New System.Windows.Forms.RadioButton()
        Me.RadioButton606 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.DataGrid3 = New System.Windows.Forms.DataGrid()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label6614 = New System.Windows.Forms.Label()
        Me.TextBox614 = New System.Windows.Forms.TextBox()
        Me.Label6615 = New System.Windows.Forms.Label()
        Me.TextBox615 = New System.Windows.Forms.TextBox()
        Me.Label6616 = New System.Windows.Forms.Label()
        Me.TextBox616 = New System.Windows.Forms.TextBox()
        Me.RadioButton607 = New System.Windows.Forms.RadioButton()
        Me.RadioButton608 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.DataGrid4 = New System.Windows.Forms.DataGrid()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label6617 = New System.Windows.Forms.Label()
        Me.TextBox617 = New System.Windows.Forms.TextBox()
        Me.Label6618 = New System.Windows.Forms.Label()
        Me.TextBox618 = New System.Windows.Forms.TextBox()
        Me.Label6619 = New System.Windows.Forms.Label()
        Me.TextBox619 = New System.Windows.Forms.TextBox()
        Me.RadioButton609 = New System.Windows.Forms.RadioButton()
        Me.RadioButton610 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.DataGrid5 = New System.Windows.Forms.DataGrid()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.PictureBox602 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox601 = New System.Windows.Forms.PictureBox()
        Me.Button601 = New System.Windows.Forms.Button()
        Me.Button602 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ComboBox6.Items.AddRange(New Object() {"自動", "125%", "150%", "200%", "250%", "300%", "400%", "500%", "1000%"})
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Locale = New System.Globalization.CultureInfo("ja-JP")
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn16, Me.DataColumn17, Me.DataColumn18})
        Me.DataTable1.TableName = "Table1"
        Me.DataColumn16.ColumnName = "番号01"
        Me.DataColumn17.ColumnName = "X座標01"
        Me.DataColumn18.ColumnName = "Y座標01"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataSet2.DataSetName = "NewDataSet"
        Me.DataSet2.Locale = New System.Globalization.CultureInfo("ja-JP")
        Me.DataSet2.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn4, Me.DataColumn5, Me.DataColumn6})
        Me.DataTable2.TableName = "Table2"
        Me.DataColumn4.ColumnName = "番号02"
        Me.DataColumn5.ColumnName = "X座標02"
        Me.DataColumn6.ColumnName = "Y座標02"
        CType(Me.DataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataSet3.DataSetName = "NewDataSet"
        Me.DataSet3.Locale = New System.Globalization.CultureInfo("ja-JP")
        Me.DataSet3.Tables.AddRange(New System.Data.DataTable() {Me.DataTable3})
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn7, Me.DataColumn8, Me.DataColumn9})
        Me.DataTable3.TableName = "Table3"
        Me.DataColumn7.ColumnName = "番号03"
        Me.DataColumn8.ColumnName = "X座標03"
        Me.DataColumn9.ColumnName = "Y座標03"
        CType(Me.DataSet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataSet4.DataSetName = "NewDataSet"
        Me.DataSet4.Locale = New System.Globalization.CultureInfo("ja-JP")
        Me.DataSet4.Tables.AddRange(New System.Data.DataTable() {Me.DataTable4})
        Me.DataTable4.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn10, Me.DataColumn11, Me.DataColumn12})
        Me.DataTable4.TableName = "Table4"
        Me.DataColumn10.ColumnName = "番号04"
        Me.DataColumn11.ColumnName = "X座標04"
        Me.DataColumn12.ColumnName = "Y座標04"
        CType(Me.DataSet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataSet5.DataSetName = "NewDataSet"
        Me.DataSet5.Locale = New System.Globalization.CultureInfo("ja-JP")
        Me.DataSet5.Tables.AddRange(New System.Data.DataTable() {Me.DataTable5})
        Me.DataTable5.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn13, Me.DataColumn14, Me.DataColumn15})
        Me.DataTable5.TableName = "Table5"
        Me.DataColumn13.ColumnName = "番号05"
        Me.DataColumn14.ColumnName = "X座標05"
        Me.DataColumn15.ColumnName = "Y座標05"
        CType(Me.DataSet5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.Text = "影響範囲 R (m)"
        '
        'TextBox601
        '
        Me.TextBox601.Location = New System.Drawing.Point(160, 10)
        Me.TextBox601.Name = "TextBox601"
        Me.TextBox601.Size = New System.Drawing.Size(200, 23)
        Me.TextBox601.ReadOnly = True
        Me.TextBox601.TabStop = False
        '
        'TextBox602
        '
        Me.TextBox602.Location = New System.Drawing.Point(370, 10)
        Me.TextBox602.Name = "TextBox602"
        Me.TextBox602.Size = New System.Drawing.Size(100, 23)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(490, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(200, 20)
        Me.Label7.Text = "ヘッダーパイプ設置段数"
        '
        'TextBox604
        '
        Me.TextBox604.Location = New System.Drawing.Point(690, 10)
        Me.TextBox604.Name = "TextBox604"
        Me.TextBox604.Size = New System.Drawing.Size(50, 23)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(10, 42)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(350, 23)
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.TabStop = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(370, 46)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(200, 20)
        Me.Label19.Text = "見かけの影響半径 R'(m)"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(570, 42)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(120, 23)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6605)
        Me.GroupBox1.Controls.Add(Me.TextBox605)
        Me.GroupBox1.Controls.Add(Me.Label6606)
        Me.GroupBox1.Controls.Add(Me.TextBox606)
        Me.GroupBox1.Controls.Add(Me.Label6607)
        Me.GroupBox1.Controls.Add(Me.TextBox607)
        Me.GroupBox1.Controls.Add(Me.RadioButton601)
        Me.GroupBox1.Controls.Add(Me.RadioButton602)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.DataGrid1)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 76)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(195, 560)
        Me.GroupBox1.Text = "第1段"
        '
        'Label6605
        '
        Me.Label6605.Location = New System.Drawing.Point(6, 25)
        Me.Label6605.Name = "Label6605"
        Me.Label6605.Size = New System.Drawing.Size(120, 20)
        Me.Label6605.Text = "低下計画量 Ds(m)"
        '
        'TextBox605
        '
        Me.TextBox605.Location = New System.Drawing.Point(128, 22)
        Me.TextBox605.Name = "TextBox605"
        Me.TextBox605.Size = New System.Drawing.Size(60, 23)
        '
        'Label6606
        '
        Me.Label6606.Location = New System.Drawing.Point(6, 53)
        Me.Label6606.Name = "Label6606"
        Me.Label6606.Size = New System.Drawing.Size(120, 20)
        Me.Label6606.Text = "ウェル本数 Dn(本)"
        '
        'TextBox606
        '
        Me.TextBox606.Location = New System.Drawing.Point(128, 50)
        Me.TextBox606.Name = "TextBox606"
        Me.TextBox606.Size = New System.Drawing.Size(60, 23)
        '
        'Label6607
        '
        Me.Label6607.Location = New System.Drawing.Point(6, 81)
        Me.Label6607.Name = "Label6607"
        Me.Label6607.Size = New System.Drawing.Size(120, 20)
        Me.Label6607.Text = "変化点数"
        '
        'TextBox607
        '
        Me.TextBox607.Location = New System.Drawing.Point(128, 78)
        Me.TextBox607.Name = "TextBox607"
        Me.TextBox607.Size = New System.Drawing.Size(60, 23)
        '
        'RadioButton601
        '
        Me.RadioButton601.Location = New System.Drawing.Point(8, 106)
        Me.RadioButton601.Name = "RadioButton601"
        Me.RadioButton601.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton601.Text = "閉合型"
        '
        'RadioButton602
        '
        Me.RadioButton602.Location = New System.Drawing.Point(8, 130)
        Me.RadioButton602.Name = "RadioButton602"
        Me.RadioButton602.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton602.Text = "開放型"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 154)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton1.Text = "開放並列型"
        '
        'DataGrid1
        '
        Me.DataGrid1.Location = New System.Drawing.Point(6, 182)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(183, 370)
        Me.DataGrid1.DataMember = "Table1"
        Me.DataGrid1.DataSource = Me.DataSet1
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.PreferredColumnWidth = 52
        Me.DataGrid1.RowHeaderWidth = 14
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6608)
        Me.GroupBox2.Controls.Add(Me.TextBox608)
        Me.GroupBox2.Controls.Add(Me.Label6609)
        Me.GroupBox2.Controls.Add(Me.TextBox609)
        Me.GroupBox2.Controls.Add(Me.Label6610)
        Me.GroupBox2.Controls.Add(Me.TextBox610)
        Me.GroupBox2.Controls.Add(Me.RadioButton603)
        Me.GroupBox2.Controls.Add(Me.RadioButton604)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.DataGrid2)
        Me.GroupBox2.Location = New System.Drawing.Point(210, 76)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(195, 560)
        Me.GroupBox2.Text = "第2段"
        '
        'Label6608
        '
        Me.Label6608.Location = New System.Drawing.Point(6, 25)
        Me.Label6608.Name = "Label6608"
        Me.Label6608.Size = New System.Drawing.Size(120, 20)
        Me.Label6608.Text = "低下計画量 Ds(m)"
        '
        'TextBox608
        '
        Me.TextBox608.Location = New System.Drawing.Point(128, 22)
        Me.TextBox608.Name = "TextBox608"
        Me.TextBox608.Size = New System.Drawing.Size(60, 23)
        '
        'Label6609
        '
        Me.Label6609.Location = New System.Drawing.Point(6, 53)
        Me.Label6609.Name = "Label6609"
        Me.Label6609.Size = New System.Drawing.Size(120, 20)
        Me.Label6609.Text = "ウェル本数 Dn(本)"
        '
        'TextBox609
        '
        Me.TextBox609.Location = New System.Drawing.Point(128, 50)
        Me.TextBox609.Name = "TextBox609"
        Me.TextBox609.Size = New System.Drawing.Size(60, 23)
        '
        'Label6610
        '
        Me.Label6610.Location = New System.Drawing.Point(6, 81)
        Me.Label6610.Name = "Label6610"
        Me.Label6610.Size = New System.Drawing.Size(120, 20)
        Me.Label6610.Text = "変化点数"
        '
        'TextBox610
        '
        Me.TextBox610.Location = New System.Drawing.Point(128, 78)
        Me.TextBox610.Name = "TextBox610"
        Me.TextBox610.Size = New System.Drawing.Size(60, 23)
        '
        'RadioButton603
        '
        Me.RadioButton603.Location = New System.Drawing.Point(8, 106)
        Me.RadioButton603.Name = "RadioButton603"
        Me.RadioButton603.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton603.Text = "閉合型"
        '
        'RadioButton604
        '
        Me.RadioButton604.Location = New System.Drawing.Point(8, 130)
        Me.RadioButton604.Name = "RadioButton604"
        Me.RadioButton604.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton604.Text = "開放型"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(8, 154)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton2.Text = "開放並列型"
        '
        'DataGrid2
        '
        Me.DataGrid2.Location = New System.Drawing.Point(6, 182)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.Size = New System.Drawing.Size(183, 370)
        Me.DataGrid2.DataMember = "Table2"
        Me.DataGrid2.DataSource = Me.DataSet2
        Me.DataGrid2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid2.PreferredColumnWidth = 52
        Me.DataGrid2.RowHeaderWidth = 14
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label6611)
        Me.GroupBox3.Controls.Add(Me.TextBox611)
        Me.GroupBox3.Controls.Add(Me.Label6612)
        Me.GroupBox3.Controls.Add(Me.TextBox612)
        Me.GroupBox3.Controls.Add(Me.Label6613)
        Me.GroupBox3.Controls.Add(Me.TextBox613)
        Me.GroupBox3.Controls.Add(Me.RadioButton605)
        Me.GroupBox3.Controls.Add(Me.RadioButton606)
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Controls.Add(Me.DataGrid3)
        Me.GroupBox3.Location = New System.Drawing.Point(410, 76)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(195, 560)
        Me.GroupBox3.Text = "第3段"
        '
        'Label6611
        '
        Me.Label6611.Location = New System.Drawing.Point(6, 25)
        Me.Label6611.Name = "Label6611"
        Me.Label6611.Size = New System.Drawing.Size(120, 20)
        Me.Label6611.Text = "低下計画量 Ds(m)"
        '
        'TextBox611
        '
        Me.TextBox611.Location = New System.Drawing.Point(128, 22)
        Me.TextBox611.Name = "TextBox611"
        Me.TextBox611.Size = New System.Drawing.Size(60, 23)
        '
        'Label6612
        '
        Me.Label6612.Location = New System.Drawing.Point(6, 53)
        Me.Label6612.Name = "Label6612"
        Me.Label6612.Size = New System.Drawing.Size(120, 20)
        Me.Label6612.Text = "ウェル本数 Dn(本)"
        '
        'TextBox612
        '
        Me.TextBox612.Location = New System.Drawing.Point(128, 50)
        Me.TextBox612.Name = "TextBox612"
        Me.TextBox612.Size = New System.Drawing.Size(60, 23)
        '
        'Label6613
        '
        Me.Label6613.Location = New System.Drawing.Point(6, 81)
        Me.Label6613.Name = "Label6613"
        Me.Label6613.Size = New System.Drawing.Size(120, 20)
        Me.Label6613.Text = "変化点数"
        '
        'TextBox613
        '
        Me.TextBox613.Location = New System.Drawing.Point(128, 78)
        Me.TextBox613.Name = "TextBox613"
        Me.TextBox613.Size = New System.Drawing.Size(60, 23)
        '
        'RadioButton605
        '
        Me.RadioButton605.Location = New System.Drawing.Point(8, 106)
        Me.RadioButton605.Name = "RadioButton605"
        Me.RadioButton605.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton605.Text = "閉合型"
        '
        'RadioButton606
        '
        Me.RadioButton606.Location = New System.Drawing.Point(8, 130)
        Me.RadioButton606.Name = "RadioButton606"
        Me.RadioButton606.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton606.Text = "開放型"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(8, 154)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton3.Text = "開放並列型"
        '
        'DataGrid3
        '
        Me.DataGrid3.Location = New System.Drawing.Point(6, 182)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.Size = New System.Drawing.Size(183, 370)
        Me.DataGrid3.DataMember = "Table3"
        Me.DataGrid3.DataSource = Me.DataSet3
        Me.DataGrid3.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid3.PreferredColumnWidth = 52
        Me.DataGrid3.RowHeaderWidth = 14
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label6614)
        Me.GroupBox4.Controls.Add(Me.TextBox614)
        Me.GroupBox4.Controls.Add(Me.Label6615)
        Me.GroupBox4.Controls.Add(Me.TextBox615)
        Me.GroupBox4.Controls.Add(Me.Label6616)
        Me.GroupBox4.Controls.Add(Me.TextBox616)
        Me.GroupBox4.Controls.Add(Me.RadioButton607)
        Me.GroupBox4.Controls.Add(Me.RadioButton608)
        Me.GroupBox4.Controls.Add(Me.RadioButton4)
        Me.GroupBox4.Controls.Add(Me.DataGrid4)
        Me.GroupBox4.Location = New System.Drawing.Point(610, 76)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(195, 560)
        Me.GroupBox4.Text = "第4段"
        '
        'Label6614
        '
        Me.Label6614.Location = New System.Drawing.Point(6, 25)
        Me.Label6614.Name = "Label6614"
        Me.Label6614.Size = New System.Drawing.Size(120, 20)
        Me.Label6614.Text = "低下計画量 Ds(m)"
        '
        'TextBox614
        '
        Me.TextBox614.Location = New System.Drawing.Point(128, 22)
        Me.TextBox614.Name = "TextBox614"
        Me.TextBox614.Size = New System.Drawing.Size(60, 23)
        '
        'Label6615
        '
        Me.Label6615.Location = New System.Drawing.Point(6, 53)
        Me.Label6615.Name = "Label6615"
        Me.Label6615.Size = New System.Drawing.Size(120, 20)
        Me.Label6615.Text = "ウェル本数 Dn(本)"
        '
        'TextBox615
        '
        Me.TextBox615.Location = New System.Drawing.Point(128, 50)
        Me.TextBox615.Name = "TextBox615"
        Me.TextBox615.Size = New System.Drawing.Size(60, 23)
        '
        'Label6616
        '
        Me.Label6616.Location = New System.Drawing.Point(6, 81)
        Me.Label6616.Name = "Label6616"
        Me.Label6616.Size = New System.Drawing.Size(120, 20)
        Me.Label6616.Text = "変化点数"
        '
        'TextBox616
        '
        Me.TextBox616.Location = New System.Drawing.Point(128, 78)
        Me.TextBox616.Name = "TextBox616"
        Me.TextBox616.Size = New System.Drawing.Size(60, 23)
        '
        'RadioButton607
        '
        Me.RadioButton607.Location = New System.Drawing.Point(8, 106)
        Me.RadioButton607.Name = "RadioButton607"
        Me.RadioButton607.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton607.Text = "閉合型"
        '
        'RadioButton608
        '
        Me.RadioButton608.Location = New System.Drawing.Point(8, 130)
        Me.RadioButton608.Name = "RadioButton608"
        Me.RadioButton608.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton608.Text = "開放型"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(8, 154)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton4.Text = "開放並列型"
        '
        'DataGrid4
        '
        Me.DataGrid4.Location = New System.Drawing.Point(6, 182)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.Size = New System.Drawing.Size(183, 370)
        Me.DataGrid4.DataMember = "Table4"
        Me.DataGrid4.DataSource = Me.DataSet4
        Me.DataGrid4.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid4.PreferredColumnWidth = 52
        Me.DataGrid4.RowHeaderWidth = 14
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label6617)
        Me.GroupBox5.Controls.Add(Me.TextBox617)
        Me.GroupBox5.Controls.Add(Me.Label6618)
        Me.GroupBox5.Controls.Add(Me.TextBox618)
        Me.GroupBox5.Controls.Add(Me.Label6619)
        Me.GroupBox5.Controls.Add(Me.TextBox619)
        Me.GroupBox5.Controls.Add(Me.RadioButton609)
        Me.GroupBox5.Controls.Add(Me.RadioButton610)
        Me.GroupBox5.Controls.Add(Me.RadioButton5)
        Me.GroupBox5.Controls.Add(Me.DataGrid5)
        Me.GroupBox5.Location = New System.Drawing.Point(810, 76)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(195, 560)
        Me.GroupBox5.Text = "第5段"
        '
        'Label6617
        '
        Me.Label6617.Location = New System.Drawing.Point(6, 25)
        Me.Label6617.Name = "Label6617"
        Me.Label6617.Size = New System.Drawing.Size(120, 20)
        Me.Label6617.Text = "低下計画量 Ds(m)"
        '
        'TextBox617
        '
        Me.TextBox617.Location = New System.Drawing.Point(128, 22)
        Me.TextBox617.Name = "TextBox617"
        Me.TextBox617.Size = New System.Drawing.Size(60, 23)
        '
        'Label6618
        '
        Me.Label6618.Location = New System.Drawing.Point(6, 53)
        Me.Label6618.Name = "Label6618"
        Me.Label6618.Size = New System.Drawing.Size(120, 20)
        Me.Label6618.Text = "ウェル本数 Dn(本)"
        '
        'TextBox618
        '
        Me.TextBox618.Location = New System.Drawing.Point(128, 50)
        Me.TextBox618.Name = "TextBox618"
        Me.TextBox618.Size = New System.Drawing.Size(60, 23)
        '
        'Label6619
        '
        Me.Label6619.Location = New System.Drawing.Point(6, 81)
        Me.Label6619.Name = "Label6619"
        Me.Label6619.Size = New System.Drawing.Size(120, 20)
        Me.Label6619.Text = "変化点数"
        '
        'TextBox619
        '
        Me.TextBox619.Location = New System.Drawing.Point(128, 78)
        Me.TextBox619.Name = "TextBox619"
        Me.TextBox619.Size = New System.Drawing.Size(60, 23)
        '
        'RadioButton609
        '
        Me.RadioButton609.Location = New System.Drawing.Point(8, 106)
        Me.RadioButton609.Name = "RadioButton609"
        Me.RadioButton609.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton609.Text = "閉合型"
        '
        'RadioButton610
        '
        Me.RadioButton610.Location = New System.Drawing.Point(8, 130)
        Me.RadioButton610.Name = "RadioButton610"
        Me.RadioButton610.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton610.Text = "開放型"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(8, 154)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(150, 22)
        Me.RadioButton5.Text = "開放並列型"
        '
        'DataGrid5
        '
        Me.DataGrid5.Location = New System.Drawing.Point(6, 182)
        Me.DataGrid5.Name = "DataGrid5"
        Me.DataGrid5.Size = New System.Drawing.Size(183, 370)
        Me.DataGrid5.DataMember = "Table5"
        Me.DataGrid5.DataSource = Me.DataSet5
        Me.DataGrid5.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid5.PreferredColumnWidth = 52
        Me.DataGrid5.RowHeaderWidth = 14
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(1020, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 20)
        Me.Label13.Text = "倍率"
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(1070, 10)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(90, 23)
        '
        'PictureBox602
        '
        Me.PictureBox602.Location = New System.Drawing.Point(1180, 10)
        Me.PictureBox602.Name = "PictureBox602"
        Me.PictureBox602.Size = New System.Drawing.Size(24, 24)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox601)
        Me.Panel1.Location = New System.Drawing.Point(1015, 44)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(375, 592)
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PictureBox601
        '
        Me.PictureBox601.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox601.Name = "PictureBox601"
        Me.PictureBox601.Size = New System.Drawing.Size(328, 315)
        '
        'Button601
        '
        Me.Button601.Location = New System.Drawing.Point(1100, 650)
        Me.Button601.Name = "Button601"
        Me.Button601.Size = New System.Drawing.Size(130, 32)
        Me.Button601.Text = "ＯＫ"
        '
        'Button602
        '
        Me.Button602.Location = New System.Drawing.Point(1250, 650)
        Me.Button602.Name = "Button602"
        Me.Button602.Size = New System.Drawing.Size(130, 32)
        Me.Button602.Text = "キャンセル"
        '
        'Form6
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(1400, 700)
        Me.Controls.Add(Me.Button602)
        Me.Controls.Add(Me.Button601)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox602)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox604)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox602)
        Me.Controls.Add(Me.TextBox601)
        Me.Controls.Add(Me.Label6)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Form6"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "影響範囲・ヘッダーパイプ設置位置"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataSet2 As System.Data.DataSet
    Friend WithEvents DataTable2 As System.Data.DataTable
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataSet3 As System.Data.DataSet
    Friend WithEvents DataTable3 As System.Data.DataTable
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataSet4 As System.Data.DataSet
    Friend WithEvents DataTable4 As System.Data.DataTable
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataSet5 As System.Data.DataSet
    Friend WithEvents DataTable5 As System.Data.DataTable
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox601 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6605 As System.Windows.Forms.Label
    Friend WithEvents Label6606 As System.Windows.Forms.Label
    Friend WithEvents Label6607 As System.Windows.Forms.Label
    Friend WithEvents RadioButton601 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton602 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6608 As System.Windows.Forms.Label
    Friend WithEvents Label6609 As System.Windows.Forms.Label
    Friend WithEvents Label6610 As System.Windows.Forms.Label
    Friend WithEvents RadioButton603 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton604 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6611 As System.Windows.Forms.Label
    Friend WithEvents Label6612 As System.Windows.Forms.Label
    Friend WithEvents Label6613 As System.Windows.Forms.Label
    Friend WithEvents RadioButton605 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton606 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6614 As System.Windows.Forms.Label
    Friend WithEvents Label6615 As System.Windows.Forms.Label
    Friend WithEvents Label6616 As System.Windows.Forms.Label
    Friend WithEvents RadioButton607 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton608 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6617 As System.Windows.Forms.Label
    Friend WithEvents Label6618 As System.Windows.Forms.Label
    Friend WithEvents Label6619 As System.Windows.Forms.Label
    Friend WithEvents RadioButton609 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton610 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox602 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button601 As System.Windows.Forms.Button
    Friend WithEvents Button602 As System.Windows.Forms.Button

End Class
