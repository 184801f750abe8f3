''' <summary>Form2 basic data and Form3 basin data, opened from Form1 and saved to the working file.</summary>
Public Class DataEntryTests

    ' Form3's text boxes in the order of records 6-18, 20-24, 26-34 (25 is a list choice).
    Private Shared ReadOnly Form3Values As Double() = {0.8, 0.5, 50, 15, 12, 8, 0.6, 35, 0.1, 1.8, 0.1, 1.9, 2,
                                                       10, 30, 20, 1, 3, 2000000000.0, 5000000000.0, 0.15, 0.15, 0.5, 1, 2.6, 0.9, 1.2}

    ''' <summary>
    ''' Fills the 27 boxes with Form3Values in record order, then overrides the area box. This lets
    ''' tests give an empty or zero area. The default "0.8" equals Form3Values(0), so Fill(f) alone
    ''' keeps the first value. The three list choices are set by index.
    ''' </summary>
    Private Shared Sub Fill(f As Form3, Optional area As String = "0.8")
        ' This order must match Form3Values and the record numbers in SavedForm3 element by
        ' element. That is why the list runs TextBox311, TextBox314, then TextBox1 onward.
        Dim boxes = {f.TextBox301, f.TextBox302, f.TextBox303, f.TextBox304, f.TextBox305, f.TextBox306, f.TextBox307,
                     f.TextBox308, f.TextBox309, f.TextBox310, f.TextBox311, f.TextBox314, f.TextBox315,
                     f.TextBox1, f.TextBox2, f.TextBox3, f.TextBox4, f.TextBox5,
                     f.TextBox6, f.TextBox7, f.TextBox8, f.TextBox9, f.TextBox10, f.TextBox11, f.TextBox12, f.TextBox13, f.TextBox14}
        For k = 0 To boxes.Length - 1
            boxes(k).Text = Form3Values(k).ToString()
        Next
        f.TextBox301.Text = area
        f.CheckedListBox1.SelectedIndex = 2
        f.CheckedListBox2.SelectedIndex = 0
        f.CheckedListBox3.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reads records 6-18, 20-24 and 26-34 (27 numbers, skipping 19 and 25), so the result lines up
    ''' with Form3Values.
    ''' </summary>
    Private Shared Function SavedForm3() As Double()
        Return {6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 20, 21, 22, 23, 24, 26, 27, 28, 29, 30, 31, 32, 33, 34}.
            Select(Function(n) CDbl(Record(savefile, n))).ToArray()
    End Function

    ''' <summary>Opens Form3 from Form1, fills it, presses 外部入力 (entering Cd 0.45), then 内部計算
    ''' when internal, and OK, answering Yes to 入力終了ＯＫ.</summary>
    Private Shared Sub SaveForm3(main As Form1, internal As Boolean)
        ' Three answers are used in the order the dialogs open: the Form3 step, then the InputBox
        ' typed as 0.45, then Yes to the confirmation. They are queued before Button102 is pressed
        ' because the press returns only once Form3 closes.
        Answer(Sub(f)
                   Dim f3 = CType(f, Form3)
                   Fill(f3)
                   Press(f3.CheckBox1)
                   If internal Then
                       Press(f3.CheckBox2)
                       ' Pressing CheckBox2 must leave CheckBox1 unchecked; the two choices
                       ' exclude each other.
                       Assert.False(f3.CheckBox1.Checked)
                   End If
                   f3.Button301.PerformClick()
               End Sub,
               Types("0.45"),
               Says("入力終了ＯＫ", DialogResult.Yes))
        Press(main.Button102)
    End Sub

    <Fact>
    Public Sub Form2OkSavesTitleAndChoicesAndLoadsThemBack()
        OnUI(Sub()
                 Dim main As Form1 = Nothing
                 Dim dir = MainWindow(main)
                 ' MenuItem2 opens a file dialog, which this answer fills with user.BSR.
                 Answer(Picks(Path.Combine(dir, "user.BSR")))
                 main.MenuItem2.PerformClick()
                 Answer(Sub(f)
                            Dim f2 = CType(f, Form2)
                            ' A new file starts Form2 with an empty title.
                            Assert.Equal("", f2.TextBox201.Text)
                            f2.TextBox201.Text = "第一渓流"
                            f2.Radio205.Checked = True
                            f2.Radio207.Checked = True
                            f2.Button201.PerformClick()
                        End Sub)
                 Press(main.Button101)
                 ' Record 1 holds the title and is read back as text.
                 Assert.Equal("第一渓流", Record(savefile, 1, True))
                 ' Radio205 and Radio207 each save as 2, in records 3 and 4.
                 Assert.Equal({2.0, 2.0}, {Record(savefile, 3), Record(savefile, 4)})

                 Answer(Sub(f)
                            Dim f2 = CType(f, Form2)
                            Assert.Equal("第一渓流", f2.TextBox201.Text)
                            Assert.True(f2.Radio205.Checked AndAlso f2.Radio207.Checked)
                            ' The second visit leaves by Button202. The dialog that follows is
                            ' answered No.
                            f2.Button202.PerformClick()
                        End Sub,
                        Says("データ再入力", DialogResult.No))
                 Press(main.Button101)
             End Sub)
    End Sub

    ''' <summary>OK with 外部入力 (the Cd asked for) writes 5-35 and 53, and Form3 shows them again.</summary>
    <Fact>
    Public Sub Form3OkWithExternalCdSavesRecordsAndLoadsThemBack()
        OnUI(Sub()
                 Dim main As Form1 = Nothing
                 Dim dir = MainWindow(main)
                 NewFileWithBasicData(main, dir, "流域テスト")
                 SaveForm3(main, False)
                 Assert.Equal(Form3Values, SavedForm3())
                 ' With the external choice, record 35 reads 1 and record 53 holds the 0.45 typed
                 ' into the InputBox. Records 5, 19 and 25 read 3, 1 and 1.
                 Assert.Equal({3.0, 1.0, 1.0, 1.0, 0.45}, {5, 19, 25, 35, 53}.Select(Function(n) CDbl(Record(savefile, n))))

                 Answer(Sub(f)
                            Dim f3 = CType(f, Form3)
                            ' The saved area comes back formatted with three decimals, so 0.8
                            ' shows as "0.800".
                            Assert.Equal("0.800", f3.TextBox301.Text)
                            Assert.Equal(2, f3.CheckedListBox1.SelectedIndex)
                            f3.Button302.PerformClick()
                        End Sub)
                 Press(main.Button102)
             End Sub)
    End Sub

    <Fact>
    Public Sub Form3OkWithInternalCdSavesChoice2()
        OnUI(Sub()
                 Dim main As Form1 = Nothing
                 Dim dir = MainWindow(main)
                 NewFileWithBasicData(main, dir, "流域テスト")
                 SaveForm3(main, True)
                 Assert.Equal(Form3Values, SavedForm3())
                 ' The internal choice saves record 35 as 2 instead of 1.
                 Assert.Equal(2.0, Record(savefile, 35))
             End Sub)
    End Sub

    ''' <summary>An entry that is no number stops OK with an error and leaves the save file closed;
    ''' a refused value keeps the form open with the field focused; No to 入力終了ＯＫ clears the
    ''' boxes. None writes.</summary>
    <Fact>
    Public Sub Form3RefusesZeroAreaAndNoWritesNothing()
        OnUI(Sub()
                 Dim main As Form1 = Nothing
                 Dim dir = MainWindow(main)
                 NewFileWithBasicData(main, dir, "流域テスト")
                 Answer(Sub(f)
                            Dim f3 = CType(f, Form3)
                            Fill(f3, "")
                            ' An empty area makes OK throw InvalidCastException before any dialog
                            ' opens, so no queued answer is used.
                            Assert.Throws(Of InvalidCastException)(Sub() f3.Button301.PerformClick())
                            ' A zero area is refused with the next answer's message. The step
                            ' after it expects the area box to have focus.
                            Fill(f3, "0")
                            Press(f3.CheckBox2)
                            f3.Button301.PerformClick()
                        End Sub,
                        Says("照査地点より上流の流域面積が0km2以下は計算できません"),
                        Sub(f)
                            Dim f3 = CType(f, Form3)
                            Assert.True(f3.TextBox301.Focused)
                            ' Valid values this time, but No to the confirmation; the third step
                            ' then finds the area box emptied.
                            Fill(f3)
                            f3.Button301.PerformClick()
                        End Sub,
                        Says("入力終了ＯＫ", DialogResult.No),
                        Sub(f)
                            Dim f3 = CType(f, Form3)
                            Assert.Equal("", f3.TextBox301.Text)
                            f3.Button302.PerformClick()
                        End Sub)
                 Press(main.Button102)
                 ' New Double(26) {} is 27 zeros, one for each record SavedForm3 reads.
                 Assert.Equal(New Double(26) {}, SavedForm3())
             End Sub)
    End Sub

End Class
