''' <summary>GOPRI, the report: contents, preview of every page, its settings and printing.</summary>
Public Class ReportTests

    ''' <summary>The main window on a file with entered data (the gravel stream of the calculation
    ''' tests, bend and impact checks, two dams entered on Form6) that Form7 and Form13 computed.</summary>
    Private Shared Function ComputedFile(Optional bend As Double = 1, Optional impact As Double = 1, Optional dams As Double = 1) As Form1
        Dim main As Form1 = Nothing
        Dim dir = MainWindow(main)
        NewFileWithBasicData(main, dir, "報告テスト")
        Dim inputs = CalculationTests.Gravel()
        inputs(19) = bend : inputs(25) = impact : inputs(41) = 2
        Store(inputs)
        If dams = 1 Then
            Answer(Sub(f) DamDataTests.Enter(CType(f, Form6), CType(f, Form6).Radio601,
                                             RateTests.Dams(0).Skip(1).ToArray(), RateTests.Dams(1).Skip(1).ToArray()))
            Press(main.Button104)
        End If
        Answer(Sub(f)
                   Dim f7 = CType(f, Form7)
                   f7.Radio701.Checked = True
                   f7.TextBox701.Text = "1.0"
                   f7.Button701.PerformClick()
                   f7.Button702.PerformClick()
               End Sub)
        Press(main.Button107)
        If dams = 1 Then
            Answer(Sub(f)
                       CType(f, Form13).Button1301.PerformClick()
                       CType(f, Form13).Button1302.PerformClick()
                   End Sub)
            Press(main.Button103)
        End If
        Return main
    End Function

    ''' <summary>Draws the document's page as the preview does, and gives its image.</summary>
    Private Shared Function Render(doc As Printing.PrintDocument) As Bitmap
        Dim preview As New Printing.PreviewPrintController()
        Dim before = doc.PrintController
        doc.PrintController = preview
        Try
            doc.Print()
        Finally
            doc.PrintController = before
        End Try
        Return CType(preview.GetPreviewPageInfo()(0).Image, Bitmap)
    End Function

    ''' <summary>The dark pixels of the image inside a rectangle given in page units (1/100 inch).</summary>
    Private Shared Function Ink(page As Bitmap, area As Rectangle, doc As Printing.PrintDocument) As Integer
        Dim scale = page.Width / doc.DefaultPageSettings.PaperSize.Width
        Dim count = 0
        For px = CInt(area.Left * scale) To CInt(area.Right * scale) - 1
            For py = CInt(area.Top * scale) To CInt(area.Bottom * scale) - 1
                If px >= 0 AndAlso py >= 0 AndAlso px < page.Width AndAlso py < page.Height AndAlso page.GetPixel(px, py).GetBrightness() < 0.5 Then count += 1
            Next
        Next
        Return count
    End Function

    ''' <summary>Selects the page in the contents list, as a person does.</summary>
    Private Shared Sub ShowPage(g As GOPRI, page As Integer)
        For k = 0 To g.ListBox1.Items.Count - 1
            If CStr(g.ListBox1.Items(k)).StartsWith(page & ":") Then
                g.ListBox1.SelectedIndex = k
                Exit For
            End If
        Next
        g.PrintPreviewControl1.Refresh()
    End Sub

    <Fact>
    Public Sub ContentsFollowTheBendImpactAndDamChoices()
        OnUI(Sub()
                 Dim main = ComputedFile()
                 Answer(Sub(f)
                            Dim items = CType(f, GOPRI).ListBox1.Items.Cast(Of String)().ToList()
                            Assert.Contains("12:§5. 土石流による衝撃力", items)
                            Assert.Contains("15:2. 土石流整備量（砂防ダム）の照査", items)
                            ' The dam pages print dam 2's b as entered, and dam 1's rate and judgement against
                            ' the Qr of Form7: 86,400 / 40,249.2 = 214.7 %.
                            Assert.Equal({"30.000", "214.7", "OK"}, {PR(108 + 4), PR(600 + 6), PR(600 + 7)})
                            CType(f, GOPRI).Button2.PerformClick()
                        End Sub)
                 Press(main.Button108)
                 main = ComputedFile(2, 2, 2)
                 Answer(Sub(f)
                            Dim items = CType(f, GOPRI).ListBox1.Items.Cast(Of String)().ToList()
                            Assert.Equal("9:3. 土石流の停止堆積高", items.Last())
                            Assert.DoesNotContain(items, Function(t) t.Contains("衝撃力") OrElse t.Contains("整備量") OrElse t.Contains("屈曲"))
                            CType(f, GOPRI).Button2.PerformClick()
                        End Sub)
                 Press(main.Button108)
             End Sub)
    End Sub

    <Fact>
    Public Sub EveryPageOfTheFullLayoutRendersInThePreview()
        OnUI(Sub()
                 Dim main = ComputedFile()
                 Answer(Sub(f)
                            Dim g = CType(f, GOPRI)
                            For page = 15 To 0 Step -1
                                ShowPage(g, page)
                                Dim doc = g.PrintPreviewControl1.Document
                                Dim image = Render(doc)
                                Assert.True(Ink(image, New Rectangle(100, 100, 600, 900), doc) > 500, "page " & page)
                            Next
                            g.Button2.PerformClick()
                        End Sub)
                 Press(main.Button108)
             End Sub)
    End Sub

    ''' <summary>Formula (2・1) on page 2 (drawn from X8 = 164, Y5 = 276) raises its 1/2 exponent in
    ''' the small 9-point font its gap was measured in: its ink is no taller than that text's.</summary>
    <Fact>
    Public Sub FormulaExponentIsDrawnInTheSmallFont()
        OnUI(Sub()
                 Dim main = ComputedFile()
                 Answer(Sub(f)
                            Dim g = CType(f, GOPRI)
                            Dim page = Render(g.PrintDocument3)
                            Dim small As New Printing.PrintDocument()
                            AddHandler small.PrintPage, Sub(sender, e) e.Graphics.DrawString("1/2", New Font("MS UI Gothic", 9), Brushes.Black, 10, 10)
                            Dim inkRows = Function(img As Bitmap, area As Rectangle) Enumerable.Range(area.Top, area.Height).Count(
                                Function(r) Enumerable.Range(area.Left, area.Width).Any(Function(c) img.GetPixel(c, r).GetBrightness() < 0.5))
                            Assert.InRange(inkRows(page, New Rectangle(164 + J, 268, LINE7, 18)), 1, inkRows(Render(small), New Rectangle(0, 0, 60, 60)))
                            g.Button2.PerformClick()
                        End Sub)
                 Press(main.Button108)
             End Sub)
    End Sub

    ''' <summary>On page 1 (A4, 1-inch margins: the frame runs from 80 to 747 across and 80 to 1089
    ''' down) the date, page number and footer are drawn at the corners their groups choose, and
    ''' the frame only while 枠線 is on.</summary>
    <Fact>
    Public Sub DatePageNumberFooterAndFrameFollowTheirSettings()
        OnUI(Sub()
                 Dim main = ComputedFile()
                 Dim topLeft As New Rectangle(80, 0, 333, 76), topRight As New Rectangle(414, 0, 333, 76)
                 Dim bottomCentre As New Rectangle(313, 1093, 200, 76), bottomRight As New Rectangle(560, 1093, 187, 76)
                 Dim frameTop As New Rectangle(200, 78, 400, 4)
                 Answer(Sub(f)
                            Dim g = CType(f, GOPRI)
                            ShowPage(g, 1)
                            Dim doc = g.PrintPreviewControl1.Document
                            Dim plain = Render(doc)
                            Assert.Equal({0, 0, 0, 0}, {topLeft, topRight, bottomCentre, bottomRight}.Select(Function(r) Ink(plain, r, doc)))
                            Assert.True(Ink(plain, frameTop, doc) > 0)

                            g.CheckBoxA.Checked = True : g.ComboBoxA2.Text = "右下" : g.ButtonA.PerformClick()
                            g.CheckBoxB.Checked = True : g.ComboBoxB2.Text = "左上" : g.ButtonB.PerformClick()
                            g.CheckBoxC.Checked = True : g.ComboBoxC.Text = "中央" : g.TextBoxC.Text = "BOSAI" : g.ButtonC.PerformClick()
                            Dim marked = Render(doc)
                            Assert.True(Ink(marked, bottomRight, doc) > 0, "date")
                            Assert.True(Ink(marked, topLeft, doc) > 0, "page number")
                            Assert.True(Ink(marked, bottomCentre, doc) > 0, "footer")
                            Assert.Equal(0, Ink(marked, topRight, doc))
                            g.Button6.PerformClick()
                        End Sub,
                        Says("枠線有り", DialogResult.No),
                        Sub(f)
                            Dim g = CType(f, GOPRI)
                            Assert.Equal(0, Ink(Render(g.PrintPreviewControl1.Document), frameTop, g.PrintPreviewControl1.Document))
                            g.Button2.PerformClick()
                        End Sub)
                 Press(main.Button108)
             End Sub)
    End Sub

    ''' <summary>印刷 sends every page of the layout to the printer (here the CUPS PDF printer, one
    ''' PDF a page), and プレビューページの印刷 the page shown.</summary>
    <Fact>
    Public Sub PrintingSendsThePagesToThePrinter()
        OnUI(Sub()
                 Dim main = ComputedFile()
                 Dim pdfs = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
                 Dim printed = Function() If(Directory.Exists(pdfs), Directory.GetFiles(pdfs, "*.pdf").Length, 0)
                 Dim before = printed()
                 Answer(Sub(f)
                            Dim g = CType(f, GOPRI)
                            ShowPage(g, 3)
                            g.Button1.PerformClick()
                            g.Button4.PerformClick()
                            g.Button2.PerformClick()
                        End Sub)
                 Press(main.Button108)
                 For k = 1 To 600
                     If printed() >= before + 17 Then Exit For
                     Threading.Thread.Sleep(100)
                 Next
                 Assert.Equal(before + 17, printed())
             End Sub)
    End Sub

End Class
