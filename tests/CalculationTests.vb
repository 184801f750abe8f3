''' <summary>Form7, the occurrence, flow and stop calculation, opened from Form1 on saved inputs.</summary>
Public Class CalculationTests

    ' A gravel-type stream of 0.8 km2 with the bend and impact checks and a computed Cd, as Form2
    ' and Form3 save it.
    Friend Shared Function Gravel() As Dictionary(Of Integer, Double)
        Return New Dictionary(Of Integer, Double) From {
            {3, 1}, {4, 1}, {5, 3}, {6, 0.8}, {7, 0.5}, {8, 50}, {9, 15}, {10, 12}, {11, 8}, {12, 0.6}, {13, 35},
            {14, 0.1}, {15, 1.8}, {16, 0.1}, {17, 1.9}, {18, 2}, {19, 1}, {20, 10}, {21, 30}, {22, 20}, {23, 1},
            {24, 3}, {25, 1}, {26, 2000000000.0}, {27, 5000000000.0}, {28, 0.15}, {29, 0.15}, {30, 0.5}, {31, 1},
            {32, 2.6}, {33, 0.9}, {34, 1.2}, {35, 2}}
    End Function

    ''' <summary>Saves the inputs, opens Form7 from Form1, chooses the Qr method and α, and
    ''' presses 計算 then 閉じる. Returns what the form showed.</summary>
    Private Shared Function Calculate(inputs As Dictionary(Of Integer, Double), method As Integer) As String
        ' The main form is only reachable through MainWindow, and the file name given to
        ' NewFileWithBasicData labels the records that Store then fills from the inputs.
        Dim main As Form1 = Nothing
        Dim dir = MainWindow(main)
        NewFileWithBasicData(main, dir, "計算テスト")
        Store(inputs)
        Dim shown = ""
        ' The callback is registered before Press opens Form7, so it must be in place first.
        ' Method 1 picks Radio701, and any other value picks Radio702.
        Answer(Sub(f)
                   Dim f7 = CType(f, Form7)
                   If method = 1 Then f7.Radio701.Checked = True Else f7.Radio702.Checked = True
                   f7.TextBox701.Text = "1.0"
                   f7.Button701.PerformClick()
                   ' The text is read before Button702 closes the form, while TextBox702 still
                   ' holds the result.
                   shown = f7.TextBox702.Text
                   f7.Button702.PerformClick()
               End Sub)
        Press(main.Button107)
        Return shown
    End Function

    Private Shared Sub AssertSaved(expected As Dictionary(Of Integer, Double))
        For Each kv In expected
            Dim saved = CDbl(Record(savefile, kv.Key))
            ' The tolerance is relative: for 40249.22 it is about 4e-5. For an expected 0 it is 0,
            ' so zeros must match exactly.
            Assert.True(Math.Abs(saved - kv.Value) <= 0.000000001 * Math.Abs(kv.Value), "record " & kv.Key & ": " & saved & " <> " & kv.Value)
        Next
    End Sub

    <Fact>
    Public Sub GravelStreamWithBendAndImpactChecks()
        OnUI(Sub()
                 Dim shown = Calculate(Gravel(), 1)
                 ' Record 39 holds 40249.22359499622, and the display rounds it to three decimals
                 ' with a thousands separator.
                 Assert.Contains("総土石流の規模 Ｑr (m3) ＝ 40,249.224", shown)
                 AssertSaved(New Dictionary(Of Integer, Double) From {
                     {38, 1}, {66, 1}, {44, 0.2679491924311227}, {45, 0.1581113795957409}, {46, 1}, {47, 10},
                     {40, 0.5313274772193214}, {36, 0}, {53, 0.5313274772193214}, {48, 87.37118948086956},
                     {54, 2121.320343559643}, {52, 9.486832980505138}, {55, 2}, {39, 40249.22359499622},
                     {78, 10}, {79, 87.37118948086956}, {58, 28.04176715772075}, {59, 0.7451416728836228},
                     {57, 4.181422164131249}, {60, 2.412796182966077}, {61, 0.3333333333333333},
                     {62, 95.97111834464721}, {63, 280.4176715772075}, {64, 0.7451416728836228},
                     {67, 2.525889872538916}, {70, 0.00000000015557395687232769}, {71, 0.00000000006222958274893108},
                     {68, 1377872183.5324273}, {69, 1}, {72, 0.0007588215318754843}, {73, 28801.71848753801}})
             End Sub)
    End Sub

    <Fact>
    Public Sub QrByPastRecordsAboveThreeKm2HalvedAboveTen()
        OnUI(Sub()
                 Dim inputs = Gravel()
                 inputs(6) = 5
                 ' Each Calculate call builds a new file and stores the whole dictionary again, so
                 ' the runs do not affect each other. Only record 6 differs between them.
                 Calculate(inputs, 1)
                 ' 350000 / 5 is 70000 per unit of area. Records 54 and 52 are expected to be 0
                 ' under this branch.
                 AssertSaved(New Dictionary(Of Integer, Double) From {{39, 350000}, {54, 0}, {52, 0}})
                 inputs(6) = 12
                 Calculate(inputs, 1)
                 ' 420000 / 12 is 35000, half the rate of the 5 case.
                 AssertSaved(New Dictionary(Of Integer, Double) From {{39, 420000}})
             End Sub)
    End Sub

    ''' <summary>The road guideline, with an entered Cd and neither bend nor impact check.</summary>
    <Fact>
    Public Sub QrByRoadGuidelineWithEnteredCd()
        OnUI(Sub()
                 Dim inputs = Gravel()
                 ' With 19 and 25 set to 2, the bend and impact checks are off. Records 60 and 73
                 ' are seeded with 9 so the test shows that they are reset to 0.
                 inputs(35) = 1 : inputs(53) = 0.45 : inputs(19) = 2 : inputs(25) = 2
                 inputs(60) = 9 : inputs(73) = 9
                 Calculate(inputs, 2)
                 ' Record 53 keeps the entered 0.45 because 35 is 1. In Gravel, 35 is 2, and there
                 ' 53 copies the computed 40.
                 AssertSaved(New Dictionary(Of Integer, Double) From {
                     {38, 2}, {53, 0.45}, {48, 40}, {39, 80000}, {54, 2121.320343559643}, {52, 0}, {60, 0}, {73, 0}})
             End Sub)
    End Sub

    <Fact>
    Public Sub ComputedCdOutsideItsRangeIsReplaced()
        OnUI(Sub()
                 Dim inputs = Gravel()
                 inputs(9) = 20
                 Calculate(inputs, 1)
                 ' The computed 0.928 is replaced by 0.54 and flag 36 becomes 1. In Gravel, 0.531
                 ' is kept and 36 stays 0.
                 AssertSaved(New Dictionary(Of Integer, Double) From {{40, 0.9278401975478126}, {36, 1}, {53, 0.54}})
                 inputs(9) = 5
                 Calculate(inputs, 1)
                 ' Below the range, 0.122 is replaced by 0.3.
                 AssertSaved(New Dictionary(Of Integer, Double) From {{40, 0.12238937973131944}, {36, 1}, {53, 0.3}})
             End Sub)
    End Sub

    <Fact>
    Public Sub MudTypeCapsTheAreaAtTwoKm2()
        OnUI(Sub()
                 Dim inputs = Gravel()
                 ' Record 4 set to 2 selects the other stream type. An area of 2.5 lies just above
                 ' the 2 km² in the test name.
                 inputs(4) = 2 : inputs(6) = 2.5
                 Calculate(inputs, 1)
                 AssertSaved(New Dictionary(Of Integer, Double) From {
                     {47, 31.25}, {48, 273.0349671277174}, {78, 25}, {79, 218.4279737021739},
                     {58, 29.55861794483456}, {63, 49.5713092841964}})
             End Sub)
    End Sub

End Class
