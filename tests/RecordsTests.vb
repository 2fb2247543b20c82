''' <summary>
''' Covers adding, changing, deleting and saving blood-pressure records for the main person,
''' checking the CSV file, DataSet1 and the grid together. Each line holds a date, weight, morning
''' systolic, diastolic and pulse, afternoon systolic, diastolic and pulse, then free text. Itemform
''' and Itemform2, the add and change dialogs, are filled in through Desk answers that run while the
''' dialog is modal. Lines returns the file's non-blank lines for exact comparison. The last test
''' checks cell colours: high pressure in red, zeros in white.
''' </summary>
Public Class RecordsTests

    Private Shared Function NewDesk() As Desk
        Return New Desk("main.txt", "鈴木", "鈴木BPData.csv", StartTests.ThreeRecords)
    End Function

    ''' <summary>
    ''' Splits on both CRLF and LF and drops blank lines, so an emptied file gives an empty array.
    ''' </summary>
    Private Shared Function Lines(desk As Desk) As String()
        Return desk.Read("鈴木BPData.csv").Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub AddStoresBlankAndOutOfRangeAsZero()
        Using desk = NewDesk()
            Dim view = desk.Open()
            desk.Write("memo.csv", "a,b")
            ' Weight 250 and morning pulse "abc" are stored as 0, and so is the decimal "120.5";
            ' fields left blank become 0 as well. The symptom text keeps its comma and ends the
            ' line as typed.
            desk.Answer(Sub(f)
                            Dim item = DirectCast(f, Itemform)
                            item.MonthCalendar1.SetDate(#11/4/2026#)
                            item.bodyWeight.Text = "250"
                            item.SBPAM.Text = "132"
                            item.DBPAM.Text = "86"
                            item.HRAM.Text = "abc"
                            item.SBPPM.Text = "120.5"
                            item.TextBox.Text = "めまい,頭痛"
                            item.buttonOK.PerformClick()
                        End Sub)
            view.buttonAdd.PerformClick()
            ' The new record is appended after the three seeded lines, at index 3.
            Assert.Equal("2026/11/04,0,132,86,0,0,0,0,めまい,頭痛", Lines(desk)(3))
            Assert.Equal(4, view.DataGridView1.RowCount)
            ' The grid shows the whole text, comma included, in column 8.
            Assert.Equal("めまい,頭痛", view.DataGridView1.Rows(3).Cells(8).Value)
        End Using
    End Sub

    <Fact>
    Public Sub AddRefusesADateThatHasARecord()
        Using desk = NewDesk()
            Dim view = desk.Open()
            Dim refused As String = Nothing, enabled As Boolean = True
            ' 2 November already has a record, so the dialog shows a refusal, disables OK and
            ' fills in that day's stored morning systolic of 140.
            desk.Answer(Sub(f)
                            Dim item = DirectCast(f, Itemform)
                            item.MonthCalendar1.SetDate(#11/2/2026#)
                            refused = item.Label9.Text
                            enabled = item.buttonOK.Enabled
                            Assert.Equal("140", item.SBPAM.Text)
                            item.buttonCancel.PerformClick()
                        End Sub)
            view.追加AToolStripMenuItem.PerformClick()
            Assert.Equal("既に登録済みの日付です。「変更」ボタンをご使用ください。", refused)
            Assert.False(enabled)
            ' After Cancel the file still has its three lines.
            Assert.Equal(3, Lines(desk).Length)
        End Using
    End Sub

    <Fact>
    Public Sub ChangeWritesBackTheEditedRowWithBlanksAsZero()
        Using desk = NewDesk()
            Dim view = desk.Open()
            ' Makes the 2 November row current; Change edits the current row.
            view.DataGridView1.CurrentCell = view.DataGridView1(0, 1)
            Dim shown As String = Nothing
            desk.Answer(Sub(f)
                            Dim item = DirectCast(f, Itemform2)
                            shown = item.SBPAM.Text & "/" & item.DBPAM.Text & " " & item.SBPPM.Text
                            item.DBPAM.Text = ""
                            item.HRAM.Text = ""
                            item.SBPPM.Text = "128"
                            item.HRPM.Text = "abc"
                            item.buttonOK.PerformClick()
                        End Sub)
            view.buttonChange.PerformClick()
            ' The stored afternoon systolic of 0 is shown as a blank box, not as "0".
            Assert.Equal("140/90 ", shown)
            ' Blank diastolic and pulse and the text "abc" are all written as 0, while the fields
            ' not touched, such as weight 61, keep their values.
            Assert.Equal("2026/11/02,61,140,0,0,128,0,0,", Lines(desk)(1))
            ' The edit must reach both the DataTable column and the grid cell, not only the file.
            Assert.Equal(128, view.DataSet1.DataTable1.Rows(1)("最高血圧＿午後"))
            Assert.Equal(128, view.DataGridView1.Rows(1).Cells(5).Value)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheCurrentRecordFromGridAndFile()
        Using desk = NewDesk()
            Dim view = desk.Open()
            view.DataGridView1.CurrentCell = view.DataGridView1(0, 1)
            view.buttonDelete.PerformClick()
            Assert.Equal(2, view.DataGridView1.RowCount)
            Assert.Equal(2, view.DataSet1.DataTable1.Rows.Count)
            Assert.DoesNotContain(Lines(desk), Function(l) l.StartsWith("2026/11/02"))
            view.DataGridView1.CurrentCell = view.DataGridView1(0, 0)
            ' The Delete menu item removes the current record just like the button does.
            view.削除DToolStripMenuItem.PerformClick()
            Assert.Equal({"2026/11/03,0,118,78,68,122,80,70,散歩"}, Lines(desk))
            ' Further Delete and Change clicks on the emptied grid must leave the file empty.
            view.buttonDelete.PerformClick()
            view.buttonDelete.PerformClick()
            view.buttonChange.PerformClick()
            Assert.Empty(Lines(desk))
        End Using
    End Sub

    <Fact>
    Public Sub SaveAndClosingWriteTheTableInLoadOrder()
        Using desk = NewDesk()
            Dim view = desk.Open()
            ' Editing DataSet1 directly and then saving writes rows back in the order they were
            ' loaded; closing the window saves as well.
            view.DataSet1.DataTable1.Rows(0)("症状など") = "頭痛薬"
            view.保存SToolStripMenuItem.PerformClick()
            Assert.Equal("2026/11/01,60.5,120,80,70,125,82,72,頭痛薬", Lines(desk)(0))
            view.DataSet1.DataTable1.Rows(2)("体重") = 59.5
            view.Close()
            Assert.Equal("2026/11/03,59.5,118,78,68,122,80,70,散歩", Lines(desk)(2))
        End Using
    End Sub

    <Fact>
    Public Sub ExitButtonAndMenuCloseTheWindow()
        Using desk = NewDesk()
            ' Open builds a new formView each time, so both exit paths are checked on a fresh
            ' window.
            desk.Open().buttonEnd.PerformClick()
            Assert.False(desk.View.Visible)
            desk.Open().ToolStripMenuItemFileExit.PerformClick()
            Assert.False(desk.View.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub GridShowsZeroWhiteAndHighPressureRed()
        Using desk = NewDesk()
            ' In row 1, systolic 140 and diastolic 90 are red and the zero afternoon systolic is
            ' white. Morning pulse keeps no style colour. Row 2's zero weight is also white.
            Dim row = desk.Open().DataGridView1.Rows(1)
            Assert.Equal(Color.Red, row.Cells(2).Style.ForeColor)
            Assert.Equal(Color.Red, row.Cells(3).Style.ForeColor)
            Assert.Equal(Color.White, row.Cells(5).Style.ForeColor)
            Assert.Equal(Color.Empty, row.Cells(4).Style.ForeColor)
            Assert.Equal(Color.White, desk.View.DataGridView1.Rows(2).Cells(1).Style.ForeColor)
        End Using
    End Sub
End Class
