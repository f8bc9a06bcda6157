Partial Class Form4
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
