<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form17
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
        Me.Label1701 = New System.Windows.Forms.Label()
        Me.Label1702 = New System.Windows.Forms.Label()
        Me.Label1703 = New System.Windows.Forms.Label()
        Me.Button1701 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1701
        '
        Me.Label1701.Location = New System.Drawing.Point(20, 20)
        Me.Label1701.Name = "Label1701"
        Me.Label1701.Size = New System.Drawing.Size(320, 20)
        Me.Label1701.Text = ""
        '
        'Label1702
        '
        Me.Label1702.Location = New System.Drawing.Point(20, 50)
        Me.Label1702.Name = "Label1702"
        Me.Label1702.Size = New System.Drawing.Size(320, 20)
        Me.Label1702.Text = ""
        '
        'Label1703
        '
        Me.Label1703.Location = New System.Drawing.Point(20, 80)
        Me.Label1703.Name = "Label1703"
        Me.Label1703.Size = New System.Drawing.Size(320, 20)
        Me.Label1703.Text = ""
        '
        'Button1701
        '
        Me.Button1701.Location = New System.Drawing.Point(230, 120)
        Me.Button1701.Name = "Button1701"
        Me.Button1701.Size = New System.Drawing.Size(110, 32)
        Me.Button1701.Text = "ＯＫ"
        '
        'Form17
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 13)
        Me.ClientSize = New System.Drawing.Size(360, 170)
        Me.Controls.Add(Me.Button1701)
        Me.Controls.Add(Me.Label1703)
        Me.Controls.Add(Me.Label1702)
        Me.Controls.Add(Me.Label1701)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "Form17"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "バージョン情報"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1701 As System.Windows.Forms.Label
    Friend WithEvents Label1702 As System.Windows.Forms.Label
    Friend WithEvents Label1703 As System.Windows.Forms.Label
    Friend WithEvents Button1701 As System.Windows.Forms.Button

End Class
