''' <summary>
''' Shown by Form1_Load to an unregistered user: the user ID and trial period that Module1 holds.
''' It enters and writes no key.
''' </summary>
Public Class Form16

    Private Sub Form16_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1601.Text = "ユーザーID：" & UserID
        Label1602.Text = "使用期限：" & Format(EndDate, "yyyy/MM/dd")
        Label1603.Text = "残り日数：" & DAYSFor & " 日"
        ' DAYSFor counts from today to EndDate, so it is negative once the period is over, as
        ' Form1's TimeOver.
        If Val(DAYSFor) < 0 Then
            Label1604.Text = "試用期間は終了しました"
        Else
            Label1604.Text = "試用期間中です"
        End If
    End Sub

End Class
