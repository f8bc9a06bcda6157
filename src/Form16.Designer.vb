<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form16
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
        Me.Label1601 = New System.Windows.Forms.Label()
        Me.Label1602 = New System.Windows.Forms.Label()
        Me.Label1603 = New System.Windows.Forms.Label()
        Me.Button1601 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1601
        '
        Me.Label1601.Location = New System.Drawing.Point(20, 20)
        Me.Label1601.Name = "Label1601"
        Me.Label1601.Size = New System.Drawing.Size(320, 20)
        Me.Label1601.Text = ""
        '
        'Label1602
        '
        Me.Label1602.Location = New System.Drawing.Point(20, 50)
        Me.Label1602.Name = "Label1602"
        Me.Label1602.Size = New System.Drawing.Size(320, 20)
        Me.Label1602.Text = ""
        '
        'Label1603
        '
        Me.Label1603.Location = New System.Drawing.Point(20, 80)
        Me.Label1603.Name = "Label1603"
        Me.Label1603.Size = New System.Drawing.Size(320, 20)
        Me.Label1603.Text = ""
        '
        'Button1601
        '
        Me.Button1601.Location = New System.Drawing.Point(230, 120)
        Me.Button1601.Name = "Button1601"
        Me.Button1601.Size = New System.Drawing.Size(110, 32)
        Me.Button1601.Text = "ＯＫ"
        '
        'Form16
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(360, 170)
        Me.Controls.Add(Me.Button1601)
        Me.Controls.Add(Me.Label1603)
        Me.Controls.Add(Me.Label1602)
        Me.Controls.Add(Me.Label1601)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Form16"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "試用版"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1601 As System.Windows.Forms.Label
    Friend WithEvents Label1602 As System.Windows.Forms.Label
    Friend WithEvents Label1603 As System.Windows.Forms.Label
    Friend WithEvents Button1601 As System.Windows.Forms.Button

End Class
