''' <summary>
''' 土石流の発生・流動・停止: from the saved inputs it computes the occurrence condition (§2), the peak
''' discharge, outflow volume, velocity, flow width and wave height (§3), the stop and deposit range
''' (§4) and the boulder impact (§5), shows them and writes them to the working save file under the
''' record numbers that the report pages print.
''' </summary>
Public Class Form7

    ' The records that 計算 writes, in the order shown, each with its name.
    Private ReadOnly Results As Integer() = {44, 45, 46, 47, 40, 36, 53, 48, 54, 52, 55, 39, 78, 79, 58, 59, 57, 60, 61,
                                             62, 63, 64, 67, 70, 71, 68, 69, 72, 73}
    Private ReadOnly Names As String() = {"tanθ", "発生限界 Ｃ*(σ－ρ)tanφ/(Ｃ*(σ－ρ)＋2.4ρ)", "発生判定 (1:発生する 2:発生しない)",
        "水のみのピーク流量 Ｑp (m3/s)", "土砂濃度の計算値 Ｃd", "一般値への置換 (1:置換)", "流動中の土石流の土砂濃度 Ｃd",
        "土石流のピーク流量 Ｑsp (m3/s)", "洗掘長 Ｌe (m)", "流下幅（現河川の川幅） Ｂ (m)", "平均洗掘深 Ｄe (m)",
        "総土石流の規模 Ｑr (m3)", "流下幅計算時ピーク流量 Ｑp (m3/s)", "流下幅計算時土石流のピーク流量 Ｑsp (m3/s)",
        "流下幅 Ｂd (m)", "波高 Ｈd (m)", "流速 Ｕ (m/s)", "屈曲部の波高 Ｈd' (m)", "Ｂ/Ｒ", "停止堆積長 Ｌ (m)",
        "停止堆積幅 Ｂa (m)", "停止堆積高 Ｈa (m)", "流体力 Ｆd", "ｋ1", "ｋ2", "ｎ", "ｎ1", "α (m)", "礫の衝突力 Ｐd"}

    Private Sub Form7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        For I = 3 To 80
            FileGet(filenum, D(I), I)
        Next I
        FileClose(filenum)

        Radio701.Checked = (D(38) = 1)
        Radio702.Checked = (D(38) = 2)
        TextBox701.Text = Format(D(66), "##0.000")
        ' α is needed only for the boulder-impact check.
        TextBox701.Enabled = (D(25) = 1)
    End Sub

    Private Sub Button701_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button701.Click
        If Radio701.Checked = False And Radio702.Checked = False Then
            Msg = MsgBox("総土石流の規模の算出方法が未入力です", , "データ入力ミス")
            Radio701.Focus() : Exit Sub
        End If
        If D(25) = 1 And Val(TextBox701.Text) <= 0 Then
            Msg = MsgBox("流体力の形状係数が0以下は計算できません", , "データ入力ミス")
            TextBox701.Focus() : Exit Sub
        End If
        D(38) = If(Radio701.Checked, 1, 2)
        D(66) = Val(TextBox701.Text)

        Call Calculate()

        TextBox702.Text = ""
        For I = 0 To Results.Length - 1
            J = Results(I)
            TextBox702.AppendText(Names(I) & " ＝ " & Format(D(J), If(D(J) <> 0 And Math.Abs(D(J)) < 0.001, "0.000000E+0", "###,##0.000")) & vbCrLf)
        Next I

        filenum = FreeFile()
        FileOpen(filenum, savefile, OpenMode.Random)
        FilePut(filenum, D(38), 38)
        FilePut(filenum, D(66), 66)
        For Each J In Results
            FilePut(filenum, D(J), J)
        Next
        FileClose(filenum)
        FFORM7 = "OLD" : NEW7 = 9999
    End Sub

    Private Sub Button702_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button702.Click
        Close()
    End Sub

    ''' <summary>
    ''' The formulas that the report pages print (GOPRI.Occurrence to GOPRI.BoulderImpact), on D.
    ''' Angles are degrees and g = 9.8. Results of a branch not taken are 0.
    ''' </summary>
    Private Sub Calculate()
        Const G As Double = 9.8
        Dim Rad As Double = Math.PI / 180
        Dim Cs As Double = D(12), Sigma As Double = D(32), Rho As Double = D(34)
        Dim TanTheta As Double = Math.Tan(D(9) * Rad)
        Dim TanPhi As Double = Math.Tan(D(13) * Rad)

        For Each J In Results
            ' An entered Cd (D(35) = 1) stays.
            If J <> 53 Then D(J) = 0
        Next

        '§2 土石流の発生条件
        D(44) = TanTheta
        D(45) = Cs * (Sigma - Rho) * TanPhi / (Cs * (Sigma - Rho) + 2.4 * Rho)
        D(46) = If(D(44) >= D(45), 1, 2)

        '§3 土石流のピーク流量
        D(47) = D(8) * D(6) * D(33) / 3.6
        If D(35) = 2 Then
            D(40) = Rho * TanTheta / ((Sigma - Rho) * (TanPhi - TanTheta))
            ' A computed Cd outside 0.3 to 0.9 C* is not fit for use: the nearer general value
            ' replaces it.
            If D(40) < 0.3 Then
                D(36) = 1 : D(53) = 0.3
            ElseIf D(40) > 0.9 * Cs Then
                D(36) = 1 : D(53) = 0.9 * Cs
            Else
                D(36) = 0 : D(53) = D(40)
            End If
        End If
        D(48) = Cs / (Cs - D(53)) * D(47)

        '総土石流の規模
        If D(38) = 1 And D(6) <= 3 Then
            ' 推定式: Qr = Le B De
            D(54) = 3 * Math.Sqrt(D(7)) * 1000
            D(52) = 3 * Math.Sqrt(D(47))
            D(55) = D(18)
            D(39) = D(54) * D(52) * D(55)
        ElseIf D(38) = 1 Then
            ' 過去の実績: the yield per km2 of the geology, halved above 10 km2
            Select Case D(5)
                Case 1 : D(39) = D(6) * 100000
                Case 2 : D(39) = D(6) * 140000
                Case 3 : D(39) = D(6) * 70000
                Case 4 : D(39) = D(6) * 150000
                Case 5 : D(39) = D(6) * 55000
            End Select
            If D(6) > 10 Then D(39) = D(39) * 0.5
        Else
            ' 道路土工指針
            D(39) = 2000 * D(48)
            D(54) = 3 * Math.Sqrt(D(7)) * 1000
        End If

        '流下幅: the area is capped at 1 km2 (gravel) or 2 km2 (mud)
        Dim Aw As Double = Math.Min(D(6), If(D(4) = 1, 1.0, 2.0))
        D(78) = D(8) * Aw * D(33) / 3.6
        D(79) = Cs / (Cs - D(53)) * D(78)
        D(58) = If(D(4) = 1, 3.0, 2.0) * Math.Sqrt(D(79))

        '流速と波高: U = (1/n) Hd^(2/3) (sinθ)^(1/2) and Hd = Qsp / (Bd U), solved together
        D(59) = (D(16) * D(48) / (D(58) * Math.Sqrt(Math.Sin(D(9) * Rad)))) ^ 0.6
        D(57) = D(48) / (D(58) * D(59))
        If D(19) = 1 Then
            D(60) = D(59) + D(23) * D(58) * D(57) ^ 2 / (D(21) * G)
            D(61) = D(20) / D(21)
        End If

        '§4 土石流の停止・堆積範囲
        D(62) = Math.Exp(0.42 * Math.Log(Math.Tan(D(11) * Rad) * D(39)) + 0.935)
        D(63) = If(D(4) = 1, 30, 3) * Math.Sqrt(D(48))
        D(64) = D(59)

        '§5 土石流の流体力と礫の衝突力
        If D(25) = 1 Then
            D(67) = D(66) * (D(17) / G) * D(59) * D(57) ^ 2
            D(70) = (1 - D(28) ^ 2) / (Math.PI * D(26))
            D(71) = (1 - D(29) ^ 2) / (Math.PI * D(27))
            D(68) = Math.Sqrt(16 * D(30) / (9 * Math.PI ^ 2 * (D(70) + D(71)) ^ 2))
            D(69) = 1 / D(31)
            D(72) = (5 * D(57) ^ 2 / (4 * D(69) * D(68))) ^ 0.4
            D(73) = D(68) * D(72) ^ 1.5
        End If
    End Sub

End Class
