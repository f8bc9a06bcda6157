<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.Label201 = New System.Windows.Forms.Label()
        Me.TextBox201 = New System.Windows.Forms.TextBox()
        Me.GroupBox201 = New System.Windows.Forms.GroupBox()
        Me.RadioButton201 = New System.Windows.Forms.RadioButton()
        Me.RadioButton202 = New System.Windows.Forms.RadioButton()
        Me.RadioButton203 = New System.Windows.Forms.RadioButton()
        Me.GroupBox202 = New System.Windows.Forms.GroupBox()
        Me.RadioButton204 = New System.Windows.Forms.RadioButton()
        Me.RadioButton205 = New System.Windows.Forms.RadioButton()
        Me.GroupBox203 = New System.Windows.Forms.GroupBox()
        Me.RadioButton206 = New System.Windows.Forms.RadioButton()
        Me.RadioButton207 = New System.Windows.Forms.RadioButton()
        Me.GroupBox204 = New System.Windows.Forms.GroupBox()
        Me.RadioButton208 = New System.Windows.Forms.RadioButton()
        Me.RadioButton209 = New System.Windows.Forms.RadioButton()
        Me.GroupBox205 = New System.Windows.Forms.GroupBox()
        Me.RadioButton210 = New System.Windows.Forms.RadioButton()
        Me.RadioButton211 = New System.Windows.Forms.RadioButton()
        Me.GroupBox206 = New System.Windows.Forms.GroupBox()
        Me.RadioButton212 = New System.Windows.Forms.RadioButton()
        Me.RadioButton213 = New System.Windows.Forms.RadioButton()
        Me.GroupBox207 = New System.Windows.Forms.GroupBox()
        Me.RadioButton214 = New System.Windows.Forms.RadioButton()
        Me.RadioButton215 = New System.Windows.Forms.RadioButton()
        Me.GroupBox208 = New System.Windows.Forms.GroupBox()
        Me.RadioButton216 = New System.Windows.Forms.RadioButton()
        Me.RadioButton217 = New System.Windows.Forms.RadioButton()
        Me.GroupBox209 = New System.Windows.Forms.GroupBox()
        Me.RadioButton218 = New System.Windows.Forms.RadioButton()
        Me.RadioButton219 = New System.Windows.Forms.RadioButton()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.ComboBox201 = New System.Windows.Forms.ComboBox()
        Me.Button201 = New System.Windows.Forms.Button()
        Me.Button202 = New System.Windows.Forms.Button()
        Me.GroupBox201.SuspendLayout()
        Me.GroupBox202.SuspendLayout()
        Me.GroupBox203.SuspendLayout()
        Me.GroupBox204.SuspendLayout()
        Me.GroupBox205.SuspendLayout()
        Me.GroupBox206.SuspendLayout()
        Me.GroupBox207.SuspendLayout()
        Me.GroupBox208.SuspendLayout()
        Me.GroupBox209.SuspendLayout()
        Me.ComboBox201.Items.AddRange(New Object() {"m/min", "m/sec", "cm/min", "cm/sec"})
        Me.SuspendLayout()
        '
        'Label201
        '
        Me.Label201.Location = New System.Drawing.Point(16, 16)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(80, 20)
        Me.Label201.Text = "工事名"
        '
        'TextBox201
        '
        Me.TextBox201.Location = New System.Drawing.Point(100, 12)
        Me.TextBox201.Name = "TextBox201"
        Me.TextBox201.Size = New System.Drawing.Size(480, 23)
        Me.TextBox201.MaxLength = 60
        '
        'GroupBox201
        '
        Me.GroupBox201.Controls.Add(Me.RadioButton201)
        Me.GroupBox201.Controls.Add(Me.RadioButton202)
        Me.GroupBox201.Controls.Add(Me.RadioButton203)
        Me.GroupBox201.Location = New System.Drawing.Point(16, 48)
        Me.GroupBox201.Name = "GroupBox201"
        Me.GroupBox201.Size = New System.Drawing.Size(280, 68)
        Me.GroupBox201.Text = "経過時間"
        '
        'RadioButton201
        '
        Me.RadioButton201.Location = New System.Drawing.Point(10, 26)
        Me.RadioButton201.Name = "RadioButton201"
        Me.RadioButton201.Size = New System.Drawing.Size(70, 24)
        Me.RadioButton201.Text = "定常"
        Me.RadioButton201.Checked = True
        '
        'RadioButton202
        '
        Me.RadioButton202.Location = New System.Drawing.Point(80, 26)
        Me.RadioButton202.Name = "RadioButton202"
        Me.RadioButton202.Size = New System.Drawing.Size(90, 24)
        Me.RadioButton202.Text = "非定常"
        '
        'RadioButton203
        '
        Me.RadioButton203.Location = New System.Drawing.Point(170, 26)
        Me.RadioButton203.Name = "RadioButton203"
        Me.RadioButton203.Size = New System.Drawing.Size(106, 24)
        Me.RadioButton203.Text = "定常・非定常"
        '
        'GroupBox202
        '
        Me.GroupBox202.Controls.Add(Me.RadioButton204)
        Me.GroupBox202.Controls.Add(Me.RadioButton205)
        Me.GroupBox202.Location = New System.Drawing.Point(306, 48)
        Me.GroupBox202.Name = "GroupBox202"
        Me.GroupBox202.Size = New System.Drawing.Size(280, 68)
        Me.GroupBox202.Text = "地下水の状態"
        '
        'RadioButton204
        '
        Me.RadioButton204.Location = New System.Drawing.Point(10, 26)
        Me.RadioButton204.Name = "RadioButton204"
        Me.RadioButton204.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton204.Text = "被圧地下水"
        Me.RadioButton204.Checked = True
        '
        'RadioButton205
        '
        Me.RadioButton205.Location = New System.Drawing.Point(142, 26)
        Me.RadioButton205.Name = "RadioButton205"
        Me.RadioButton205.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton205.Text = "不圧地下水"
        '
        'GroupBox203
        '
        Me.GroupBox203.Controls.Add(Me.RadioButton206)
        Me.GroupBox203.Controls.Add(Me.RadioButton207)
        Me.GroupBox203.Location = New System.Drawing.Point(16, 122)
        Me.GroupBox203.Name = "GroupBox203"
        Me.GroupBox203.Size = New System.Drawing.Size(280, 68)
        Me.GroupBox203.Text = "浸透モデル"
        '
        'RadioButton206
        '
        Me.RadioButton206.Location = New System.Drawing.Point(10, 26)
        Me.RadioButton206.Name = "RadioButton206"
        Me.RadioButton206.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton206.Text = "軸対称"
        Me.RadioButton206.Checked = True
        '
        'RadioButton207
        '
        Me.RadioButton207.Location = New System.Drawing.Point(142, 26)
        Me.RadioButton207.Name = "RadioButton207"
        Me.RadioButton207.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton207.Text = "断面2次元"
        '
        'GroupBox204
        '
        Me.GroupBox204.Controls.Add(Me.RadioButton208)
        Me.GroupBox204.Controls.Add(Me.RadioButton209)
        Me.GroupBox204.Location = New System.Drawing.Point(306, 122)
        Me.GroupBox204.Name = "GroupBox204"
        Me.GroupBox204.Size = New System.Drawing.Size(280, 68)
        Me.GroupBox204.Text = "井戸の貫入"
        '
        'RadioButton208
        '
        Me.RadioButton208.Location = New System.Drawing.Point(10, 26)
        Me.RadioButton208.Name = "RadioButton208"
        Me.RadioButton208.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton208.Text = "完全貫入"
        Me.RadioButton208.Checked = True
        '
        'RadioButton209
        '
        Me.RadioButton209.Location = New System.Drawing.Point(142, 26)
        Me.RadioButton209.Name = "RadioButton209"
        Me.RadioButton209.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton209.Text = "不完全貫入"
        '
        'GroupBox205
        '
        Me.GroupBox205.Controls.Add(Me.RadioButton210)
        Me.GroupBox205.Controls.Add(Me.RadioButton211)
        Me.GroupBox205.Location = New System.Drawing.Point(16, 196)
        Me.GroupBox205.Name = "GroupBox205"
        Me.GroupBox205.Size = New System.Drawing.Size(280, 68)
        Me.GroupBox205.Text = "不透水層"
        '
        'RadioButton210
        '
        Me.RadioButton210.Location = New System.Drawing.Point(10, 26)
        Me.RadioButton210.Name = "RadioButton210"
        Me.RadioButton210.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton210.Text = "不透水層が深い"
        Me.RadioButton210.Checked = True
        '
        'RadioButton211
        '
        Me.RadioButton211.Location = New System.Drawing.Point(142, 26)
        Me.RadioButton211.Name = "RadioButton211"
        Me.RadioButton211.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton211.Text = "不透水層が浅い"
        '
        'GroupBox206
        '
        Me.GroupBox206.Controls.Add(Me.RadioButton212)
        Me.GroupBox206.Controls.Add(Me.RadioButton213)
        Me.GroupBox206.Location = New System.Drawing.Point(306, 196)
        Me.GroupBox206.Name = "GroupBox206"
        Me.GroupBox206.Size = New System.Drawing.Size(280, 68)
        Me.GroupBox206.Text = "井底からの排水"
        '
        'RadioButton212
        '
        Me.RadioButton212.Location = New System.Drawing.Point(10, 26)
        Me.RadioButton212.Name = "RadioButton212"
        Me.RadioButton212.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton212.Text = "井底から排水する"
        Me.RadioButton212.Checked = True
        '
        'RadioButton213
        '
        Me.RadioButton213.Location = New System.Drawing.Point(142, 26)
        Me.RadioButton213.Name = "RadioButton213"
        Me.RadioButton213.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton213.Text = "排水しない"
        '
        'GroupBox207
        '
        Me.GroupBox207.Controls.Add(Me.RadioButton214)
        Me.GroupBox207.Controls.Add(Me.RadioButton215)
        Me.GroupBox207.Location = New System.Drawing.Point(16, 270)
        Me.GroupBox207.Name = "GroupBox207"
        Me.GroupBox207.Size = New System.Drawing.Size(280, 68)
        Me.GroupBox207.Text = "止水壁"
        '
        'RadioButton214
        '
        Me.RadioButton214.Location = New System.Drawing.Point(10, 26)
        Me.RadioButton214.Name = "RadioButton214"
        Me.RadioButton214.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton214.Text = "止水壁なし"
        Me.RadioButton214.Checked = True
        '
        'RadioButton215
        '
        Me.RadioButton215.Location = New System.Drawing.Point(142, 26)
        Me.RadioButton215.Name = "RadioButton215"
        Me.RadioButton215.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton215.Text = "止水壁あり"
        '
        'GroupBox208
        '
        Me.GroupBox208.Controls.Add(Me.RadioButton216)
        Me.GroupBox208.Controls.Add(Me.RadioButton217)
        Me.GroupBox208.Location = New System.Drawing.Point(306, 270)
        Me.GroupBox208.Name = "GroupBox208"
        Me.GroupBox208.Size = New System.Drawing.Size(280, 68)
        Me.GroupBox208.Text = "影響半径"
        '
        'RadioButton216
        '
        Me.RadioButton216.Location = New System.Drawing.Point(10, 26)
        Me.RadioButton216.Name = "RadioButton216"
        Me.RadioButton216.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton216.Text = "計算で求める"
        Me.RadioButton216.Checked = True
        '
        'RadioButton217
        '
        Me.RadioButton217.Location = New System.Drawing.Point(142, 26)
        Me.RadioButton217.Name = "RadioButton217"
        Me.RadioButton217.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton217.Text = "入力する"
        '
        'GroupBox209
        '
        Me.GroupBox209.Controls.Add(Me.RadioButton218)
        Me.GroupBox209.Controls.Add(Me.RadioButton219)
        Me.GroupBox209.Location = New System.Drawing.Point(16, 344)
        Me.GroupBox209.Name = "GroupBox209"
        Me.GroupBox209.Size = New System.Drawing.Size(280, 68)
        Me.GroupBox209.Text = "透水係数の平均範囲"
        '
        'RadioButton218
        '
        Me.RadioButton218.Location = New System.Drawing.Point(10, 26)
        Me.RadioButton218.Name = "RadioButton218"
        Me.RadioButton218.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton218.Text = "帯水層全体"
        Me.RadioButton218.Checked = True
        '
        'RadioButton219
        '
        Me.RadioButton219.Location = New System.Drawing.Point(142, 26)
        Me.RadioButton219.Name = "RadioButton219"
        Me.RadioButton219.Size = New System.Drawing.Size(130, 24)
        Me.RadioButton219.Text = "水位低下計画範囲"
        '
        'Label202
        '
        Me.Label202.Location = New System.Drawing.Point(322, 360)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(120, 20)
        Me.Label202.Text = "透水係数の単位"
        '
        'ComboBox201
        '
        Me.ComboBox201.Location = New System.Drawing.Point(446, 356)
        Me.ComboBox201.Name = "ComboBox201"
        Me.ComboBox201.Size = New System.Drawing.Size(134, 23)
        Me.ComboBox201.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Button201
        '
        Me.Button201.Location = New System.Drawing.Point(300, 420)
        Me.Button201.Name = "Button201"
        Me.Button201.Size = New System.Drawing.Size(130, 32)
        Me.Button201.Text = "ＯＫ"
        '
        'Button202
        '
        Me.Button202.Location = New System.Drawing.Point(450, 420)
        Me.Button202.Name = "Button202"
        Me.Button202.Size = New System.Drawing.Size(130, 32)
        Me.Button202.Text = "キャンセル"
        '
        'Form2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(600, 470)
        Me.Controls.Add(Me.Button202)
        Me.Controls.Add(Me.Button201)
        Me.Controls.Add(Me.ComboBox201)
        Me.Controls.Add(Me.Label202)
        Me.Controls.Add(Me.GroupBox209)
        Me.Controls.Add(Me.GroupBox208)
        Me.Controls.Add(Me.GroupBox207)
        Me.Controls.Add(Me.GroupBox206)
        Me.Controls.Add(Me.GroupBox205)
        Me.Controls.Add(Me.GroupBox204)
        Me.Controls.Add(Me.GroupBox203)
        Me.Controls.Add(Me.GroupBox202)
        Me.Controls.Add(Me.GroupBox201)
        Me.Controls.Add(Me.TextBox201)
        Me.Controls.Add(Me.Label201)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "基本データ"
        Me.GroupBox201.ResumeLayout(False)
        Me.GroupBox202.ResumeLayout(False)
        Me.GroupBox203.ResumeLayout(False)
        Me.GroupBox204.ResumeLayout(False)
        Me.GroupBox205.ResumeLayout(False)
        Me.GroupBox206.ResumeLayout(False)
        Me.GroupBox207.ResumeLayout(False)
        Me.GroupBox208.ResumeLayout(False)
        Me.GroupBox209.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents TextBox201 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox201 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton201 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton202 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton203 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox202 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton204 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton205 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox203 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton206 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton207 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox204 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton208 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton209 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox205 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton210 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton211 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox206 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton212 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton213 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox207 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton214 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton215 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox208 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton216 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton217 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox209 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton218 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton219 As System.Windows.Forms.RadioButton
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents ComboBox201 As System.Windows.Forms.ComboBox
    Friend WithEvents Button201 As System.Windows.Forms.Button
    Friend WithEvents Button202 As System.Windows.Forms.Button

End Class
