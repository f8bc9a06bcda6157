<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form8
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
        Me.Button801 = New System.Windows.Forms.Button()
        Me.Button802 = New System.Windows.Forms.Button()
        Me.GroupBox801 = New System.Windows.Forms.GroupBox()
        Me.Label801 = New System.Windows.Forms.Label()
        Me.TextBox801 = New System.Windows.Forms.TextBox()
        Me.Label802 = New System.Windows.Forms.Label()
        Me.TextBox802 = New System.Windows.Forms.TextBox()
        Me.Panel801 = New System.Windows.Forms.Panel()
        Me.Label803 = New System.Windows.Forms.Label()
        Me.RadioButton801 = New System.Windows.Forms.RadioButton()
        Me.RadioButton802 = New System.Windows.Forms.RadioButton()
        Me.Panel802 = New System.Windows.Forms.Panel()
        Me.Label804 = New System.Windows.Forms.Label()
        Me.RadioButton803 = New System.Windows.Forms.RadioButton()
        Me.RadioButton804 = New System.Windows.Forms.RadioButton()
        Me.Button803 = New System.Windows.Forms.Button()
        Me.TextBox803 = New System.Windows.Forms.TextBox()
        Me.Button804 = New System.Windows.Forms.Button()
        Me.GroupBox801.SuspendLayout()
        Me.Panel801.SuspendLayout()
        Me.Panel802.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button801
        '
        Me.Button801.Location = New System.Drawing.Point(16, 16)
        Me.Button801.Name = "Button801"
        Me.Button801.Size = New System.Drawing.Size(330, 36)
        Me.Button801.Text = "揚水量・ウェルポイント総本数の決定"
        '
        'Button802
        '
        Me.Button802.Location = New System.Drawing.Point(370, 16)
        Me.Button802.Name = "Button802"
        Me.Button802.Size = New System.Drawing.Size(330, 36)
        Me.Button802.Text = "単一井戸とみなした場合の水位低下量"
        '
        'GroupBox801
        '
        Me.GroupBox801.Controls.Add(Me.Label801)
        Me.GroupBox801.Controls.Add(Me.TextBox801)
        Me.GroupBox801.Controls.Add(Me.Label802)
        Me.GroupBox801.Controls.Add(Me.TextBox802)
        Me.GroupBox801.Controls.Add(Me.Panel801)
        Me.GroupBox801.Controls.Add(Me.Panel802)
        Me.GroupBox801.Location = New System.Drawing.Point(16, 64)
        Me.GroupBox801.Name = "GroupBox801"
        Me.GroupBox801.Size = New System.Drawing.Size(684, 150)
        Me.GroupBox801.Text = "各段の必要揚水量・設置本数・揚水ポンプの選定"
        '
        'Label801
        '
        Me.Label801.Location = New System.Drawing.Point(10, 26)
        Me.Label801.Name = "Label801"
        Me.Label801.Size = New System.Drawing.Size(180, 20)
        Me.Label801.Text = "使用揚水ポンプ名称"
        '
        'TextBox801
        '
        Me.TextBox801.Location = New System.Drawing.Point(190, 22)
        Me.TextBox801.Name = "TextBox801"
        Me.TextBox801.Size = New System.Drawing.Size(300, 23)
        Me.TextBox801.MaxLength = 60
        '
        'Label802
        '
        Me.Label802.Location = New System.Drawing.Point(10, 56)
        Me.Label802.Name = "Label802"
        Me.Label802.Size = New System.Drawing.Size(180, 20)
        Me.Label802.Text = "公称排水量 Qp(m3/min)"
        '
        'TextBox802
        '
        Me.TextBox802.Location = New System.Drawing.Point(190, 52)
        Me.TextBox802.Name = "TextBox802"
        Me.TextBox802.Size = New System.Drawing.Size(100, 23)
        '
        'Panel801
        '
        Me.Panel801.Controls.Add(Me.Label803)
        Me.Panel801.Controls.Add(Me.RadioButton801)
        Me.Panel801.Controls.Add(Me.RadioButton802)
        Me.Panel801.Location = New System.Drawing.Point(6, 84)
        Me.Panel801.Name = "Panel801"
        Me.Panel801.Size = New System.Drawing.Size(670, 28)
        '
        'Label803
        '
        Me.Label803.Location = New System.Drawing.Point(4, 4)
        Me.Label803.Name = "Label803"
        Me.Label803.Size = New System.Drawing.Size(180, 20)
        Me.Label803.Text = "影響半径"
        '
        'RadioButton801
        '
        Me.RadioButton801.Location = New System.Drawing.Point(184, 2)
        Me.RadioButton801.Name = "RadioButton801"
        Me.RadioButton801.Size = New System.Drawing.Size(220, 24)
        Me.RadioButton801.Text = "全体水位の低下に対する値"
        Me.RadioButton801.Checked = True
        '
        'RadioButton802
        '
        Me.RadioButton802.Location = New System.Drawing.Point(410, 2)
        Me.RadioButton802.Name = "RadioButton802"
        Me.RadioButton802.Size = New System.Drawing.Size(200, 24)
        Me.RadioButton802.Text = "各段毎の値"
        '
        'Panel802
        '
        Me.Panel802.Controls.Add(Me.Label804)
        Me.Panel802.Controls.Add(Me.RadioButton803)
        Me.Panel802.Controls.Add(Me.RadioButton804)
        Me.Panel802.Location = New System.Drawing.Point(6, 114)
        Me.Panel802.Name = "Panel802"
        Me.Panel802.Size = New System.Drawing.Size(670, 28)
        '
        'Label804
        '
        Me.Label804.Location = New System.Drawing.Point(4, 4)
        Me.Label804.Name = "Label804"
        Me.Label804.Size = New System.Drawing.Size(180, 20)
        Me.Label804.Text = "透水係数"
        '
        'RadioButton803
        '
        Me.RadioButton803.Location = New System.Drawing.Point(184, 2)
        Me.RadioButton803.Name = "RadioButton803"
        Me.RadioButton803.Size = New System.Drawing.Size(220, 24)
        Me.RadioButton803.Text = "各段毎の加重平均値"
        Me.RadioButton803.Checked = True
        '
        'RadioButton804
        '
        Me.RadioButton804.Location = New System.Drawing.Point(410, 2)
        Me.RadioButton804.Name = "RadioButton804"
        Me.RadioButton804.Size = New System.Drawing.Size(200, 24)
        Me.RadioButton804.Text = "全体の透水係数"
        '
        'Button803
        '
        Me.Button803.Location = New System.Drawing.Point(16, 224)
        Me.Button803.Name = "Button803"
        Me.Button803.Size = New System.Drawing.Size(200, 32)
        Me.Button803.Text = "各段の計算処理"
        '
        'TextBox803
        '
        Me.TextBox803.Location = New System.Drawing.Point(16, 266)
        Me.TextBox803.Name = "TextBox803"
        Me.TextBox803.Size = New System.Drawing.Size(684, 230)
        Me.TextBox803.Multiline = True
        Me.TextBox803.ReadOnly = True
        Me.TextBox803.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox803.WordWrap = False
        Me.TextBox803.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9.0!)
        '
        'Button804
        '
        Me.Button804.Location = New System.Drawing.Point(570, 510)
        Me.Button804.Name = "Button804"
        Me.Button804.Size = New System.Drawing.Size(130, 32)
        Me.Button804.Text = "閉じる"
        '
        'Form8
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(720, 560)
        Me.Controls.Add(Me.Button804)
        Me.Controls.Add(Me.TextBox803)
        Me.Controls.Add(Me.Button803)
        Me.Controls.Add(Me.GroupBox801)
        Me.Controls.Add(Me.Button802)
        Me.Controls.Add(Me.Button801)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Form8"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "計算処理"
        Me.GroupBox801.ResumeLayout(False)
        Me.Panel801.ResumeLayout(False)
        Me.Panel802.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button801 As System.Windows.Forms.Button
    Friend WithEvents Button802 As System.Windows.Forms.Button
    Friend WithEvents GroupBox801 As System.Windows.Forms.GroupBox
    Friend WithEvents Label801 As System.Windows.Forms.Label
    Friend WithEvents TextBox801 As System.Windows.Forms.TextBox
    Friend WithEvents Label802 As System.Windows.Forms.Label
    Friend WithEvents TextBox802 As System.Windows.Forms.TextBox
    Friend WithEvents Panel801 As System.Windows.Forms.Panel
    Friend WithEvents Label803 As System.Windows.Forms.Label
    Friend WithEvents RadioButton801 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton802 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel802 As System.Windows.Forms.Panel
    Friend WithEvents Label804 As System.Windows.Forms.Label
    Friend WithEvents RadioButton803 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton804 As System.Windows.Forms.RadioButton
    Friend WithEvents Button803 As System.Windows.Forms.Button
    Friend WithEvents TextBox803 As System.Windows.Forms.TextBox
    Friend WithEvents Button804 As System.Windows.Forms.Button

End Class
