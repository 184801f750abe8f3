''' <summary>
''' 土砂整備率・判定: for each dam of Form6 (D(42), B) the planned deposit length L and the volumes
''' V1 貯砂量, V2 調節量, V3 扞止量 and V, its rate against the outflow volume Qr = D(39) of Form7 and
''' the judgement code; then the totals D(75) to D(77). Written to W (records 600-919) and 75-77.
''' </summary>
Public Class Form13

    Private Sub Form13_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        For I = 3 To 80
            FileGet(filenum, D(I), I)
        Next I
        For I = 0 To 39
            For I1 = 0 To 7
                FileGet(filenum, B(I, I1), 100 + 8 * I + I1)
            Next I1
        Next I
        FileClose(filenum)
    End Sub

    ' Judgement code of a rate (%): 1 A, 2 B, 3 C, 4 OK, as the report prints them.
    Private Function RateCode(ByVal Rate As Double) As Integer
        If Rate < 30 Then Return 1
        If Rate < 75 Then Return 2
        If Rate < 100 Then Return 3
        Return 4
    End Function

    Private Sub Button1301_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1301.Click
        Dim Judge() As String = {"", "A", "B", "C", "OK"}
        If D(39) <= 0 Then
            Msg = MsgBox("流出土砂量が未計算です（土石流の発生・流動・停止）", , "データ入力不足")
            Exit Sub
        End If

        ' The planned deposit (1/m) and regulating (1/m') gradients run upstream from the dam crest
        ' over the present bed (1/n): L and L' are where they meet it.
        W = New Double(39, 7) {}
        D(75) = 0
        DataGridView1301.Rows.Clear()
        For I = 0 To CInt(D(42)) - 1
            Dim Lp As Double = B(I, 5) / (1 / B(I, 3) - 1 / B(I, 2))
            W(I, 0) = B(I, 0)
            W(I, 5) = B(I, 5) / (1 / B(I, 3) - 1 / B(I, 1))
            W(I, 1) = 0.5 * B(I, 4) * B(I, 5) * W(I, 5)
            W(I, 2) = 0.5 * B(I, 4) * B(I, 5) * (Lp - W(I, 5))
            W(I, 3) = W(I, 5) * B(I, 7) * B(I, 6)
            W(I, 4) = W(I, 1) + W(I, 2) + W(I, 3)
            W(I, 6) = W(I, 4) / D(39) * 100
            W(I, 7) = RateCode(W(I, 6))
            D(75) = D(75) + W(I, 4)
            DataGridView1301.Rows.Add(W(I, 0), Format(W(I, 1), "###,##0.0"), Format(W(I, 2), "###,##0.0"), Format(W(I, 3), "###,##0.0"),
                                      Format(W(I, 4), "###,##0.0"), Format(W(I, 5), "###,##0.000"), Format(W(I, 6), "###,##0.0"), Judge(W(I, 7)))
        Next I
        D(76) = D(75) / D(39) * 100
        D(77) = RateCode(D(76))
        Label1301.Text = "合計　整備量 V ＝ " & Format(D(75), "###,##0.0") & " m3　流出土砂量 ＝ " & Format(D(39), "###,##0.0") & _
                         " m3　土砂整備率 ＝ " & Format(D(76), "###,##0.0") & " ％　判定 ＝ " & Judge(D(77))

        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        For I = 0 To 39
            For I1 = 0 To 7
                FilePut(filenum, W(I, I1), 600 + 8 * I + I1)
            Next I1
        Next I
        For I = 75 To 77
            FilePut(filenum, D(I), I)
        Next I
        FileClose(filenum)
        FFORM13 = "OLD"
    End Sub

    Private Sub Button1302_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1302.Click
        Close()
    End Sub

End Class
