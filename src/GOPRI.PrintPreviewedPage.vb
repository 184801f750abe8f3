Partial Public Class GOPRI

    ''' <summary>
    ''' PageCount(4) picks which layout table is used, and NumericUpDown1.Value picks the entry in
    ''' that table. The same picker value can therefore print different documents depending on the
    ''' page count. Each click prints at most one PrintDocument, and none when either value falls
    ''' outside the handled cases.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' ToPrinter is called on every click, before PageCount(4) or the picker value is read, so
        ' it runs even when the click ends up printing nothing. Button1_Click calls it in the same
        ' first position before its own print run.
        Call ToPrinter()
        ' Only page counts 1 to 8 are handled and there is no Else, so any other PageCount(4)
        ' value, including 0, returns without printing or warning. NumericUpDown1.Value is a
        ' Decimal, and each Case matches only its exact whole number. A fractional value, or one
        ' past a table's last case, also prints nothing and shows no warning.
        If PageCount(4) = 1 Then
            ' Page count 1 accepts values 0 to 9. This table has no PrintDocument2, so value 3
            ' prints PrintDocument3, and PrintDocument8, PrintDocument12 and PrintDocument24 are
            ' never printed under it.
            Select Case NumericUpDown1.Value
                ' Each table below follows the order in which Button1_Click prints the pages for
                ' the same PageCount(4). Picker value N therefore sets the same BPNON and prints
                ' the same document as the step with BPNON N in the full run. Adding, removing or
                ' moving a page in one handler without the other breaks that match.
                Case 0
                    ' Button1_Click wraps only its first Print in a Try, and a failure there ends
                    ' the whole run. Here every single-page print has its own Try, so a failure
                    ' shows the message and the handler then ends normally.
                    Try
                        ' BPNON is set before Print() because Print() raises the document's print
                        ' events and returns only after they finish. Anything that reads BPNON
                        ' while printing therefore sees this choice. Nothing here resets it, so it
                        ' keeps the value even when Print() throws. In every case BPNON equals the
                        ' picker value, not the document number: under page count 1, value 7 sets
                        ' BPNON to 7 but prints PrintDocument27.
                        BPNON = 0
                        ' Values 0, 1 and 2 map to PrintDocument26, PrintDocument1 and
                        ' PrintDocument23 under every page count. The tables differ only from
                        ' value 3 on.
                        PrintDocument26.Print()
                    Catch ex As Exception When Err.Number = 482
                        ' Both handlers of this Try show the same text, so a failure with
                        ' Err.Number 482 looks identical to the user as any other exception. The
                        ' exception is not rethrown: the click ends normally and BPNON keeps the
                        ' value set above.
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        ' "ErrorNo=999" is fixed text. The same code and printer warning appear
                        ' whatever the exception actually was.
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 1 prints PrintDocument1, whose PrintPage handler draws the basin data
                ' page. That page shows the geology from D(5), the flow type from D(4), and the
                ' area, rainfall and runoff table from PR(6), PR(7), PR(8) and PR(33).
                Case 1
                    Try
                        ' PrintDocument1_PrintPage draws Str(BPNON) at x 20, y 1100. Str puts a
                        ' leading space before a non-negative number, so this value appears as "
                        ' 1".
                        BPNON = 1
                        PrintDocument1.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 2 maps to PrintDocument23 in all eight tables. This matches the third
                ' document Button1_Click prints before its Select Case begins.
                Case 2
                    ' If Print throws, BPNON stays 2. The next click sets BPNON again before it
                    ' prints, so a failed attempt never changes the page number of a later one.
                    Try
                        BPNON = 2
                        PrintDocument23.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' From value 3 on, this table follows Button1_Click's Case 1 list: PrintDocument3,
                ' 4, 5, 6, 27, 11 and 7 at values 3 to 9. Counting values 0 to 2, that makes ten
                ' documents in all.
                Case 3
                    Try
                        BPNON = 3
                        PrintDocument3.Print()
                    Catch ex As Exception
                        ' From value 3 on, each case has a single catch-all handler. The outcome
                        ' is the same as with the two handlers used for values 0 to 2.
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument4 is at value 4 here and under page count 5, and at value 5 under
                ' the other six page counts. A picker value of 4 therefore prints a different page
                ' depending on PageCount(4).
                Case 4
                    Try
                        BPNON = 4
                        PrintDocument4.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 5 prints PrintDocument5 under page counts 1 and 5 but PrintDocument4 under
                ' the others. BPNON is 5 either way.
                Case 5
                    Try
                        BPNON = 5
                        PrintDocument5.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 6 prints PrintDocument6, the last of the run of consecutively numbered
                ' documents before the list jumps to PrintDocument27.
                Case 6
                    Try
                        BPNON = 6
                        PrintDocument6.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument27 is reached at value 7 only under page counts 1 and 5. Everywhere
                ' else it sits at value 8, one slot later, because PrintDocument2 comes first.
                Case 7
                    Try
                        BPNON = 7
                        PrintDocument27.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument11 directly follows PrintDocument27 in every table, just as it does
                ' in Button1_Click.
                Case 8
                    Try
                        BPNON = 8
                        PrintDocument11.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 9 is this table's last case, so with page count 1 any picker value from 10
                ' up prints nothing. Nothing in this handler limits the picker to 9.
                Case 9
                    Try
                        BPNON = 9
                        ' PrintDocument7 is reached by different values: 9 under page counts 1 and
                        ' 5, 10 under 4 and 8, and 11 under 2, 3, 6 and 7. No document is tied to
                        ' a single picker value.
                        PrintDocument7.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
            End Select
        ElseIf PageCount(4) = 2 Then
            ' Page count 2 accepts values 0 to 13 and has the full set of entries: PrintDocument2
            ' at 3, PrintDocument24 at 10, and PrintDocument8 and PrintDocument12 at 12 and 13.
            ' The page count 3 and 4 tables are this one with entries removed.
            Select Case NumericUpDown1.Value
                ' Under page count 2 the picker runs to 13, giving fourteen documents, the longest
                ' list among page counts 1 to 4.
                Case 0
                    Try
                        BPNON = 0
                        PrintDocument26.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Values 0 to 2 repeat the page count 1 cases exactly; only the enclosing branch
                ' differs.
                Case 1
                    Try
                        BPNON = 1
                        PrintDocument1.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 2
                    Try
                        BPNON = 2
                        PrintDocument23.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' From here on, Button1_Click's Case 2 list applies: PrintDocument2, 3, 4, 5, 6,
                ' 27, 11, 24, 7, 8 and 12 at values 3 to 13.
                Case 3
                    Try
                        BPNON = 3
                        ' PrintDocument2 at value 3 is what separates this table from page count
                        ' 1. Each value from 4 to 9 here prints what the value one lower prints
                        ' there. For example, value 8 here and value 7 there both print
                        ' PrintDocument27.
                        PrintDocument2.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument3 therefore goes out with BPNON 4 here, but with BPNON 3 under page
                ' count 1.
                Case 4
                    Try
                        BPNON = 4
                        PrintDocument3.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 5 prints PrintDocument4 here. The same document is at value 4 under page
                ' counts 1 and 5.
                Case 5
                    Try
                        BPNON = 5
                        PrintDocument4.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 6
                    Try
                        BPNON = 6
                        PrintDocument5.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 7 reaches PrintDocument6 under this page count, so it does not print
                ' PrintDocument27 as it does under page count 1.
                Case 7
                    Try
                        BPNON = 7
                        PrintDocument6.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 8
                    Try
                        BPNON = 8
                        PrintDocument27.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument11 is at value 9 under page counts 2, 3, 4, 6, 7 and 8. Only page
                ' counts 1 and 5 put it at 8.
                Case 9
                    Try
                        BPNON = 9
                        PrintDocument11.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' At value 10 the tables split several ways. PrintDocument24 prints here and under
                ' 3, 6 and 7, PrintDocument7 under 4 and 8, PrintDocument9 under 5, and nothing
                ' under 1.
                Case 10
                    Try
                        BPNON = 10
                        ' PrintDocument24 is printed only under page counts 2, 3, 6 and 7, and
                        ' always at value 10.
                        PrintDocument24.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument7 at value 11 is the last page under page count 3, but two more
                ' pages follow it here.
                Case 11
                    Try
                        BPNON = 11
                        PrintDocument7.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument8 appears only under even page counts: at value 12 under 2 and 6,
                ' and at value 11 under 4 and 8.
                Case 12
                    Try
                        BPNON = 12
                        PrintDocument8.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 13 is the last case for page count 2. PrintDocument12 always directly
                ' follows PrintDocument8, so for a given page count the two are either both
                ' reachable or both absent.
                Case 13
                    Try
                        BPNON = 13
                        PrintDocument12.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
            End Select
        ElseIf PageCount(4) = 3 Then
            ' Page count 3 accepts values 0 to 11. It is the page count 2 table without
            ' PrintDocument8 and PrintDocument12, so values 12 and 13, which print under page
            ' count 2, print nothing here.
            Select Case NumericUpDown1.Value
                ' Values 0 to 11 here match the first twelve cases of the page count 2 table one
                ' for one, including BPNON. Page count 3 differs only by ending sooner.
                Case 0
                    Try
                        BPNON = 0
                        PrintDocument26.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 1
                    Try
                        BPNON = 1
                        PrintDocument1.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 2
                    Try
                        BPNON = 2
                        PrintDocument23.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 3 prints PrintDocument2 under every page count except 1 and 5, the two
                ' tables that leave it out.
                Case 3
                    Try
                        BPNON = 3
                        PrintDocument2.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 4
                    Try
                        BPNON = 4
                        PrintDocument3.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 5
                    Try
                        BPNON = 5
                        PrintDocument4.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 6
                    Try
                        BPNON = 6
                        PrintDocument5.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 7
                    Try
                        BPNON = 7
                        PrintDocument6.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' For example, with PageCount(4) = 3 and the picker at 8, BPNON becomes 8 and
                ' PrintDocument27 prints. Button1_Click's Case 3 also prints PrintDocument27 at
                ' BPNON 8.
                Case 8
                    Try
                        BPNON = 8
                        PrintDocument27.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 9
                    Try
                        BPNON = 9
                        PrintDocument11.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument24 keeps value 10 here, the same slot it has under page count 2.
                Case 10
                    Try
                        BPNON = 10
                        PrintDocument24.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument7 is the final document under page count 3. This matches the last
                ' step of Button1_Click's Case 3 run.
                Case 11
                    Try
                        BPNON = 11
                        PrintDocument7.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
            End Select
        ElseIf PageCount(4) = 4 Then
            ' Page count 4 accepts values 0 to 12. It is the page count 2 table without
            ' PrintDocument24, so every entry after value 9 moves up one slot.
            Select Case NumericUpDown1.Value
                ' Page count 4 keeps PrintDocument2 at value 3, like page count 2, so values 0 to
                ' 9 print the same documents as there.
                Case 0
                    Try
                        BPNON = 0
                        PrintDocument26.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 1
                    Try
                        BPNON = 1
                        PrintDocument1.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 2
                    Try
                        BPNON = 2
                        PrintDocument23.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Because PrintDocument2 is present, every later entry up to PrintDocument11 sits
                ' one value higher than under page count 1.
                Case 3
                    Try
                        BPNON = 3
                        PrintDocument2.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 4
                    Try
                        BPNON = 4
                        PrintDocument3.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 5
                    Try
                        BPNON = 5
                        PrintDocument4.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 6
                    Try
                        BPNON = 6
                        PrintDocument5.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 7
                    Try
                        BPNON = 7
                        PrintDocument6.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' As under page counts 2 and 3, PrintDocument27 lands at value 8.
                Case 8
                    Try
                        BPNON = 8
                        PrintDocument27.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 9
                    Try
                        BPNON = 9
                        PrintDocument11.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 10
                    Try
                        BPNON = 10
                        ' Value 10 prints PrintDocument7 here. Under page counts 2, 3, 6 and 7 the
                        ' same value prints PrintDocument24.
                        PrintDocument7.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument8 is at value 11 here, one lower than under page count 2, because
                ' no PrintDocument24 comes before it.
                Case 11
                    Try
                        BPNON = 11
                        PrintDocument8.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument12 at value 12 is the last page here. Button1_Click's Case 4 also
                ' stops after PrintDocument12 with BPNON 12.
                Case 12
                    Try
                        BPNON = 12
                        PrintDocument12.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
            End Select
        ElseIf PageCount(4) = 5 Then
            ' Page counts 5 to 8 repeat the tables of page counts 1 to 4 and append PrintDocument9
            ' and PrintDocument10 as the last two values. Here that gives values 0 to 11: the page
            ' count 1 table for 0 to 9, then PrintDocument9 at 10 and PrintDocument10 at 11.
            Select Case NumericUpDown1.Value
                ' Page count 5 reuses the page count 1 layout, so values 0 to 9 give the same
                ' BPNON and document as there. Only values 10 and 11 are new.
                Case 0
                    Try
                        BPNON = 0
                        PrintDocument26.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 1
                    Try
                        BPNON = 1
                        PrintDocument1.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 2
                    Try
                        BPNON = 2
                        PrintDocument23.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 3
                    Try
                        BPNON = 3
                        ' Like page count 1, this table has no PrintDocument2, so value 3 prints
                        ' PrintDocument3 and values 3 to 9 match page count 1 entry for entry.
                        PrintDocument3.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 4
                    Try
                        BPNON = 4
                        PrintDocument4.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 5
                    Try
                        BPNON = 5
                        PrintDocument5.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 6
                    Try
                        BPNON = 6
                        PrintDocument6.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 7
                    Try
                        BPNON = 7
                        PrintDocument27.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 8
                    Try
                        BPNON = 8
                        PrintDocument11.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument7 at value 9 is no longer the last page, unlike under page count 1.
                Case 9
                    Try
                        BPNON = 9
                        PrintDocument7.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument9 is reached only under page counts 5 to 8, at values 10, 14, 12
                ' and 13 respectively.
                Case 10
                    Try
                        BPNON = 10
                        PrintDocument9.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument10 is the last page under each of page counts 5 to 8. The top valid
                ' picker value for those page counts therefore always prints it.
                Case 11
                    Try
                        BPNON = 11
                        PrintDocument10.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
            End Select
        ElseIf PageCount(4) = 6 Then
            ' Page count 6 accepts values 0 to 15, the only table that reaches 15. It is the page
            ' count 2 table for 0 to 13, then PrintDocument9 at 14 and PrintDocument10 at 15.
            Select Case NumericUpDown1.Value
                ' Page count 6 has the longest list, sixteen documents. It matches Button1_Click's
                ' Case 6 run of BPNON 0 to 15.
                Case 0
                    Try
                        BPNON = 0
                        PrintDocument26.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 1
                    Try
                        BPNON = 1
                        PrintDocument1.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 2
                    Try
                        BPNON = 2
                        PrintDocument23.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 3
                    Try
                        BPNON = 3
                        PrintDocument2.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 4
                    Try
                        BPNON = 4
                        PrintDocument3.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 5
                    Try
                        BPNON = 5
                        PrintDocument4.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 6
                    Try
                        BPNON = 6
                        PrintDocument5.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 7
                    Try
                        BPNON = 7
                        PrintDocument6.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 8
                    Try
                        BPNON = 8
                        PrintDocument27.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 9
                    Try
                        BPNON = 9
                        PrintDocument11.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 10 prints PrintDocument24 here, as it does under page counts 2, 3 and 7.
                Case 10
                    Try
                        BPNON = 10
                        PrintDocument24.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 11
                    Try
                        BPNON = 11
                        PrintDocument7.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Values 12 and 13 print PrintDocument8 and PrintDocument12, as under page count
                ' 2, before the two appended pages.
                Case 12
                    Try
                        BPNON = 12
                        PrintDocument8.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 13
                    Try
                        BPNON = 13
                        PrintDocument12.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument9 moves to value 14 because all fourteen page count 2 entries come
                ' before it.
                Case 14
                    Try
                        BPNON = 14
                        PrintDocument9.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' A picker value of 15 prints something only under this page count, because every
                ' other table has fewer cases.
                Case 15
                    Try
                        BPNON = 15
                        PrintDocument10.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
            End Select
        ElseIf PageCount(4) = 7 Then
            ' Page count 7 accepts values 0 to 13. It is the page count 3 table for 0 to 11, then
            ' PrintDocument9 at 12 and PrintDocument10 at 13. Under page counts 2 and 6, the same
            ' values 12 and 13 print PrintDocument8 and PrintDocument12 instead.
            Select Case NumericUpDown1.Value
                ' Page count 7 keeps PrintDocument2 and PrintDocument24 but leaves out
                ' PrintDocument8 and PrintDocument12. It has fourteen documents, the same count as
                ' page count 2, but a different last pair.
                Case 0
                    Try
                        BPNON = 0
                        PrintDocument26.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 1
                    Try
                        BPNON = 1
                        PrintDocument1.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 2
                    Try
                        BPNON = 2
                        PrintDocument23.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 3
                    Try
                        BPNON = 3
                        PrintDocument2.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 4
                    Try
                        BPNON = 4
                        PrintDocument3.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 5
                    Try
                        BPNON = 5
                        PrintDocument4.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 6
                    Try
                        BPNON = 6
                        PrintDocument5.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 7
                    Try
                        BPNON = 7
                        PrintDocument6.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 8
                    Try
                        BPNON = 8
                        PrintDocument27.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 9
                    Try
                        BPNON = 9
                        PrintDocument11.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument24 keeps value 10 under this page count as well.
                Case 10
                    Try
                        BPNON = 10
                        PrintDocument24.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 11
                    Try
                        BPNON = 11
                        PrintDocument7.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 12 gives PrintDocument9, two slots earlier than under page count 6,
                ' because the PrintDocument8 and PrintDocument12 pair is absent.
                Case 12
                    Try
                        BPNON = 12
                        PrintDocument9.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' PrintDocument10 at value 13 matches the last BPNON of Button1_Click's Case 7
                ' run.
                Case 13
                    Try
                        BPNON = 13
                        PrintDocument10.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
            End Select
        ElseIf PageCount(4) = 8 Then
            ' Page count 8 accepts values 0 to 14. It is the page count 4 table for 0 to 12, then
            ' PrintDocument9 at 13 and PrintDocument10 at 14.
            Select Case NumericUpDown1.Value
                ' Page count 8 has PrintDocument2, PrintDocument8, PrintDocument12 and the
                ' appended pair, but not PrintDocument24. That gives fifteen documents at values 0
                ' to 14.
                Case 0
                    Try
                        BPNON = 0
                        PrintDocument26.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 1
                    Try
                        BPNON = 1
                        PrintDocument1.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 2
                    Try
                        BPNON = 2
                        PrintDocument23.Print()
                    Catch ex As Exception When Err.Number = 482
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 3
                    Try
                        BPNON = 3
                        PrintDocument2.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 4
                    Try
                        BPNON = 4
                        PrintDocument3.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 5
                    Try
                        BPNON = 5
                        PrintDocument4.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 6
                    Try
                        BPNON = 6
                        PrintDocument5.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 7
                    Try
                        BPNON = 7
                        PrintDocument6.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 8
                    Try
                        BPNON = 8
                        PrintDocument27.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 9
                    Try
                        BPNON = 9
                        PrintDocument11.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 10 prints PrintDocument7 as under page count 4, since no PrintDocument24
                ' comes before it.
                Case 10
                    Try
                        BPNON = 10
                        PrintDocument7.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 11
                    Try
                        BPNON = 11
                        PrintDocument8.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                Case 12
                    Try
                        BPNON = 12
                        PrintDocument12.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' With PageCount(4) = 8 and the picker at 13, BPNON becomes 13 and PrintDocument9
                ' prints. Button1_Click's Case 8 prints the same document at BPNON 13.
                Case 13
                    Try
                        BPNON = 13
                        PrintDocument9.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
                ' Value 14 is the last case, so with page count 8 a picker value of 15 prints
                ' nothing. The same value prints PrintDocument10 under page count 6.
                Case 14
                    Try
                        BPNON = 14
                        PrintDocument10.Print()
                    Catch ex As Exception
                        MsgBox("ErrorNo=999" & vbCrLf & "プリンターの電源が入っていないか接続されていません", MsgBoxStyle.Exclamation)
                    End Try
            End Select

        End If
    End Sub

End Class
