''' <summary>Form13, the sediment-control rate and judgement, opened from Form1.</summary>
Public Class RateTests

    ' Two dams as Form6 saves them: number, m, m', n, b, h, De, B.
    Friend Shared ReadOnly Dams As Double()() = {New Double() {1, 40, 30, 20, 40, 8, 2, 15}, New Double() {2, 30, 25, 15, 30, 6, 1.5, 12}}
    ' A dam whose volume is exact in binary: L = 1 / (1/16 - 1/32) = 32, V1 = 10 x 1 x 32 / 2 = 160,
    ' V2 = 0, V3 = 32 x 4.375 x 1 = 140, V = 300.
    Private Shared ReadOnly ExactDam As Double() = {1, 32, 32, 16, 10, 1, 1, 4.375}

    ''' <summary>Saves the dams and Qr, opens Form13 from Form1 and runs the step on it.</summary>
    Private Shared Sub OpenForm13(dam As Double()(), qr As Double, onForm As Action(Of Form13))
        Dim main As Form1 = Nothing
        Dim dir = MainWindow(main)
        NewFileWithBasicData(main, dir, "整備率テスト")
        Dim records As New Dictionary(Of Integer, Double) From {{41, 1}, {42, dam.Length}, {39, qr}}
        For I = 0 To dam.Length - 1
            For I1 = 0 To 7
                records(100 + 8 * I + I1) = dam(I)(I1)
            Next
        Next
        Store(records)
        Answer(Sub(f)
                   onForm(CType(f, Form13))
                   CType(f, Form13).Button1302.PerformClick()
               End Sub)
        Press(main.Button103)
    End Sub

    <Fact>
    Public Sub TwoDamsGiveVolumesRatesAndJudgements()
        OnUI(Sub()
                 OpenForm13(Dams, 200000, Sub(f) f.Button1301.PerformClick())
                 ' Dam 1: L = 8 / (1/20 - 1/40) = 320, L' = 8 / (1/20 - 1/30) = 480,
                 ' V1 = 40 x 8 x 320 / 2, V2 = 40 x 8 x (480 - 320) / 2, V3 = 320 x 15 x 2.
                 ' Dam 2: L = 6 / (1/15 - 1/30) = 180, L' = 6 / (1/15 - 1/25) = 225.
                 Dim expected = {1, 51200, 25600, 9600, 86400, 320, 43.2, 2, 2, 16200, 4050, 3240, 23490, 180, 11.745, 1}
                 For k = 0 To 15
                     Assert.Equal(expected(k), CDbl(Record(savefile, 600 + k)), 6)
                 Next
                 Assert.Equal(0.0, Record(savefile, 616))
                 Assert.Equal(109890.0, CDbl(Record(savefile, 75)), 6)
                 Assert.Equal(54.945, CDbl(Record(savefile, 76)), 6)
                 Assert.Equal(2.0, Record(savefile, 77))
             End Sub)
    End Sub

    ''' <summary>Each band and its borders: below 30 A, below 75 B, below 100 C, else OK, for the
    ''' dam and for the total.</summary>
    <Fact>
    Public Sub JudgementBandsAndTheirBorders()
        OnUI(Sub()
                 OpenForm13({ExactDam}, 1, Sub(f)
                                      ' V = 300, so these Qr give rates just below and at 30, 75 and 100 %.
                                      For Each band In {({1000.001, 1.0}), ({1000.0, 2.0}), ({400.001, 2.0}), ({400.0, 3.0}), ({300.001, 3.0}), ({300.0, 4.0})}
                                          D(39) = band(0)
                                          f.Button1301.PerformClick()
                                          Assert.Equal(band(1), CDbl(Record(savefile, 607)))
                                          Assert.Equal(band(1), CDbl(Record(savefile, 77)))
                                      Next
                                      Assert.Contains("判定 ＝ OK", f.Label1301.Text)
                                  End Sub)
             End Sub)
    End Sub

End Class
