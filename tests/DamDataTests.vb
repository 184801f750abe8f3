''' <summary>Form6, the sabo-dam data, opened from Form1.</summary>
Public Class DamDataTests

    ''' <summary>
    ''' Each dam is seven values, typed into grid columns 1 to 7. The tests expect them saved after
    ''' the dam's number, in records 100-107 for dam 1 and 108-115 for dam 2.
    ''' </summary>
    Private Shared ReadOnly Dam1 As Double() = {20, 10, 30, 40, 8, 2, 15}
    Private Shared ReadOnly Dam2 As Double() = {25, 12, 35, 30, 6, 1.5, 12}

    ''' <summary>
    ''' Ticks the given judge button and sets the dam count before filling any cells, because the
    ''' rows are then written by index 0 to dams.Length - 1. Column 0 is never typed into. With no
    ''' dams, only the button and a count of zero are entered before Button601 is pressed.
    ''' </summary>
    Friend Shared Sub Enter(f As Form6, judge As RadioButton, ParamArray dams As Double()())
        judge.Checked = True
        f.NumericUpDown601.Value = dams.Length
        For I = 0 To dams.Length - 1
            For I1 = 1 To 7
                ' Values go in as text, as a person would type them, so "1.5" later reads back
                ' through FormattedValue.
                f.DataGridView601.Rows(I).Cells(I1).Value = dams(I)(I1 - 1).ToString()
            Next
        Next
        f.Button601.PerformClick()
    End Sub

    <Fact>
    Public Sub OkWithTwoDamsSavesTheChoiceCountAndRows()
        OnUI(Sub()
                 Dim main As Form1 = Nothing
                 Dim dir = MainWindow(main)
                 NewFileWithBasicData(main, dir, "ダムテスト")
                 Answer(Sub(f) Enter(CType(f, Form6), CType(f, Form6).Radio601, Dam1, Dam2))
                 Press(main.Button104)
                 ' Record 41 reads 1 after Radio601 is ticked, and record 42 holds the dam count.
                 Assert.Equal({1.0, 2.0}, {Record(savefile, 41), Record(savefile, 42)})
                 ' Each dam takes eight records from 100 + 8 × index: its number first, then its
                 ' seven values. Dam 2 therefore starts at 108.
                 Assert.Equal({1.0}.Concat(Dam1), Enumerable.Range(100, 8).Select(Function(n) CDbl(Record(savefile, n))))
                 Assert.Equal({2.0}.Concat(Dam2), Enumerable.Range(108, 8).Select(Function(n) CDbl(Record(savefile, n))))

                 Answer(Sub(f)
                            Dim f6 = CType(f, Form6)
                            Assert.True(f6.Radio601.Checked)
                            Assert.Equal(2, f6.DataGridView601.RowCount)
                            ' Row 1, column 6 is Dam2's sixth value (index 5), which is 1.5.
                            Assert.Equal("1.5", f6.DataGridView601.Rows(1).Cells(6).FormattedValue.ToString())
                            f6.Button602.PerformClick()
                        End Sub)
                 Press(main.Button104)
             End Sub)
    End Sub

    <Fact>
    Public Sub ValueOfZeroIsRefusedAndNothingWritten()
        OnUI(Sub()
                 Dim main As Form1 = Nothing
                 Dim dir = MainWindow(main)
                 NewFileWithBasicData(main, dir, "ダムテスト")
                 ' Dam 2's fourth value is zero, which should be refused with the message in the
                 ' next answer. The form then stays open for the third step.
                 Answer(Sub(f) Enter(CType(f, Form6), CType(f, Form6).Radio601, Dam1, {25, 12, 35, 0, 6, 1.5, 12}),
                        Says("砂防ダム2の平均堆砂幅 ｂ(ｍ)が0以下は計算できません"),
                        Sub(f)
                            Dim f6 = CType(f, Form6)
                            ' Column index is value index + 1, so the zero fourth value leaves the
                            ' current cell in column 4.
                            Assert.Equal(4, f6.DataGridView601.CurrentCell.ColumnIndex)
                            f6.Button602.PerformClick()
                        End Sub)
                 Press(main.Button104)
                 ' The refusal writes nothing: records 41 and 42 and the first four records of
                 ' both dams all read zero.
                 Assert.Equal(New Double(9) {}, {41, 42, 100, 101, 102, 103, 108, 109, 110, 111}.Select(Function(n) CDbl(Record(savefile, n))))
             End Sub)
    End Sub

    <Fact>
    Public Sub NotJudgedRefusesForm13()
        OnUI(Sub()
                 Dim main As Form1 = Nothing
                 Dim dir = MainWindow(main)
                 NewFileWithBasicData(main, dir, "ダムテスト")
                 ' Radio602 with no dams still saves: record 41 then reads 2.
                 Answer(Sub(f) Enter(CType(f, Form6), CType(f, Form6).Radio602))
                 Press(main.Button104)
                 Assert.Equal(2.0, Record(savefile, 41))
                 ' With Radio602 saved, Button103 is refused with this message instead of opening
                 ' Form13.
                 Answer(Says("土砂整備率・判定の選択がされていません"))
                 Press(main.Button103)
             End Sub)
    End Sub

End Class
