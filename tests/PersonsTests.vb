''' <summary>
''' Exercises person management on the settings tab: switching, adding, renaming, deleting, copying
''' and making a person main. Each person is a "&lt;name&gt;BPData.csv" file in the Desk folder, and
''' main.txt names the person who is opened at start. NewDesk seeds two people, the main one with
''' three records, plus an empty Base.lanrevo and a memo.csv. OnSettings selects the settings tab, a
''' list entry and the typed name before a button is clicked. Names sorts the lists so that
''' assertions do not depend on their order.
''' </summary>
Public Class PersonsTests

    Private Shared Function NewDesk() As Desk
        Return New Desk("main.txt", "鈴木", "Base.lanrevo", "", "鈴木BPData.csv", StartTests.ThreeRecords,
                        "佐藤BPData.csv", "2026/10/01,70,130,85,72,0,0,0,", "memo.csv", "a,b")
    End Function

    ''' <summary>
    ''' Ordinal ordering keeps the expected arrays stable whatever the culture of the machine.
    ''' </summary>
    Private Shared Function Names(list As IEnumerable) As String()
        Return list.Cast(Of String).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>
    ''' Passing Nothing as selected leaves ListBox1 with no selection, which is how the refusal
    ''' paths are reached.
    ''' </summary>
    Private Shared Sub OnSettings(view As formView, selected As String, Optional typed As String = "")
        view.TabControl1.SelectedTab = view.TabPage3
        view.ListBox1.SelectedItem = selected
        view.TextBox1.Text = typed
    End Sub

    <Fact>
    Public Sub SwitchingPersonLoadsTheirRecords()
        Using desk = NewDesk()
            Dim view = desk.Open()
            ' Selecting the second person reloads the grid from their one-line file; cell 2 holds
            ' its morning systolic value of 130.
            view.ComboBox1.SelectedItem = "佐藤"
            Assert.Equal(1, view.DataGridView1.RowCount)
            Assert.Equal(130, view.DataGridView1.Rows(0).Cells(2).Value)
        End Using
    End Sub

    <Fact>
    Public Sub NewPersonStartsFromBaseLanrevo()
        Using desk = NewDesk()
            ' The empty template is overwritten before opening, so matching file text proves the
            ' new person's file was copied from Base.lanrevo.
            desk.Write("Base.lanrevo", "2026/01/01,0,0,0,0,0,0,0,")
            Dim view = desk.Open()
            OnSettings(view, Nothing, "田中")
            ' The typed name must show up in both ListBox1 and ComboBox1.
            view.Button7.PerformClick()
            Assert.Equal("2026/01/01,0,0,0,0,0,0,0,", desk.Read("田中BPData.csv"))
            Assert.Equal({"佐藤", "田中", "鈴木"}, Names(view.ListBox1.Items))
            Assert.Equal({"佐藤", "田中", "鈴木"}, Names(view.ComboBox1.Items))
        End Using
    End Sub

    <Fact>
    Public Sub RenameMovesTheFileAndMainTxtFollows()
        Using desk = NewDesk()
            Dim view = desk.Open()
            OnSettings(view, "鈴木", "高橋")
            ' The renamed person was the main one, so main.txt must change along with the file
            ' name.
            view.Button4.PerformClick()
            Assert.False(desk.Exists("鈴木BPData.csv"))
            Assert.Equal(StartTests.ThreeRecords, desk.Read("高橋BPData.csv"))
            Assert.Equal("高橋", desk.Read("main.txt"))
            Assert.Equal({"佐藤", "高橋"}, Names(view.ListBox1.Items))
            ' No answer was queued, so Desk closed the confirmation box and kept its text.
            Assert.Equal({"鈴木を高橋に変更しました"}, desk.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub RenameWithoutNewNameOrSelectionOnlyTellsWhy()
        Using desk = NewDesk()
            Dim view = desk.Open()
            ' Two refused attempts follow, first with no new name and then with no selection; each
            ' must give one message in that order and leave files and list unchanged.
            OnSettings(view, "鈴木", "")
            view.Button4.PerformClick()
            OnSettings(view, Nothing, "高橋")
            view.Button4.PerformClick()
            Assert.Equal({"A に新しい名前を記入してください", "B から変更する名前を選択してください"}, desk.Messages)
            Assert.Equal({"佐藤", "鈴木"}, Names(view.ListBox1.Items))
            Assert.True(desk.Exists("鈴木BPData.csv"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheFileAndEmptiesMainTxt()
        Using desk = NewDesk()
            Dim view = desk.Open()
            OnSettings(view, Nothing)
            view.Button3.PerformClick()
            Assert.Equal({"削除する名前を選んでください"}, desk.Messages)
            Assert.True(desk.Exists("鈴木BPData.csv"))
            OnSettings(view, "鈴木")
            ' The first delete confirmation is cancelled and the file stays. The second click has
            ' no queued answer, so Desk closes the box with OK and the delete goes ahead.
            desk.Answer(Sub(f) f.DialogResult = DialogResult.Cancel)
            view.Button3.PerformClick()
            Assert.True(desk.Exists("鈴木BPData.csv"))
            view.Button3.PerformClick()
            Assert.False(desk.Exists("鈴木BPData.csv"))
            ' Deleting the main person empties main.txt rather than deleting it.
            Assert.Equal("", desk.Read("main.txt"))
            Assert.Equal({"佐藤"}, Names(view.ListBox1.Items))
        End Using
    End Sub

    <Fact>
    Public Sub CopyMakesADatedCopy()
        Using desk = NewDesk()
            Dim view = desk.Open()
            OnSettings(view, "佐藤")
            view.Button5.PerformClick()
            ' The copy is named after the person plus today's date as yyMMdd.
            Dim copy = "佐藤" & Date.Now.ToString("yyMMdd")
            Assert.Equal(desk.Read("佐藤BPData.csv"), desk.Read(copy & "BPData.csv"))
            Assert.Contains(copy, view.ListBox1.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub MakeMainIsWhereTheNextStartOpens()
        Using desk = NewDesk()
            Dim view = desk.Open()
            OnSettings(view, "佐藤")
            ' Button2 writes the selected person to main.txt, and reopening the window must then
            ' load that person's single record.
            view.Button2.PerformClick()
            Assert.Equal("佐藤", desk.Read("main.txt"))
            view.Close()
            view = desk.Open()
            Assert.Equal("佐藤", view.ComboBox1.Text)
            Assert.Equal(1, view.DataGridView1.RowCount)
        End Using
    End Sub
End Class
