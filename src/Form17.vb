''' <summary>
''' バージョン情報: the product name, its version and the service pack that Windows reports.
''' </summary>
Public Class Form17

    Private Sub Form17_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1701.Text = Application.ProductName
        Label1702.Text = "Version " & Application.ProductVersion
        Label1703.Text = getServicePack()
    End Sub

    Private Sub Button1701_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1701.Click
        Me.Close()
    End Sub

End Class
