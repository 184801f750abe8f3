' Draws a page number and a footer string onto a print Graphics, placing each at the position,
' style and offset chosen in the form's check boxes, combo boxes, spin boxes and text box.
' PageNumber and PageFooter each take the Graphics to draw on. Each computes an integer anchor
' point from the layout fields PAPERSIZEWIDTH, XXTOP, XXBOTTOM, YYTOP and YYHEIGHT plus an
' optional user offset. It then draws the text with a StringFormat picked for that position and
' can add an underline and a frame sized by MeasureString. Each method writes its offset fields
' (BXXX/BYYY or CXXX/CYYY) on every call before drawing, and neither method reads the other's
' results, so they can be called in either order.
Partial Public Class GOPRI

    ''' <summary>
    ''' Draws nothing unless CheckBoxB is checked; otherwise it draws one label at the corner named
    ''' in ComboBoxB2. The vertical anchor comes from the height of BPNON, not of the final label.
    ''' The two top positions sit two BPNON line heights above YYTOP, then 10 lower. The two bottom
    ''' positions sit two line heights below YYTOP + YYHEIGHT, then 10 higher.
    ''' </summary>
    Private Sub PageNumber(ByVal PN As Graphics)          ' ページナンバ印刷
        Dim PNON As String
        ' Each position writes only its own pair of slots: 0-1 for the empty choice, 2-3 right
        ' top, 4-5 left top, 6-7 right bottom and 8-9 left bottom. Assigning a Single expression
        ' to these Integer slots rounds it to the nearest whole number.
        Dim CPB(9) As Integer
        With PN
            PNON = ""
            ' The offsets are class-level fields, so they are reset to zero when CheckBoxBS is
            ' unchecked; without that reset, an earlier call's offset would still shift the label.
            If CheckBoxBS.Checked Then
                BXXX = NumericUpDownBX.Text
                BYYY = NumericUpDownBY.Text
            Else
                BXXX = 0
                BYYY = 0
            End If
            If CheckBoxB.Checked Then

                ' An empty position text gives the same anchor, format and decorations as 右上; only
                ' the XX/TT separator differs. Text that matches no case draws nothing.
                Select Case ComboBoxB2.Text      '位置の選択
                    Case ""
                        CPB(0) = (PAPERSIZEWIDTH - XXBOTTOM) + BXXX
                        ' Example: YYTOP 100 and a BPNON height of 20 give 100 - 40 + 10 = 70,
                        ' plus BYYY.
                        CPB(1) = (YYTOP - .MeasureString(BPNON, FONTB).Height * 2) + 10 + BYYY
                        ' An empty style behaves like "No.  XX". A style that matches no case
                        ' leaves PNON as the empty string set above, and that empty label is still
                        ' drawn.
                        Select Case ComboBoxB1.Text   'スタイルの選択
                            Case ""
                                PNON = "No. " & BPNON
                            Case "No.  XX"
                                PNON = "No. " & BPNON
                            Case "XX/TT"
                                ' The four named positions join with "/", but this branch puts a
                                ' space on each side of the slash.
                                PNON = BPNON & " / " & BPNOM
                        End Select

                        .DrawString(PNON, FONTB, Brushes.Black, CPB(0), CPB(1), stringFormat02)

                        If CheckBoxBU.Checked Then
                            ' The underline runs leftward from the anchor by the measured label
                            ' width, one label height below the anchor. The frame below uses the
                            ' same left edge, so both fit a label that ends at the anchor x.
                            .DrawLine(Pens.Black, CPB(0) - .MeasureString(PNON, FONTB).Width, CPB(1) + .MeasureString(PNON, FONTB).Height, CPB(0), CPB(1) + .MeasureString(PNON, FONTB).Height)
                        End If

                        If CheckBoxBB.Checked Then ' 枠印刷
                            .DrawRectangle(Pens.Black, CPB(0) - .MeasureString(PNON, FONTB).Width, CPB(1), .MeasureString(PNON, FONTB).Width, .MeasureString(PNON, FONTB).Height)
                        End If

                    Case "右上"
                        CPB(2) = (PAPERSIZEWIDTH - XXBOTTOM) + BXXX
                        CPB(3) = YYTOP - .MeasureString(BPNON, FONTB).Height * 2 + 10 + BYYY
                        Select Case ComboBoxB1.Text   'スタイルの選択
                            Case ""
                                PNON = "No. " & BPNON
                            Case "No.  XX"
                                PNON = "No. " & BPNON
                            Case "XX/TT"
                                PNON = BPNON & "/" & BPNOM
                        End Select

                        .DrawString(PNON, FONTB, Brushes.Black, CPB(2), CPB(3), stringFormat02)

                        If CheckBoxBU.Checked Then ' 下線
                            .DrawLine(Pens.Black, CPB(2) - .MeasureString(PNON, FONTB).Width, CPB(3) + .MeasureString(PNON, FONTB).Height, CPB(2), CPB(3) + .MeasureString(PNON, FONTB).Height)
                        End If

                        If CheckBoxBB.Checked Then ' 枠印刷
                            .DrawRectangle(Pens.Black, CPB(2) - .MeasureString(PNON, FONTB).Width, CPB(3), .MeasureString(PNON, FONTB).Width, .MeasureString(PNON, FONTB).Height)
                        End If

                    Case "左上"
                        ' The left positions anchor at XXTOP and use stringFormat03, so their
                        ' underline and frame extend rightward from the anchor instead of
                        ' leftward.
                        CPB(4) = XXTOP + BXXX
                        CPB(5) = (YYTOP - .MeasureString(BPNON, FONTB).Height * 2) + 10 + BYYY

                        Select Case ComboBoxB1.Text  'スタイルの選択
                            Case ""
                                PNON = "No. " & BPNON
                            Case "No.  XX"
                                PNON = "No. " & BPNON
                            Case "XX/TT"
                                PNON = BPNON & "/" & BPNOM
                        End Select

                        .DrawString(PNON, FONTB, Brushes.Black, CPB(4), CPB(5), stringFormat03)

                        If CheckBoxBU.Checked Then ' 下線
                            .DrawLine(Pens.Black, CPB(4), CPB(5) + .MeasureString(PNON, FONTB).Height, CPB(4) + .MeasureString(PNON, FONTB).Width, CPB(5) + .MeasureString(PNON, FONTB).Height)
                        End If

                        If CheckBoxBB.Checked Then ' 枠印刷
                            .DrawRectangle(Pens.Black, CPB(4), CPB(5), .MeasureString(PNON, FONTB).Width, .MeasureString(PNON, FONTB).Height)
                        End If

                    Case "右下"
                        CPB(6) = (PAPERSIZEWIDTH - XXBOTTOM) + BXXX
                        ' Example: YYTOP 100, YYHEIGHT 900 and a BPNON height of 20 give 1000 + 40
                        ' - 10 = 1030, plus BYYY.
                        CPB(7) = (YYTOP + YYHEIGHT) + .MeasureString(BPNON, FONTB).Height * 2 - 10 + BYYY
                        Select Case ComboBoxB1.Text   'スタイルの選択
                            Case ""
                                PNON = "No. " & BPNON
                            Case "No.  XX"
                                PNON = "No. " & BPNON
                            Case "XX/TT"
                                PNON = BPNON & "/" & BPNOM
                        End Select

                        .DrawString(PNON, FONTB, Brushes.Black, CPB(6), CPB(7), stringFormat02)

                        If CheckBoxBU.Checked Then ' 下線
                            .DrawLine(Pens.Black, CPB(6) - .MeasureString(PNON, FONTB).Width, CPB(7) + .MeasureString(PNON, FONTB).Height, CPB(6), CPB(7) + .MeasureString(PNON, FONTB).Height)
                        End If

                        If CheckBoxBB.Checked Then ' 枠印刷
                            .DrawRectangle(Pens.Black, CPB(6) - .MeasureString(PNON, FONTB).Width, CPB(7), .MeasureString(PNON, FONTB).Width, .MeasureString(PNON, FONTB).Height)
                        End If
                    Case "左下"
                        CPB(8) = XXTOP + BXXX
                        CPB(9) = (YYTOP + YYHEIGHT) + .MeasureString(BPNON, FONTB).Height * 2 - 10 + BYYY
                        Select Case ComboBoxB1.Text   'スタイルの選択
                            Case ""
                                PNON = "No. " & BPNON
                            Case "No.  XX"
                                PNON = "No. " & BPNON
                            Case "XX/TT"
                                PNON = BPNON & "/" & BPNOM
                        End Select

                        .DrawString(PNON, FONTB, Brushes.Black, CPB(8), CPB(9), stringFormat03)

                        If CheckBoxBU.Checked Then ' 下線
                            .DrawLine(Pens.Black, CPB(8), CPB(9) + .MeasureString(PNON, FONTB).Height, CPB(8) + .MeasureString(PNON, FONTB).Width, CPB(9) + .MeasureString(PNON, FONTB).Height)
                        End If

                        If CheckBoxBB.Checked Then ' 枠印刷
                            .DrawRectangle(Pens.Black, CPB(8), CPB(9), .MeasureString(PNON, FONTB).Width, .MeasureString(PNON, FONTB).Height)
                        End If
                End Select
            End If
        End With

    End Sub

    ''' <summary>
    ''' Draws TextBoxC's text below the printable area when CheckBoxC is checked, at the horizontal
    ''' position chosen in ComboBoxC. Every position uses the same vertical anchor: 10 below YYTOP +
    ''' YYHEIGHT, plus CYYY. Unlike PageNumber, there is no top position and no style choice.
    ''' </summary>
    Private Sub PageFooter(ByVal PF As Graphics)
        ' As in PageNumber, each position has its own pair of slots.
        Dim CPC(9) As Integer

        With PF

            ' Same reset rule as the page-number offsets: unchecking CheckBoxCS sets the
            ' class-level CXXX and CYYY to zero.
            If CheckBoxCS.Checked Then
                CXXX = NumericUpDownCX.Text
                CYYY = NumericUpDownCY.Text
            Else
                CXXX = 0
                CYYY = 0
            End If

            Dim FMGONFU As String = TextBoxC.Text ' フッター文字
            If CheckBoxC.Checked Then

                ' An empty choice draws exactly like 中央 but stores its anchor in slots 0-1; text
                ' that matches no case draws nothing.
                Select Case ComboBoxC.Text   '「開始」位置の選択
                    Case "" ' 中央
                        ' Example: PAPERSIZEWIDTH 827 gives 413.5, which rounds to the even
                        ' integer 414 in the Integer slot. The centred underline and frame then
                        ' extend half the measured width to each side of that point.
                        CPC(0) = (PAPERSIZEWIDTH / 2) + CXXX
                        CPC(1) = (YYTOP + YYHEIGHT) + 10 + CYYY

                        .DrawString(FMGONFU, FONTC, Brushes.Black, CPC(0), CPC(1), stringFormat01)

                        If CheckBoxCU.Checked Then  ' 下線
                            .DrawLine(Pens.Black, CPC(0) - .MeasureString(FMGONFU, FONTC).Width / 2, CPC(1) + .MeasureString(FMGONFU, FONTC).Height, CPC(0) + .MeasureString(FMGONFU, FONTC).Width / 2, CPC(1) + .MeasureString(FMGONFU, FONTC).Height)
                        End If

                        If CheckBoxCB.Checked Then ' 枠印刷
                            .DrawRectangle(Pens.Black, CPC(0) - .MeasureString(FMGONFU, FONTC).Width / 2, CPC(1), .MeasureString(FMGONFU, FONTC).Width, .MeasureString(FMGONFU, FONTC).Height)
                        End If

                    Case "右端"
                        ' The right-end anchor matches the page number's right positions, and the
                        ' underline and frame extend leftward by the full measured width.
                        CPC(2) = (PAPERSIZEWIDTH - XXBOTTOM) + CXXX
                        CPC(3) = (YYTOP + YYHEIGHT) + 10 + CYYY

                        .DrawString(FMGONFU, FONTC, Brushes.Black, CPC(2), CPC(3), stringFormat02)

                        If CheckBoxCU.Checked Then  ' 下線
                            .DrawLine(Pens.Black, CPC(2) - .MeasureString(FMGONFU, FONTC).Width, CPC(3) + .MeasureString(FMGONFU, FONTC).Height, CPC(2), CPC(3) + .MeasureString(FMGONFU, FONTC).Height)
                        End If

                        If CheckBoxCB.Checked Then ' 枠印刷
                            .DrawRectangle(Pens.Black, CPC(2) - .MeasureString(FMGONFU, FONTC).Width, CPC(3), .MeasureString(FMGONFU, FONTC).Width, .MeasureString(FMGONFU, FONTC).Height)
                        End If

                    Case "中央"
                        CPC(4) = (PAPERSIZEWIDTH / 2) + CXXX
                        CPC(5) = (YYTOP + YYHEIGHT) + 10 + CYYY

                        .DrawString(FMGONFU, FONTC, Brushes.Black, CPC(4), CPC(5), stringFormat01)

                        If CheckBoxCU.Checked Then  ' 下線
                            .DrawLine(Pens.Black, CPC(4) - .MeasureString(FMGONFU, FONTC).Width / 2, CPC(5) + .MeasureString(FMGONFU, FONTC).Height, CPC(4) + .MeasureString(FMGONFU, FONTC).Width / 2, CPC(5) + .MeasureString(FMGONFU, FONTC).Height)
                        End If

                        If CheckBoxCB.Checked Then ' 枠印刷
                            .DrawRectangle(Pens.Black, CPC(4) - .MeasureString(FMGONFU, FONTC).Width / 2, CPC(5), .MeasureString(FMGONFU, FONTC).Width, .MeasureString(FMGONFU, FONTC).Height)
                        End If

                    Case "左端"
                        ' The left end anchors at XXTOP with stringFormat03, and its underline and
                        ' frame extend rightward from the anchor.
                        CPC(6) = XXTOP + CXXX
                        CPC(7) = (YYTOP + YYHEIGHT) + 10 + CYYY

                        .DrawString(FMGONFU, FONTC, Brushes.Black, CPC(6), CPC(7), stringFormat03)

                        If CheckBoxCU.Checked Then  ' 下線
                            .DrawLine(Pens.Black, CPC(6), CPC(7) + .MeasureString(FMGONFU, FONTC).Height, CPC(6) + .MeasureString(FMGONFU, FONTC).Width, CPC(7) + .MeasureString(FMGONFU, FONTC).Height)
                        End If

                        If CheckBoxCB.Checked Then ' 枠印刷
                            .DrawRectangle(Pens.Black, CPC(6), CPC(7), .MeasureString(FMGONFU, FONTC).Width, .MeasureString(FMGONFU, FONTC).Height)
                        End If

                End Select

            End If

        End With

    End Sub


End Class
