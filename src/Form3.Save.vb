Partial Public Class Form3

    ''' <summary>
    ''' Reads the input page into D, checks the values in a fixed order and, after a final Yes,
    ''' writes them to savefile. A hard limit stops at once. A soft limit asks first, and only Yes
    ''' stops. Form7_Load later reads records 3 to 80 back into D, so every value saved here feeds
    ''' its Calculate.
    ''' </summary>
    Private Sub Button301_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button301.Click
        ' With nothing selected, SelectedIndex is -1, so D becomes 0 and is caught by the range
        ' checks further down.
        D(5) = CheckedListBox1.SelectedIndex + 1'選択チェック
        ' D(19) is the bend option, 1 or 2 when a list item is selected. For example, selecting
        ' the second item stores 2.
        D(19) = CheckedListBox2.SelectedIndex + 1'選択チェック
        ' D(25) is the impact option. Form7 enables its shape-factor box and runs the fluid-force
        ' and boulder-impact formulas only when this is 1.
        D(25) = CheckedListBox3.SelectedIndex + 1'選択チェック
        ' D(6) is the catchment area in km2. With Form7's estimate method, an area up to 3 km2
        ' uses Qr = Le B De. A larger area uses the geology yield, so 5 km2 on geology 1 gives 5 ×
        ' 100000 = 500000 m3, halved only above 10 km2.
        D(6) = TextBox301.Text
        D(7) = TextBox302.Text
        ' D(8) is the rainfall intensity in mm/hr. Form7 takes the peak discharge as D(8) × D(6) ×
        ' D(33) / 3.6. For example, 50 mm/hr on 2 km2 with a runoff coefficient of 0.6 gives about
        ' 16.67 m3/s.
        D(8) = TextBox303.Text
        D(9) = TextBox304.Text
        D(10) = TextBox305.Text
        D(11) = TextBox306.Text
        ' D(12) is the deposit concentration C*. Form7 divides by C* minus the flow concentration
        ' D(53). This method bounds only C* itself, to above 0 and at most 1.
        D(12) = TextBox307.Text
        D(13) = TextBox308.Text
        D(14) = TextBox309.Text
        D(15) = TextBox310.Text
        D(16) = TextBox311.Text
        ' D(17) is the debris-flow unit weight, used in Form7's fluid force. D(18) is the mean
        ' scour depth De, which becomes a factor of Qr.
        D(17) = TextBox314.Text
        D(18) = TextBox315.Text
        ' When the bend option is not 1, D(20) to D(24) are zeroed so that earlier values are not
        ' written to the file. Only option 1 validates these fields.
        If D(19) = 1 Then
            ' These five values are read only for option 1, the only option whose fields are
            ' checked further down.
            D(20) = TextBox1.Text
            D(21) = TextBox2.Text
            D(22) = TextBox3.Text
            D(23) = TextBox4.Text
            D(24) = TextBox5.Text
        Else
            For I = 20 To 24
                D(I) = 0
            Next I
        End If
        ' When the impact option is not 1, D(26) to D(31) are zeroed for the same reason and are
        ' not validated.
        If D(25) = 1 Then
            D(26) = TextBox6.Text
            D(27) = TextBox7.Text
            D(28) = TextBox8.Text
            D(29) = TextBox9.Text
            D(30) = TextBox10.Text
            D(31) = TextBox11.Text
        Else
            For I = 26 To 31
                D(I) = 0
            Next I
        End If
        ' D(32) and D(34) are in the unit system that D(3) selects. D(33) is the runoff
        ' coefficient. These three boxes come after the option blocks, but D(33) is checked
        ' earlier, right after the rainfall.
        D(32) = TextBox12.Text
        D(33) = TextBox13.Text
        D(34) = TextBox14.Text
        ' The file is opened only once every entry has been converted: an entry that is no number
        ' throws above, with nothing open.
        filenum = FreeFile() : FileOpen(filenum, savefile, OpenMode.Random)
        ' The geology choice must be 1 to 5, which means one of the first five list items.
        If D(5) < 1 Or D(5) > 5 Then
            Msg = MsgBox("地質の選択が未入力です", , "データ入力ミス")
            CheckedListBox1.Focus() : FileClose(filenum) : Exit Sub
        End If
        ' The checks run in this fixed order. The first failure focuses its box and leaves, so
        ' fields further down are not checked on that click.
        If D(6) <= 0 Then
            Msg = MsgBox("照査地点より上流の流域面積が0km2以下は計算できません", , "データ入力ミス")
            TextBox301.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(6) > 3 Then
            Msg = MsgBox("流域面積が3km2以上です？流出土砂量の参考値により計算します。" & vbCrLf & _
                         "但し、他の全てのデータも入れてください", vbYesNo, "データ入力確認")
            ' Here Yes keeps the value and continues. In the later "変更しますか" prompts, Yes means
            ' change it and No keeps it.
            If Msg = vbYes Then
                ' Yes shows only this notice and goes on to the next check, so an area above 3 km2
                ' is saved as entered.
                MsgBox("処理を続行する", , "流域面積の可否")
            Else
                MsgBox("変更する", , "流域面積の可否") : TextBox301.Focus() : FileClose(filenum) : Exit Sub
            End If
        End If
        If D(7) <= 0 Then
            Msg = MsgBox("照査地点より上流の10°以上の流域面積が0km2以下は計算できません", , "データ入力ミス")
            TextBox302.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(7) > D(6) Then
            ' The answer to this prompt is not read. Whatever button is pressed, the box is
            ' focused and the method leaves, so D(7) above D(6) is a hard stop. Equal areas pass:
            ' D(6) = 2 with D(7) = 2 goes on, while D(7) = 2.1 stops.
            Msg = MsgBox("照査地点より上流の10°以上の流域面積が上流の流域面積以上です？変更します！", vbYesNo, "データ入力ミス")
            TextBox302.Focus() : FileClose(filenum) : Exit Sub
        End If
        If D(8) <= 0 Then
            Msg = MsgBox("降雨強度が0以下は計算できません", , "データ入力ミス")
            TextBox303.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(8) > 100 Then
            ' This is a soft limit. No keeps a value above 100 and carries on to the next check.
            Msg = MsgBox("降雨強度が100mm/hr以上です？変更しますか！", vbYesNo, "データ入力ミス")
            ' Only Yes returns to the box. No continues with the next check and keeps the value
            ' above 100.
            If Msg = vbYes Then
                MsgBox("変更する", , "降雨強度の可否")
                TextBox303.Focus() : FileClose(filenum) : Exit Sub
            End If
        End If
        ' The runoff coefficient must be above 0 and at most 1, and exactly 1.0 passes. A value
        ' above 1 stops whatever the answer to the prompt.
        If D(33) <= 0 Then
            Msg = MsgBox("流出係数が0以下は計算できません", , "データ入力ミス")
            TextBox13.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(33) > 1 Then
            Msg = MsgBox("流出係数が1.0以上です？変更します！", vbYesNo, "データ入力ミス")
            TextBox13.Focus() : FileClose(filenum) : Exit Sub
        End If
        ' The bed gradient in degrees must be above 0. Form7 uses its tangent for the occurrence
        ' check and the square root of its sine as a divisor in the wave height.
        If D(9) <= 0 Then
            Msg = MsgBox("渓床勾配が0°以下は計算できません", , "データ入力ミス")
            TextBox304.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(9) > 50 Then
            Msg = MsgBox("渓床勾配が50°以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "渓床勾配の可否")
                TextBox304.Focus() : FileClose(filenum) : Exit Sub
            End If
        End If
        If D(10) <= 0 Then
            Msg = MsgBox("上流100ｍの平均渓床勾配が0°以下は計算できません", , "データ入力ミス")
            TextBox305.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(10) > 45 Then
            Msg = MsgBox("上流100ｍの平均渓床勾配が45°以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "上流100ｍの平均渓床勾配の可否")
                TextBox305.Focus() : FileClose(filenum) : Exit Sub
            End If
        End If
        If D(11) <= 0 Then
            Msg = MsgBox("流下部平均河床勾配が0°以下は計算できません", , "データ入力ミス")
            TextBox306.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(11) > 25 Then
            Msg = MsgBox("流下部平均河床勾配が25°以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "流下部平均河床勾配の可否")
                TextBox306.Focus() : FileClose(filenum) : Exit Sub
            End If
        End If
        If D(12) <= 0 Then
            Msg = MsgBox("堆積土砂の容積土砂濃度が0以下は計算できません", , "データ入力ミス")
            TextBox307.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(12) > 1 Then
            ' Like the runoff coefficient, a concentration above 1 stops whatever the answer.
            Msg = MsgBox("堆積土砂の容積土砂濃度が1.0以上です？変更します！", vbYesNo, "データ入力ミス")
            TextBox307.Focus() : FileClose(filenum) : Exit Sub
        End If
        If D(13) <= 0 Then
            Msg = MsgBox("堆積土砂のせん断抵抗角が0°以下は計算できません", , "データ入力ミス")
            TextBox308.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(13) > 45 Then
            Msg = MsgBox("堆積土砂のせん断抵抗角が45°以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "堆積土砂のせん断抵抗角の可否")
                TextBox308.Focus() : FileClose(filenum) : Exit Sub
            End If
        End If
        If D(32) <= 0 Then
            Msg = MsgBox("礫の密度が0以下は計算できません", , "データ入力ミス")
            TextBox12.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(3) = 1 And D(32) > 2.6 Then
            Msg = MsgBox("礫の密度が2.6tf/m3以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "礫の密度の可否")
                TextBox12.Focus() : FileClose(filenum) : Exit Sub
            End If
        ElseIf D(3) = 2 And D(32) > 26 Then
            Msg = MsgBox("礫の密度が26kN/m3以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "礫の密度の可否")
                TextBox12.Focus() : FileClose(filenum) : Exit Sub
            End If
        End If
        If D(34) <= 0 Then
            Msg = MsgBox("水の密度が0以下は計算できません", , "データ入力ミス")
            TextBox14.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(3) = 1 And D(34) > 1.5 Then
            Msg = MsgBox("水の密度が1.5tf/m3以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "水の密度の可否")
                TextBox14.Focus() : FileClose(filenum) : Exit Sub
            End If
        ElseIf D(3) = 2 And D(34) > 14.7 Then
            Msg = MsgBox("水の密度が14.7kN/m3以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "水の密度の可否")
                TextBox14.Focus() : FileClose(filenum) : Exit Sub
            End If
        End If
        ' The mean grain size is in metres, so the soft limit of 1 means 1 m.
        If D(14) <= 0 Then
            Msg = MsgBox("砂礫の平均粒径が0以下は計算できません", , "データ入力ミス")
            TextBox309.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(14) > 1 Then
            Msg = MsgBox("砂礫の平均粒径が1m以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "砂礫の平均粒径の可否")
                TextBox309.Focus() : FileClose(filenum) : Exit Sub
            End If
        End If
        If D(15) <= 0 Then
            Msg = MsgBox("砂礫の単重が0以下は計算できません", , "データ入力ミス")
            TextBox310.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(3) = 1 And D(15) > 2 Then
            Msg = MsgBox("砂礫の単重が2.0tf/m3以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "砂礫の単重の可否")
                TextBox310.Focus() : FileClose(filenum) : Exit Sub
            End If
        ElseIf D(3) = 2 And D(15) > 20 Then
            Msg = MsgBox("砂礫の単重が20kN/m3以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "砂礫の単重の可否")
                TextBox310.Focus() : FileClose(filenum) : Exit Sub
            End If
        End If
        ' Zero is accepted for roughness. Only negative values stop.
        If D(16) < 0 Then
            Msg = MsgBox("粗度係数の負値は計算できません", , "データ入力ミス")
            TextBox311.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(16) > 1 Then
            ' A roughness above 1 stops whatever the answer, while zero passes the lower check.
            Msg = MsgBox("粗度係数が1.0以上です？変更します！", vbYesNo, "データ入力ミス")
            TextBox311.Focus() : FileClose(filenum) : Exit Sub
        End If
        If D(17) <= 0 Then
            Msg = MsgBox("土石流の単重が0以下は計算できません", , "データ入力ミス")
            TextBox314.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(3) = 1 And D(17) > 2 Then
            Msg = MsgBox("土石流の単重が2.0tf/m3以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "土石流の単重の可否")
                TextBox314.Focus() : FileClose(filenum) : Exit Sub
            End If
        ElseIf D(3) = 2 And D(17) > 20 Then
            Msg = MsgBox("土石流の単重が20kN/m3以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "土石流の単重の可否")
                TextBox314.Focus() : FileClose(filenum) : Exit Sub
            End If
        End If
        ' Zero scour depth is accepted. Only negative values stop.
        If D(18) < 0 Then
            Msg = MsgBox("平均洗掘深が負は計算できません", , "データ入力ミス")
            TextBox315.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(18) > 5 Then
            Msg = MsgBox("平均洗掘深が5m以上です？変更しますか！", vbYesNo, "データ入力ミス")
            If Msg = vbYes Then
                MsgBox("変更する", , "平均洗掘深の可否")
                TextBox315.Focus() : FileClose(filenum) : Exit Sub
            End If

        End If
        ' D(35) is not read from a control in this method. It must already hold 1 or 2, and
        ' CheckBox2 is focused when it does not.
        If D(35) < 1 Or D(35) > 2 Then
            Msg = MsgBox("渓床堆積土砂の容積土砂濃度の入力選択が未入力です", , "データ入力ミス")
            CheckBox2.Focus() : FileClose(filenum) : Exit Sub
        End If
        ' D(19) is range-checked only after D(20) to D(24) have been filled or zeroed. The bend
        ' fields below are validated only for choice 1.
        If D(19) < 1 Or D(19) > 2 Then
            Msg = MsgBox("流下屈曲度の選択が未入力です", , "データ入力ミス")
            CheckedListBox2.Focus() : FileClose(filenum) : Exit Sub
        End If
        ' Option 2 skips this block, and its five fields were already zeroed above.
        If D(19) = 1 Then
            If D(20) <= 0 Then
                Msg = MsgBox("流下幅が0以下は計算できません", , "データ入力ミス")
                TextBox1.Focus() : FileClose(filenum) : Exit Sub
            ElseIf D(20) > 100 Then
                ' Width, curvature radius, central angle, channel coefficient and bank height all
                ' need to be above 0 and have soft upper limits. Form7 uses D(20) / D(21) as B/R
                ' and the curvature radius as a divisor in the bend wave height.
                Msg = MsgBox("流下幅が100m以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "流下幅の可否")
                    TextBox1.Focus() : FileClose(filenum) : Exit Sub
                End If
            End If
            If D(21) <= 0 Then
                Msg = MsgBox("曲率半径が0m以下は計算できません", , "データ入力ミス")
                TextBox2.Focus() : FileClose(filenum) : Exit Sub
            ElseIf D(21) > 100 Then
                Msg = MsgBox("曲率半径が100m以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "曲率半径の可否")
                    TextBox2.Focus() : FileClose(filenum) : Exit Sub
                End If
            End If
            If D(22) <= 0 Then
                Msg = MsgBox("中心角が0°以下は計算できません", , "データ入力ミス")
                TextBox3.Focus() : FileClose(filenum) : Exit Sub
            ElseIf D(22) > 90 Then
                Msg = MsgBox("中心角が90°以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "中心角の可否")
                    TextBox3.Focus() : FileClose(filenum) : Exit Sub
                End If
            End If
            If D(23) <= 0 Then
                Msg = MsgBox("渓流流路の係数が0以下は計算できません", , "データ入力ミス")
                TextBox4.Focus() : FileClose(filenum) : Exit Sub
            ElseIf D(23) > 10 Then
                Msg = MsgBox("渓流流路の係数が10以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "渓流流路の係数の可否")
                    TextBox4.Focus() : FileClose(filenum) : Exit Sub
                End If
            End If
            If D(24) <= 0 Then
                Msg = MsgBox("屈曲部護岸の高さが0以下は計算できません", , "データ入力ミス")
                TextBox5.Focus() : FileClose(filenum) : Exit Sub
            ElseIf D(24) > 30 Then
                Msg = MsgBox("屈曲部護岸の高さが30m以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "屈曲部護岸の高さの可否")
                    TextBox5.Focus() : FileClose(filenum) : Exit Sub
                End If
            End If
        End If
        ' Impact fields D(26) to D(31) are validated only for choice 1.
        If D(25) < 1 Or D(25) > 2 Then
            Msg = MsgBox("土石流力礫衝突力の選択が未入力です", , "データ入力ミス")
            CheckedListBox3.Focus() : FileClose(filenum) : Exit Sub
        ElseIf D(25) = 1 Then
            If D(26) <= 0 Then
                Msg = MsgBox("終局強度割線弾性係数が0以下は計算できません", , "データ入力ミス")
                TextBox6.Focus() : FileClose(filenum) : Exit Sub
            ElseIf D(3) = 1 And D(26) > 2.6 * 10 ^ 9 Then
                Msg = MsgBox("終局強度割線弾性係数が2.6×10^9tf/m2以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "終局強度割線弾性係数の可否")
                    TextBox6.Focus() : FileClose(filenum) : Exit Sub
                End If
            ElseIf D(3) = 2 And D(26) > 2.6 * 10 ^ 10 Then
                Msg = MsgBox("終局強度割線弾性係数が2.6×10^10kN/m2以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "終局強度割線弾性係数の可否")
                    TextBox6.Focus() : FileClose(filenum) : Exit Sub
                End If
            End If
            If D(27) <= 0 Then
                Msg = MsgBox("礫の弾性係数が0以下は計算できません", , "データ入力ミス")
                TextBox7.Focus() : FileClose(filenum) : Exit Sub
            ElseIf D(3) = 1 And D(27) > 5 * 10 ^ 10 Then
                Msg = MsgBox("礫の弾性係数が5.0×10^10tf/m2以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "礫の弾性係数の可否")
                    TextBox7.Focus() : FileClose(filenum) : Exit Sub
                End If
            ElseIf D(3) = 2 And D(27) > 5 * 10 ^ 11 Then
                Msg = MsgBox("礫の弾性係数が5.0×10^11kN/m2以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "礫の弾性係数の可否")
                    TextBox7.Focus() : FileClose(filenum) : Exit Sub
                End If
            End If
            ' Zero is accepted for both Poisson ratios. Only negative values stop, and the soft
            ' upper limit is 1/6, about 0.1667.
            If D(28) < 0 Then
                Msg = MsgBox("コンクリートのポアソン比が0以下は計算できません", , "データ入力ミス")
                TextBox8.Focus() : FileClose(filenum) : Exit Sub
            ElseIf D(28) > 1 / 6 Then
                Msg = MsgBox("コンクリートのポアソン比が1/6以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "コンクリートのポアソン比の可否")
                    TextBox8.Focus() : FileClose(filenum) : Exit Sub
                End If
            End If
            If D(29) < 0 Then
                Msg = MsgBox("礫のポアソン比が0以下は計算できません", , "データ入力ミス")
                TextBox9.Focus() : FileClose(filenum) : Exit Sub
            ElseIf D(29) > 1 / 6 Then
                Msg = MsgBox("礫のポアソン比が1/6以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "礫のポアソン比の可否")
                    TextBox9.Focus() : FileClose(filenum) : Exit Sub
                End If
            End If
            If D(30) <= 0 Then
                Msg = MsgBox("礫の半径が0以下は計算できません", , "データ入力ミス")
                TextBox10.Focus() : FileClose(filenum) : Exit Sub
            ElseIf D(30) > 5 Then
                Msg = MsgBox("礫の半径が5.0m以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "礫の半径の可否")
                    TextBox10.Focus() : FileClose(filenum) : Exit Sub
                End If
            End If
            ' Form7 takes 1 / D(31) for ｎ1, so the check above 0 keeps that division defined for
            ' every value that passes.
            If D(31) <= 0 Then
                Msg = MsgBox("礫の質量が0以下は計算できません", , "データ入力ミス")
                TextBox11.Focus() : FileClose(filenum) : Exit Sub
            ElseIf D(3) = 1 And D(31) > 2 Then
                Msg = MsgBox("礫の質量が2.0tf/m3以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "礫の質量の可否")
                    TextBox11.Focus() : FileClose(filenum) : Exit Sub
                End If
            ElseIf D(3) = 2 And D(31) > 20 Then
                Msg = MsgBox("礫の質量が20kN/m3以上です？変更しますか！", vbYesNo, "データ入力ミス")
                If Msg = vbYes Then
                    MsgBox("変更する", , "礫の質量の可否")
                    TextBox11.Focus() : FileClose(filenum) : Exit Sub
                End If
            End If
        End If
        ' No closes the file without writing and clears the text boxes through TextBoxCls, so the
        ' entries are discarded.
        Msg = MsgBox("入力終了ＯＫ", vbYesNo)
        If Msg = vbNo Then
            ' Only the file is left unwritten. D keeps the converted values in memory until
            ' something reloads it.
            FileClose(filenum) : Call TextBoxCls() : Exit Sub

        Else
            ' Records 5 to 35 are written by index, including the zeroed option fields and D(35).
            ' D(53) goes to record 53 in the same file.
            For I = 5 To 35
                FilePut(filenum, D(I), I)
            Next I
            ' D(53) is not read from a control here and keeps its value in memory. Form7 leaves it
            ' as it is when D(35) is 1 and replaces it with the computed or general Cd when D(35)
            ' is 2.
            FilePut(filenum, D(53), 53)
            FileClose(filenum)
            ' The flags are set and the form closes only after a successful write. Every failed
            ' check leaves both untouched.
            FFORM3 = "OLD" : NEW3 = 9999 : Close()
        End If
    End Sub
End Class
