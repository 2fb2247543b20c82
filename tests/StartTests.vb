''' <summary>
''' Checks what the main window shows right after start. The person named in main.txt is selected,
''' and their BPData.csv rows fill the grid. Every BPData.csv file in the folder names a person in
''' ListBox1, and installed fonts fill ListBox2. Other tests also use ThreeRecords, both as saved
''' data and as input.
''' </summary>
Public Class StartTests

    ''' <summary>Three records as SaveData writes them (yyyy/MM/dd under ja_JP).</summary>
    Friend Const ThreeRecords As String =
        "2026/11/01,60.5,120,80,70,125,82,72,頭痛" & vbCrLf &
        "2026/11/02,61,140,90,75,0,0,0," & vbCrLf &
        "2026/11/03,0,118,78,68,122,80,70,散歩" & vbCrLf

    <Fact>
    Public Sub OpensOnThePersonInMainTxtWithTheirRecords()
        ' memo.csv does not end in BPData.csv, so it must not appear as a person, and the empty
        ' CSV must still list its person.
        Using desk As New Desk("main.txt", "鈴木", "鈴木BPData.csv", ThreeRecords, "佐藤BPData.csv", "", "memo.csv", "a,b")
            Dim view = desk.Open()
            Assert.Empty(desk.Errors)
            Assert.True(view.Visible)
            Assert.Equal("鈴木", view.ComboBox1.Text)
            Assert.Equal(3, view.DataGridView1.RowCount)
            ' Cell 8, the ninth field, holds the memo text of the first record.
            Assert.Equal("頭痛", view.DataGridView1.Rows(0).Cells(8).Value)
            ' The list order is not part of the contract, so items are sorted ordinally before
            ' being compared.
            Assert.Equal({"佐藤", "鈴木"}, view.ListBox1.Items.Cast(Of String).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray())
            Assert.True(view.ListBox2.Items.Count > 0)
        End Using
    End Sub

    <Fact>
    Public Sub StartsInAnEmptyFolder()
        ' An empty main.txt and no data files must not raise errors or select anyone.
        Using desk As New Desk("main.txt", "")
            Dim view = desk.Open()
            Assert.True(view.Visible)
            Assert.Equal(0, view.DataGridView1.RowCount)
            Assert.Equal(0, view.ComboBox1.Items.Count)
            Assert.Empty(desk.Errors)
        End Using
    End Sub

    <Fact>
    Public Sub VersionMenuOpensAboutBox1()
        Using desk As New Desk("main.txt", "")
            Dim view = desk.Open()
            Dim shown As String = Nothing
            ' The callback gets the shown form, reads its product name and version labels, and
            ' clicks OK to close it.
            desk.Answer(Sub(f)
                            Dim about = DirectCast(f, AboutBox1)
                            shown = about.LabelProductName.Text & " " & about.LabelVersion.Text
                            about.OKButton.PerformClick()
                        End Sub)
            view.バージョン情報AToolStripMenuItem2.PerformClick()
            Assert.Equal("健康管理帳 バージョン 1.0.0.0", shown)
        End Using
    End Sub
End Class
