''' <summary>
''' Trial notice that Form1_Load shows to every user without a key. Once the end date has passed it
''' sets MFO9, which Timer1_Tick needs to close Form1.
''' </summary>
Public Class Form16

    Private Sub Form16_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1601.Text = "ユーザーID : " & UserID
        Label1602.Text = "試用期限 : " & Format(EndDate, "yyyy/MM/dd")
        If EndDate < Today Then
            Label1603.Text = "試用期間は終了しました"
            MFO9 = True
        Else
            Label1603.Text = "残り日数 : " & DAYSFor & " 日"
        End If
    End Sub

    Private Sub Button1601_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1601.Click
        Me.Close()
    End Sub

End Class
