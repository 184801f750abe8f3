Partial Public Class GOPRI

    ''' <summary>
    ''' Shows the page picked in NumericUpDown1 in the preview control, using the document order
    ''' that belongs to the current PageCount(4) layout. Each case does the same steps and differs
    ''' only in the value stored in BPNON and the PrintDocument assigned. The same page number can
    ''' map to a different document depending on the layout. For example, page 3 shows
    ''' PrintDocument3 when PageCount(4) is 1 or 5, but PrintDocument2 for every other layout.
    ''' </summary>
    Private Sub PageSet()
        ' Only PageCount(4) values 1 through 8 are handled. Any other value, including 0, falls
        ' through every branch, so BPNON, the preview document and the control's visibility stay
        ' as they were.
        If PageCount(4) = 1 Then
            ' With PageCount(4) = 1, pages 0 to 9 are valid. Order: 26, 1, 23, 3, 4, 5, 6, 27, 11,
            ' 7. PrintDocument2 and PrintDocument24 are not in this list. NumericUpDown1.Value is
            ' a Decimal compared numerically with the Case literals. A value above 9, or any value
            ' with a fractional part, matches no case and leaves the current preview in place.
            Select Case NumericUpDown1.Value
                ' Every Case body in PageSet runs the same six statements in the same order, and
                ' only the BPNON literal and the assigned document differ. BPNON has to be set
                ' before the preview is rebuilt, because PageNumber reads BPNON while each page is
                ' rendered, and PrintDocument3_PrintPage also draws Str(BPNON) at (20, 1100).
                Case 0
                    Try
                        ' In every case BPNON is set to the same number as the selected page
                        ' before the document is assigned and the preview is rebuilt. It is
                        ' assigned first inside the Try, so BPNON is already updated even if a
                        ' later statement in the block throws.
                        BPNON = 0
                        ' PrintDocument26 is page 0, PrintDocument1 is page 1 and PrintDocument23
                        ' is page 2 in all eight layouts. Only pages from 3 upward depend on
                        ' PageCount(4).
                        PrintPreviewControl1.Document = PrintDocument26
                        ' Show makes the form visible if it is hidden and leaves a visible form
                        ' visible, so it can run on every page change.
                        Me.Show()
                    Catch ex As Exception
                        ' An exception from the Try block is only reported in a message box and
                        ' not rethrown, so the caller carries on and the steps below still run.
                        MessageBox.Show(ex.Message)
                    End Try

                    ' These three steps sit outside the Try, so they run whether or not the block
                    ' above succeeded. If the document assignment failed, the preview is rebuilt
                    ' from whichever document the control already held. InvalidatePreview discards
                    ' the rendered pages so the control renders them again from the current
                    ' Document.
                    PrintPreviewControl1.InvalidatePreview()
                    ' Visible is set to True for every matched page, and nothing in PageSet sets
                    ' it back to False. Once a page has been picked, the preview stays shown, and
                    ' an unmatched value changes neither the document nor the visibility.
                    PrintPreviewControl1.Visible = True
                    ' One column means a single page is shown across the control, matching the one
                    ' page picked in NumericUpDown1.
                    PrintPreviewControl1.Columns = 1

                ' Page 1 is PrintDocument1 in every branch. With the "No.  XX" style, PageNumber
                ' labels it "No. " followed by BPNON. With "XX/TT" it joins BPNON and BPNOM with
                ' "/", or with " / " when no position is chosen.
                Case 1
                    ' The Try covers only the three statements that pick the page. The preview
                    ' rebuild sits outside it, so an exception thrown by InvalidatePreview,
                    ' Visible or Columns is not caught here and goes to the caller.
                    Try
                        ' BPNON always equals the Case value, in every branch. So the number
                        ' PageNumber prints is the spinner value, not anything tied to the
                        ' document: PrintDocument1 prints 1, but PrintDocument3 prints 3 or 4
                        ' depending on the layout.
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        ' If the Document assignment above throws, control jumps to the Catch and
                        ' this call is skipped. A hidden form then stays hidden for that
                        ' selection, although the steps after End Try still rebuild the preview
                        ' and make it visible.
                        Me.Show()
                    Catch ex As Exception
                        ' MessageBox.Show is modal, so the preview rebuild after End Try waits
                        ' until the user closes the message. Only ex.Message is shown, not the
                        ' exception type or its stack.
                        MessageBox.Show(ex.Message)
                    End Try

                    ' This runs after BPNON has been updated, so the rebuilt page carries the new
                    ' number even if the control already held the same document before this call.
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    ' Columns is set again on every selection, so any other column count on the
                    ' control is reset to one whenever a page is picked here.
                    PrintPreviewControl1.Columns = 1

                Case 2
                    Try
                        BPNON = 2
                        ' PrintDocument23 is page 2 in every layout, so this body appears
                        ' unchanged as Case 2 in all eight branches.
                        PrintPreviewControl1.Document = PrintDocument23
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' In this layout page 3 is PrintDocument3, because PrintDocument2 is skipped.
                ' Under PageCount(4) = 2, 3, 4, 6, 7 or 8, page 3 is PrintDocument2 instead, and
                ' every later page shifts by one.
                Case 3
                    Try
                        BPNON = 3
                        ' In this layout PrintDocument3_PrintPage draws Str(BPNON) at (20, 1100),
                        ' so this page shows 3 there. Under layouts 2, 3, 4, 6, 7 and 8 the same
                        ' document is page 4 and shows 4.
                        PrintPreviewControl1.Document = PrintDocument3
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    ' Each rebuild of a preview holding PrintDocument3 runs
                    ' PrintDocument3_PrintPage again, and that handler adds one to PNO for each
                    ' page it renders. Selecting this page again therefore raises PNO again.
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 4
                    Try
                        BPNON = 4
                        ' PrintDocument4 is page 4 here and in layout 5, and page 5 in the other
                        ' six layouts. The shift of one page comes from PrintDocument2.
                        PrintPreviewControl1.Document = PrintDocument4
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 5
                    Try
                        BPNON = 5
                        ' PrintDocument5 is page 5 in layouts 1 and 5 and page 6 everywhere else.
                        ' The difference is always exactly one page.
                        PrintPreviewControl1.Document = PrintDocument5
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 6
                    Try
                        BPNON = 6
                        ' PrintDocument6 is page 6 here. In the layouts that include
                        ' PrintDocument2 it moves to page 7.
                        PrintPreviewControl1.Document = PrintDocument6
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 7
                    Try
                        BPNON = 7
                        ' PrintDocument27 comes right after PrintDocument6 in every order. It is
                        ' page 7 here and page 8 in layouts 2, 3, 4, 6, 7 and 8.
                        PrintPreviewControl1.Document = PrintDocument27
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 8
                    Try
                        BPNON = 8
                        ' PrintDocument11 comes right after PrintDocument27 in every order: page 8
                        ' in layouts 1 and 5, and page 9 in the other six.
                        PrintPreviewControl1.Document = PrintDocument11
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' Page 9 is the last page for PageCount(4) = 1. It shows PrintDocument7, which is
                ' also the last document in the PageCount(4) = 3 list.
                Case 9
                    Try
                        BPNON = 9
                        ' PrintDocument7 takes three different positions across the branches: page
                        ' 9 in layouts 1 and 5, page 10 in layouts 4 and 8, and page 11 in layouts
                        ' 2, 3, 6 and 7.
                        PrintPreviewControl1.Document = PrintDocument7
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1
            End Select

        ElseIf PageCount(4) = 2 Then
            ' With PageCount(4) = 2, pages 0 to 13 are valid. Order: 26, 1, 23, 2, 3, 4, 5, 6, 27,
            ' 11, 24, 7, 8, 12. Compared with PageCount(4) = 1, this adds PrintDocument2 at page
            ' 3, PrintDocument24 before PrintDocument7, and PrintDocument8 and PrintDocument12 at
            ' the end.
            Select Case NumericUpDown1.Value
                ' Cases 0 to 2 here are identical to those of layout 1. The two branches first
                ' differ at Case 3.
                Case 0
                    Try
                        BPNON = 0
                        PrintPreviewControl1.Document = PrintDocument26
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 1
                    Try
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 2
                    Try
                        BPNON = 2
                        PrintPreviewControl1.Document = PrintDocument23
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' From here on each document sits one page later than in the PageCount(4) = 1
                ' list. For example, PrintDocument3 moves from page 3 to page 4.
                Case 3
                    Try
                        BPNON = 3
                        ' PrintDocument2 is page 3 in each layout that includes it: 2, 3, 4, 6, 7
                        ' and 8. It is absent from layouts 1 and 5, so its output can be previewed
                        ' only under those six values of PageCount(4).
                        PrintPreviewControl1.Document = PrintDocument2
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 4
                    Try
                        BPNON = 4
                        ' In this layout PrintDocument3 is page 4, so PrintDocument3_PrintPage
                        ' prints Str(BPNON) as 4 at (20, 1100), and PageNumber labels the page
                        ' with 4 as well.
                        PrintPreviewControl1.Document = PrintDocument3
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    ' This rebuild runs PrintDocument3_PrintPage, which calls PageNumber and
                    ' PageFooter. Both read their check boxes, combo boxes and text box at that
                    ' moment, so option changes appear in the preview only after a rebuild like
                    ' this one.
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 5
                    Try
                        BPNON = 5
                        ' From PrintDocument4 to PrintDocument11, Cases 5 to 9 keep the layout 1
                        ' documents in the same sequence, each one page later.
                        PrintPreviewControl1.Document = PrintDocument4
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 6
                    Try
                        BPNON = 6
                        PrintPreviewControl1.Document = PrintDocument5
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 7
                    Try
                        BPNON = 7
                        PrintPreviewControl1.Document = PrintDocument6
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 8
                    Try
                        BPNON = 8
                        ' PrintDocument27 is page 8 here, against page 7 in layouts 1 and 5.
                        PrintPreviewControl1.Document = PrintDocument27
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 9
                    Try
                        BPNON = 9
                        ' Pages 0 to 9 map to the same documents in layouts 2, 3, 4, 6, 7 and 8.
                        ' Those branches first part at page 10, where layouts 4 and 8 lack
                        ' PrintDocument24.
                        PrintPreviewControl1.Document = PrintDocument11
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' PrintDocument24 appears at page 10 only in the PageCount(4) = 2, 3, 6 and 7
                ' layouts. With PageCount(4) = 4 or 8, page 10 is PrintDocument7.
                Case 10
                    Try
                        BPNON = 10
                        ' Because PrintDocument24 sits before PrintDocument7 here, each later page
                        ' in this branch is one higher than in layout 4: PrintDocument7 is 11
                        ' instead of 10, PrintDocument8 12 instead of 11, and PrintDocument12 13
                        ' instead of 12.
                        PrintPreviewControl1.Document = PrintDocument24
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 11
                    Try
                        BPNON = 11
                        ' PrintDocument7 is page 11 here, the same as in layouts 3, 6 and 7, which
                        ' share this order up to this page.
                        PrintPreviewControl1.Document = PrintDocument7
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 12
                    Try
                        BPNON = 12
                        ' PrintDocument8 is page 12 in layouts 2 and 6 and page 11 in layouts 4
                        ' and 8. It is absent from layouts 1, 3, 5 and 7.
                        PrintPreviewControl1.Document = PrintDocument8
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' Page 13 is the last page for PageCount(4) = 2. Higher values in NumericUpDown1
                ' match no case.
                Case 13
                    Try
                        BPNON = 13
                        ' PrintDocument12 always comes right after PrintDocument8: page 13 here
                        ' and in layout 6, and page 12 in layouts 4 and 8. With the "XX/TT" style
                        ' at the top right, PageNumber prints this page as "13/" followed by
                        ' BPNOM.
                        PrintPreviewControl1.Document = PrintDocument12
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

            End Select

        ElseIf PageCount(4) = 3 Then
            ' PageCount(4) = 3 uses the PageCount(4) = 2 order without its last two pages,
            ' PrintDocument8 and PrintDocument12. That gives pages 0 to 11, ending with
            ' PrintDocument24 and PrintDocument7.
            Select Case NumericUpDown1.Value
                ' Cases 0 to 11 of this branch are copies of the layout 2 cases, and neither
                ' branch shares code with the other. A page changed in one branch has to be edited
                ' in the other as well, or the two layouts will differ.
                Case 0
                    Try
                        BPNON = 0
                        PrintPreviewControl1.Document = PrintDocument26
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 1
                    Try
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 2
                    Try
                        BPNON = 2
                        PrintPreviewControl1.Document = PrintDocument23
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 3
                    Try
                        BPNON = 3
                        ' PrintDocument2 is page 3 here, as in layout 2. That pushes
                        ' PrintDocument3 to page 4 below.
                        PrintPreviewControl1.Document = PrintDocument2
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 4
                    Try
                        BPNON = 4
                        ' PrintDocument3 is page 4 in this layout, so Str(BPNON) prints 4 on it,
                        ' as in layout 2.
                        PrintPreviewControl1.Document = PrintDocument3
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 5
                    Try
                        BPNON = 5
                        PrintPreviewControl1.Document = PrintDocument4
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 6
                    Try
                        BPNON = 6
                        PrintPreviewControl1.Document = PrintDocument5
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 7
                    Try
                        BPNON = 7
                        PrintPreviewControl1.Document = PrintDocument6
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 8
                    Try
                        BPNON = 8
                        ' PrintDocument27 at page 8, and PrintDocument11 at page 9 below, are the
                        ' same as in layout 2.
                        PrintPreviewControl1.Document = PrintDocument27
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 9
                    Try
                        BPNON = 9
                        PrintPreviewControl1.Document = PrintDocument11
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 10
                    Try
                        BPNON = 10
                        ' PrintDocument24 is page 10 here. In this branch it is the second-last
                        ' page, while in layout 2 three more pages follow it.
                        PrintPreviewControl1.Document = PrintDocument24
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' Page 11 is the last page for PageCount(4) = 3.
                Case 11
                    Try
                        BPNON = 11
                        ' PrintDocument7 ends this layout at page 11. Values 12 and 13, which
                        ' layout 2 maps to PrintDocument8 and PrintDocument12, match no case here.
                        PrintPreviewControl1.Document = PrintDocument7
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

            End Select

        ElseIf PageCount(4) = 4 Then
            ' PageCount(4) = 4 uses the PageCount(4) = 2 order without PrintDocument24. That gives
            ' pages 0 to 12: 26, 1, 23, 2, 3, 4, 5, 6, 27, 11, 7, 8, 12.
            Select Case NumericUpDown1.Value
                ' Up to Case 9 this branch is a copy of layout 2. Only Cases 10 to 12 differ.
                Case 0
                    Try
                        BPNON = 0
                        PrintPreviewControl1.Document = PrintDocument26
                        ' On a hidden form, Show displays it without waiting for it to close, so
                        ' PageSet carries on straight to the rebuild below.
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    ' The rebuild renders PrintDocument26 again even if it was already the
                    ' control's document, so any settings read during printing are taken afresh.
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 1
                    Try
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 2
                    Try
                        BPNON = 2
                        PrintPreviewControl1.Document = PrintDocument23
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 3
                    Try
                        BPNON = 3
                        PrintPreviewControl1.Document = PrintDocument2
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 4
                    Try
                        BPNON = 4
                        ' PrintDocument3 is page 4 here, as in every layout that contains
                        ' PrintDocument2.
                        PrintPreviewControl1.Document = PrintDocument3
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    ' PrintDocument3_PrintPage reads PR(12), PR(32), PR(34), PR(44), PR(45),
                    ' PTEXT(1) and D(46) while rendering. Those values need to be set before this
                    ' rebuild for the occurrence check on the page to show them.
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 5
                    Try
                        BPNON = 5
                        PrintPreviewControl1.Document = PrintDocument4
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 6
                    Try
                        BPNON = 6
                        PrintPreviewControl1.Document = PrintDocument5
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 7
                    Try
                        BPNON = 7
                        PrintPreviewControl1.Document = PrintDocument6
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 8
                    Try
                        BPNON = 8
                        PrintPreviewControl1.Document = PrintDocument27
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 9
                    Try
                        BPNON = 9
                        ' PrintDocument11 at page 9 is the last page this branch shares, in the
                        ' same position, with layouts 2 and 3.
                        PrintPreviewControl1.Document = PrintDocument11
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' Because PrintDocument24 is dropped, page 10 is PrintDocument7 here. Under
                ' PageCount(4) = 2 the same page 10 shows PrintDocument24.
                Case 10
                    Try
                        BPNON = 10
                        PrintPreviewControl1.Document = PrintDocument7
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 11
                    Try
                        BPNON = 11
                        ' With PrintDocument24 absent, PrintDocument8 moves one page earlier than
                        ' in layout 2: page 11 here instead of 12.
                        PrintPreviewControl1.Document = PrintDocument8
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' Page 12 is the last page for PageCount(4) = 4.
                Case 12
                    Try
                        BPNON = 12
                        ' PrintDocument12 likewise moves from page 13 to page 12, which gives this
                        ' layout 13 selectable pages, 0 to 12.
                        PrintPreviewControl1.Document = PrintDocument12
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

            End Select

        ElseIf PageCount(4) = 5 Then
            ' PageCount(4) = 5 repeats the PageCount(4) = 1 order and then adds PrintDocument9 and
            ' PrintDocument10. That gives pages 0 to 11. Each layout from 5 to 8 follows this
            ' rule: the layout four lower, plus PrintDocument9 and PrintDocument10 at the end.
            Select Case NumericUpDown1.Value
                ' Cases 0 to 9 copy layout 1. A value of 10 or 11 shows PrintDocument9 or
                ' PrintDocument10 here, while under layout 1 the same values match no case and
                ' leave the previous preview in place.
                Case 0
                    Try
                        BPNON = 0
                        PrintPreviewControl1.Document = PrintDocument26
                        Me.Show()
                    Catch ex As Exception
                        ' Because the exception is caught here, the caller cannot tell that the
                        ' page change failed. Only the message box reports it.
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 1
                    Try
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 2
                    Try
                        BPNON = 2
                        PrintPreviewControl1.Document = PrintDocument23
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' As in the PageCount(4) = 1 layout, PrintDocument2 is skipped, so page 3 is
                ' PrintDocument3.
                Case 3
                    Try
                        BPNON = 3
                        ' Str(BPNON) on PrintDocument3 prints 3 in this layout, as in layout 1.
                        PrintPreviewControl1.Document = PrintDocument3
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    ' PrintDocument3_PrintPage positions its formula with MeasureString on the
                    ' Graphics it is given. The positions therefore follow that surface's metrics
                    ' and are worked out again at each rebuild.
                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 4
                    Try
                        BPNON = 4
                        ' PrintDocument4 to PrintDocument7 keep their layout 1 pages, 4 to 9,
                        ' because this branch adds pages only after the end of that order.
                        PrintPreviewControl1.Document = PrintDocument4
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 5
                    Try
                        BPNON = 5
                        PrintPreviewControl1.Document = PrintDocument5
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 6
                    Try
                        BPNON = 6
                        PrintPreviewControl1.Document = PrintDocument6
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 7
                    Try
                        BPNON = 7
                        PrintPreviewControl1.Document = PrintDocument27
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 8
                    Try
                        BPNON = 8
                        PrintPreviewControl1.Document = PrintDocument11
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 9
                    Try
                        BPNON = 9
                        PrintPreviewControl1.Document = PrintDocument7
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' Pages 10 and 11 are the two pages appended to the PageCount(4) = 1 order.
                Case 10
                    Try
                        BPNON = 10
                        ' PrintDocument9 appears only in layouts 5 to 8 and is always the
                        ' second-last page: page 10 here, 14 in layout 6, 12 in layout 7 and 13 in
                        ' layout 8.
                        PrintPreviewControl1.Document = PrintDocument9
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 11
                    Try
                        BPNON = 11
                        ' PrintDocument10 is always the last page of layouts 5 to 8: page 11 here,
                        ' and 15, 13 and 14 in the others. That gives 12, 16, 14 and 15 selectable
                        ' pages.
                        PrintPreviewControl1.Document = PrintDocument10
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

            End Select

        ElseIf PageCount(4) = 6 Then
            ' PageCount(4) = 6 is the PageCount(4) = 2 order plus PrintDocument9 and
            ' PrintDocument10, giving pages 0 to 15. This is the longest list handled here.
            Select Case NumericUpDown1.Value
                ' This branch has 16 cases, 0 to 15: the 14 pages of layout 2 followed by two
                ' more.
                Case 0
                    Try
                        BPNON = 0
                        PrintPreviewControl1.Document = PrintDocument26
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 1
                    Try
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 2
                    Try
                        BPNON = 2
                        PrintPreviewControl1.Document = PrintDocument23
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 3
                    Try
                        BPNON = 3
                        ' PrintDocument2 is page 3 here, and PrintDocument3 page 4 below, the same
                        ' as in layout 2.
                        PrintPreviewControl1.Document = PrintDocument2
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 4
                    Try
                        BPNON = 4
                        ' PrintDocument3 is page 4 here, so both PageNumber and Str(BPNON) show 4
                        ' on it.
                        PrintPreviewControl1.Document = PrintDocument3
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 5
                    Try
                        BPNON = 5
                        PrintPreviewControl1.Document = PrintDocument4
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 6
                    Try
                        BPNON = 6
                        PrintPreviewControl1.Document = PrintDocument5
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 7
                    Try
                        BPNON = 7
                        PrintPreviewControl1.Document = PrintDocument6
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 8
                    Try
                        BPNON = 8
                        PrintPreviewControl1.Document = PrintDocument27
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 9
                    Try
                        BPNON = 9
                        PrintPreviewControl1.Document = PrintDocument11
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 10
                    Try
                        BPNON = 10
                        ' PrintDocument24 keeps page 10 here, so PrintDocument7, PrintDocument8
                        ' and PrintDocument12 follow at 11, 12 and 13, as in layout 2.
                        PrintPreviewControl1.Document = PrintDocument24
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 11
                    Try
                        BPNON = 11
                        PrintPreviewControl1.Document = PrintDocument7
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 12
                    Try
                        BPNON = 12
                        PrintPreviewControl1.Document = PrintDocument8
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 13
                    Try
                        BPNON = 13
                        PrintPreviewControl1.Document = PrintDocument12
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' Pages 14 and 15 are the two pages appended to the PageCount(4) = 2 order. Page
                ' 15 is the highest value any layout accepts.
                Case 14
                    Try
                        BPNON = 14
                        ' PrintDocument9 comes right after PrintDocument12 here, at page 14. In
                        ' layout 8, which lacks PrintDocument24, it is page 13.
                        PrintPreviewControl1.Document = PrintDocument9
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 15
                    Try
                        BPNON = 15
                        ' PrintDocument10 is one page after PrintDocument9 in every layout that
                        ' has them. Here that is page 15.
                        PrintPreviewControl1.Document = PrintDocument10
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

            End Select

        ElseIf PageCount(4) = 7 Then
            ' PageCount(4) = 7 is the PageCount(4) = 3 order plus PrintDocument9 and
            ' PrintDocument10, giving pages 0 to 13.
            Select Case NumericUpDown1.Value
                ' Cases 0 to 11 copy layout 3, which in turn copies the first twelve cases of
                ' layout 2.
                Case 0
                    Try
                        BPNON = 0
                        PrintPreviewControl1.Document = PrintDocument26
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 1
                    Try
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 2
                    Try
                        BPNON = 2
                        PrintPreviewControl1.Document = PrintDocument23
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 3
                    Try
                        BPNON = 3
                        ' PrintDocument2 at page 3 puts every later document one page after its
                        ' position in layouts 1 and 5.
                        PrintPreviewControl1.Document = PrintDocument2
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 4
                    Try
                        BPNON = 4
                        PrintPreviewControl1.Document = PrintDocument3
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 5
                    Try
                        BPNON = 5
                        PrintPreviewControl1.Document = PrintDocument4
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 6
                    Try
                        BPNON = 6
                        PrintPreviewControl1.Document = PrintDocument5
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 7
                    Try
                        BPNON = 7
                        PrintPreviewControl1.Document = PrintDocument6
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 8
                    Try
                        BPNON = 8
                        PrintPreviewControl1.Document = PrintDocument27
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 9
                    Try
                        BPNON = 9
                        PrintPreviewControl1.Document = PrintDocument11
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 10
                    Try
                        BPNON = 10
                        ' PrintDocument24 is page 10 here, and PrintDocument7 page 11 below, the
                        ' same as in layout 3.
                        PrintPreviewControl1.Document = PrintDocument24
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 11
                    Try
                        BPNON = 11
                        PrintPreviewControl1.Document = PrintDocument7
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' Pages 12 and 13 are the two pages appended to the PageCount(4) = 3 order. Under
                ' PageCount(4) = 2 the same numbers show PrintDocument8 and PrintDocument12
                ' instead.
                Case 12
                    Try
                        BPNON = 12
                        PrintPreviewControl1.Document = PrintDocument9
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 13
                    Try
                        BPNON = 13
                        ' PrintDocument10 ends this layout at page 13, which gives 14 selectable
                        ' pages, 0 to 13.
                        PrintPreviewControl1.Document = PrintDocument10
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

            End Select

        ElseIf PageCount(4) = 8 Then
            ' PageCount(4) = 8 is the PageCount(4) = 4 order plus PrintDocument9 and
            ' PrintDocument10, giving pages 0 to 14. Like PageCount(4) = 4, it has no
            ' PrintDocument24.
            Select Case NumericUpDown1.Value
                ' Cases 0 to 12 copy layout 4 exactly, and layout 4 in turn copies layout 2 up to
                ' Case 9.
                Case 0
                    Try
                        BPNON = 0
                        PrintPreviewControl1.Document = PrintDocument26
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 1
                    Try
                        BPNON = 1
                        PrintPreviewControl1.Document = PrintDocument1
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 2
                    Try
                        BPNON = 2
                        PrintPreviewControl1.Document = PrintDocument23
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 3
                    Try
                        BPNON = 3
                        ' PrintDocument2 is page 3 here, as in layout 4.
                        PrintPreviewControl1.Document = PrintDocument2
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 4
                    Try
                        BPNON = 4
                        ' PrintDocument3 is page 4 here, so the number drawn at (20, 1100) on it
                        ' is 4.
                        PrintPreviewControl1.Document = PrintDocument3
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 5
                    Try
                        BPNON = 5
                        PrintPreviewControl1.Document = PrintDocument4
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 6
                    Try
                        BPNON = 6
                        PrintPreviewControl1.Document = PrintDocument5
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 7
                    Try
                        BPNON = 7
                        PrintPreviewControl1.Document = PrintDocument6
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 8
                    Try
                        BPNON = 8
                        PrintPreviewControl1.Document = PrintDocument27
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 9
                    Try
                        BPNON = 9
                        PrintPreviewControl1.Document = PrintDocument11
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 10
                    Try
                        BPNON = 10
                        ' PrintDocument7 is page 10 here. That is one page earlier than in layouts
                        ' 2, 3, 6 and 7, because PrintDocument24 is not in this order.
                        PrintPreviewControl1.Document = PrintDocument7
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 11
                    Try
                        BPNON = 11
                        ' PrintDocument8 at page 11, and PrintDocument12 at page 12 below, are
                        ' both the same as in layout 4.
                        PrintPreviewControl1.Document = PrintDocument8
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 12
                    Try
                        BPNON = 12
                        PrintPreviewControl1.Document = PrintDocument12
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                ' Pages 13 and 14 are the two pages appended to the PageCount(4) = 4 order. Page
                ' 14 is the last page for this layout.
                Case 13
                    Try
                        BPNON = 13
                        ' PrintDocument9 is page 13 here, one page earlier than in layout 6.
                        PrintPreviewControl1.Document = PrintDocument9
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

                Case 14
                    Try
                        BPNON = 14
                        ' PrintDocument10 is page 14. That gives 15 selectable pages, one fewer
                        ' than layout 6, because PrintDocument24 is missing.
                        PrintPreviewControl1.Document = PrintDocument10
                        Me.Show()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                    PrintPreviewControl1.InvalidatePreview()
                    PrintPreviewControl1.Visible = True
                    PrintPreviewControl1.Columns = 1

            End Select
        End If

    End Sub

End Class
