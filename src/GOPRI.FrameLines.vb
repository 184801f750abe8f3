Partial Public Class GOPRI

    ''' <summary>
    ''' Sets WAKUSEN to 1 when the user answers Yes, and GOPRI_Load also resets it to 1 on each
    ''' load.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        Msg = MsgBox("枠線有り", MsgBoxStyle.YesNo, "枠線の有無")
        ' Any other answer stores 2.
        If Msg = MsgBoxResult.Yes Then
            WAKUSEN = 1
        Else
            WAKUSEN = 2
        End If

        ' PageSet runs only after WAKUSEN is stored.
        PageSet()

    End Sub

End Class
