' Keeps a record of dated health readings and shows it in DataGridView1 through
' DataSet1.DataTable1. Each record holds a weight, a morning and an afternoon blood pressure and
' pulse, and a note, and is stored in the CSV file path2 + "BPData.csv". On load, the form fetches
' an update notice from a web page, reads colours and a font name from setting.doc, and lists the
' people who have a *BPData.csv file in the working directory. Adding, changing and deleting a
' record each change the table, then SaveData rewrites the whole file and invalidates PictureBox1;
' adding and changing also call LoadData to read the file back and recolour the cells. ave
' averages the readings from the 30 days before dt3 into labels, and two menu items preview or
' print PrintDocument1.
Imports System.IO
Imports System.Net
Imports System.Text

Partial Public Class formView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the records in memory. SaveData writes every row of DataTable1 to the file, and
    ''' LoadData clears the table and fills it again from the file.
    ''' </summary>
    Friend WithEvents DataSet1 As 健康管理帳.DataSet1
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' PictureBox4 and PictureBox5 show as their backgrounds the two ARGB colours set by
    ''' TrackBar1-4 and TrackBar5-8.
    ''' </summary>
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Label48 carries the font name from the ninth field of setting.doc, and Form1_Load selects
    ''' that name in ListBox2.
    ''' </summary>
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox5 shows the text cut from the downloaded page, or a fixed message when the download
    ''' or the cut fails.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ComboBox1 lists the person names taken from the *BPData.csv file names. Its Text is set from
    ''' the first line of main.txt, and AddData copies its selected item into the entry dialog.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Holds the fields of the last line read from setting.doc. Fields 0-3 are the alpha, red,
    ''' green and blue of the first colour, fields 4-7 those of the second colour, and field 8 is a
    ''' font name.
    ''' </summary>
    Dim linecc() As String

    ''' <summary>
    ''' Keeps the last Itemform that AddData opened, so that the next call can close it before
    ''' creating a new one.
    ''' </summary>
    Private f2 As Itemform
    ''' <summary>
    ''' Runs once when the form opens. The steps are: fetch the update text, make sure setting.doc
    ''' exists, load the records, fill ComboBox1, set its text from main.txt, fill ListBox1, apply
    ''' setting.doc, and list the fonts. The colours and the font are applied last, after the
    ''' controls they set have their values.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'WebClientオブジェクトの作成
        Dim wc As New WebClient()

#Region "更新"
        'ダウンロードするURL
        Dim url As String = "http://updates.example/index.html"

        Dim data2 As Byte()
        ' The download and the cut share one Try. A network error, a missing marker or a bad
        ' substring range all lead to the Catch, which shows the fixed message instead.
        Try
            'データをダウンロードする
            data2 = wc.DownloadData(url)

            'string型に変換
            Dim s2 As String = Encoding.Default.GetString(data2)

            Dim sbp1 As Integer = s2.IndexOf("//**")
            Dim sbp2 As Integer = s2.IndexOf("//--")
            Dim s3 As String = s2.Substring((sbp1 + 5), (sbp2 - sbp1 - 5))

            TextBox5.Text = s3

        Catch ex As Exception

            Dim s3 As String = "更新情報を取得できません。"
            TextBox5.Text = s3
        End Try
#End Region

        'ファイルの入力（エクセル風リスト）
        Dim FileExist As Boolean
        ' On the first run an empty setting.doc is created so that the reader below has a file to
        ' open. An empty file gives no lines, so the trackbars keep the values they already have.
        FileExist = My.Computer.FileSystem.FileExists("setting.doc")
        If FileExist = False Then
            Dim path As String = "setting.doc"
            Dim fw As New StreamWriter(path, False, Encoding.Default)
            fw.Close()
            ListBox2.SelectedItem = "MS UI Gothic"
        End If

        Dim dt1, dt2 As DateTime
        dt1 = DateTime.Now
        dt2 = New DateTime(2014, 3, 3)

        Dim ts As TimeSpan
        ts = dt2 - dt1
        Dim kn As Integer = CInt(Convert.ToDouble(ts.Days))

        '更新
        Dim indxSeparator As Integer = 0

        'メインデータを読み込む
        LoadData()

        '名前リストを作る
        Dim TargetDirectory As String = "."
        ' The same search and name cut is run twice, first to fill ComboBox1 and then to fill
        ' ListBox1, so both lists show the same names in the same order.
        Dim fileList As IEnumerable(Of String)
        Dim indxBPData As Integer
        Dim Ti As String
        Dim fileName As String
        Dim personName As String


        ComboBox1.Items.Clear()
        ' Person names come from files named "<name>BPData.csv" in the working directory; other
        ' .csv files are not listed.
        fileList = My.Computer.FileSystem.GetFiles(TargetDirectory, FileIO.SearchOption.SearchTopLevelOnly, New String() {"*BPData.csv"})
        For Each G In fileList
            Ti = G
            indxBPData = Ti.IndexOf("BPData")
            ' indxBPData counts from the start of the full path. Subtracting the separator position
            ' plus one turns it into a position inside the bare file name. For ".\鈴木BPData.csv"
            ' the separator is at 1 and indxBPData is 4, so the name is cut at 4 - 2 = 2, giving
            ' "鈴木".
            indxSeparator = Ti.LastIndexOfAny("\/".ToCharArray())
            fileName = Ti.Remove(0, indxSeparator + 1)
            personName = fileName.Remove(indxBPData - indxSeparator - 1)
            ComboBox1.Items.Add(personName)

        Next



        ' Only the first line of main.txt is read. ReadLine returns Nothing for an empty file, and
        ' then the combo text is left empty.
        Dim reader As Object
        reader = New IO.StreamReader(".\main.txt", System.Text.Encoding.Default)

        Dim y1 As String = reader.ReadLine()

        reader.close()
        ComboBox1.Text = y1

        ListBox1.Items.Clear()
        ' The directory is searched again. A *BPData.csv file created between the two searches
        ' would appear in ListBox1 but not in ComboBox1.
        fileList = My.Computer.FileSystem.GetFiles(TargetDirectory, FileIO.SearchOption.SearchTopLevelOnly, New String() {"*BPData.csv"})
        For Each G In fileList
            Ti = G
            indxBPData = Ti.IndexOf("BPData")
            indxSeparator = Ti.LastIndexOfAny("\/".ToCharArray())
            fileName = Ti.Remove(0, indxSeparator + 1)
            personName = fileName.Remove(indxBPData - indxSeparator - 1)
            ListBox1.Items.Add(personName)

        Next


        'ファイルをラインずつ読み込む

        Dim line As String
        ' Every line is applied in turn, so the last line of setting.doc decides the final values.
        ' The empty Catch ends the reading at the first bad line: fewer than nine fields, a field
        ' that is not a number, or a value that a trackbar or Color.FromArgb rejects. Whatever was
        ' applied before that line stays.
        Try
            Using sr3 As New StreamReader("setting.doc", System.Text.Encoding.Default)

                Do Until sr3.EndOfStream = True

                    'ReadLineでファイルを一行ずつ読み込む
                    line = sr3.ReadLine

                    'Ctrlを半角のカンマで区切る
                    linecc = line.Split(",")

                    '画面に表示する
                    Label35.Text = linecc(0)
                    Label36.Text = linecc(1)
                    Label37.Text = linecc(2)
                    Label38.Text = linecc(3)
                    Label39.Text = linecc(4)
                    Label40.Text = linecc(5)
                    Label41.Text = linecc(6)
                    Label42.Text = linecc(7)
                    Label48.Text = linecc(8)

                    ' Label35.Text has just been set from linecc(0), so this parses the same value
                    ' as the other fields, which are read straight from linecc.
                    Dim columnAlpha As Integer = Integer.Parse(Label35.Text)
                    Dim columnRed As Integer = Integer.Parse(linecc(1))
                    Dim columnGreen As Integer = Integer.Parse(linecc(2))
                    Dim columnBlue As Integer = Integer.Parse(linecc(3))
                    Dim bandAlpha As Integer = Integer.Parse(linecc(4))
                    Dim bandRed As Integer = Integer.Parse(linecc(5))
                    Dim bandGreen As Integer = Integer.Parse(linecc(6))
                    Dim bandBlue As Integer = Integer.Parse(linecc(7))
                    ' A TrackBar throws when Value is outside its Minimum to Maximum range, and
                    ' that throw also ends up in the empty Catch.
                    TrackBar1.Value = columnAlpha
                    TrackBar2.Value = columnRed
                    TrackBar3.Value = columnGreen
                    TrackBar4.Value = columnBlue
                    TrackBar5.Value = bandAlpha
                    TrackBar6.Value = bandRed
                    TrackBar7.Value = bandGreen
                    TrackBar8.Value = bandBlue
                    ' Color.FromArgb takes alpha, red, green and blue in that order and throws if
                    ' any of them is outside 0-255.
                    PictureBox4.BackColor = Color.FromArgb(TrackBar1.Value, TrackBar2.Value, TrackBar3.Value, TrackBar4.Value)
                    PictureBox5.BackColor = Color.FromArgb(TrackBar5.Value, TrackBar6.Value, TrackBar7.Value, TrackBar8.Value)
                Loop
            End Using

        Catch ex As Exception

        End Try

        ' The colours are set again after the Try, so the two boxes match the trackbars even when
        ' setting.doc was empty or a line failed before reaching the colour lines.
        PictureBox4.BackColor = Color.FromArgb(TrackBar1.Value, TrackBar2.Value, TrackBar3.Value, TrackBar4.Value)
        PictureBox5.BackColor = Color.FromArgb(TrackBar5.Value, TrackBar6.Value, TrackBar7.Value, TrackBar8.Value)

        ' ListBox2 is filled with the installed font family names. The font from setting.doc is
        ' then selected; if no line was read, Label48 still holds its earlier text.
        Dim fonts As System.Drawing.FontFamily() = System.Drawing.FontFamily.Families
        For Each ff As System.Drawing.FontFamily In fonts
            Me.ListBox2.Items.Add(ff.Name)
        Next
        Me.ListBox2.SelectedItem = Label48.Text

    End Sub

    Private Sub buttonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonAdd.Click
        AddData()

    End Sub

    ''' <summary>
    ''' Rewrites the whole file from the table in row order, replacing what was there. Dates are
    ''' written with ToShortDateString and read back with DateTime.Parse, so both depend on the
    ''' current culture.
    ''' </summary>
    Public Sub SaveData()

        ' ファイルへ出力する
        Dim path As String = path2 + "BPData.csv"

        ' Encoding.Default is used for both writing and reading, so text in the notes comes back
        ' as it was saved.
        Dim fw As New StreamWriter(path, False, Encoding.Default)
        For Each r As DataSet1.DataTable1Row In Me.DataSet1.DataTable1
            Dim s As String = r.日付.ToShortDateString & "," &
                    r.体重.ToString & "," &
                    r.最高血圧＿午前.ToString & "," &
                    r.最低血圧＿午前.ToString & "," &
                    r.脈拍＿午前.ToString & "," &
                    r.最高血圧＿午後.ToString & "," &
                    r.最低血圧＿午後.ToString & "," &
                    r.脈拍＿午後.ToString & "," &
                    r.症状など
            ' Fields are joined with bare commas. The note is last, and the readers split a line
            ' into at most nine fields, so a comma in the note comes back as part of t(8).
            fw.WriteLine(s)
        Next
        fw.Close()
    End Sub

    ''' <summary>
    ''' Refills DataTable1 from the file, then recolours the grid cells. If the file does not exist,
    ''' the table is not cleared and keeps its current rows. Each line must have at least nine
    ''' comma-separated fields with numbers in fields 1-7. Nothing here catches a parse error, so a
    ''' bad line throws out of LoadData.
    ''' </summary>
    Public Sub LoadData()

        ' ファイルをDataSet1へ入力する

        Dim path As String = path2 + "BPData.csv"

        Dim strD As String = ","
        Dim splitD As Char() = strD.ToCharArray()

        Dim FileExist As Boolean
        FileExist = My.Computer.FileSystem.FileExists(path)
        If FileExist = True Then
            Me.DataSet1.DataTable1.Clear()
            Using fr As New StreamReader(path, System.Text.Encoding.Default)
                ' Peek returns -1 at the end of the stream, which ends the loop.
                Do While fr.Peek() >= 0
                    Dim s As String = fr.ReadLine()

                    Dim t() As String = s.Split(splitD, 9)
                    Me.DataSet1.DataTable1.AddDataTable1Row(
                        DateTime.Parse(t(0)),
                        Double.Parse(t(1)),
                        Integer.Parse(t(2)),
                        Integer.Parse(t(3)),
                        Integer.Parse(t(4)),
                        Integer.Parse(t(5)),
                        Integer.Parse(t(6)),
                        Integer.Parse(t(7)),
                        t(8))
                Loop
            End Using
        End If

        ' 表示
        If DataGridView1.RowCount > 0 Then DataGridView1.CurrentCell = DataGridView1(0, 0)
        ' The first cell is made current only so that there is a valid current cell; the selection
        ' is then cleared so that no row is shown as selected.
        DataGridView1.ClearSelection()


        ' Columns 1-7 are the weight, pressure and pulse columns. A 0 there is the value AddData
        ' and UpdateData store for a blank or rejected box, and it is drawn in white. The Try
        ' skips cells whose value cannot be compared with 0.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            For i2 As Integer = 1 To 7
                Try
                    If DataGridView1.Rows(i).Cells(i2).Value = 0 Then

                        DataGridView1.Rows(i).Cells(i2).Style.ForeColor = Color.White

                    End If
                Catch ex As Exception

                End Try

            Next

        Next

        ' Step 3 from 2 visits only columns 2 and 5, the morning and afternoon 最高血圧 values; the
        ' next step would be 8, which is past the end. A value of 135 or more is drawn in red.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            For i2 As Integer = 2 To 5 Step 3

                Try
                    If DataGridView1.Rows(i).Cells(i2).Value >= 135 Then

                        DataGridView1.Rows(i).Cells(i2).Style.ForeColor = Color.Red

                    End If
                Catch ex As Exception

                End Try


            Next

        Next

        ' Columns 3 and 6, the morning and afternoon 最低血圧 values, are drawn in red at 85 or more.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            For i2 As Integer = 3 To 6 Step 3

                Try
                    If DataGridView1.Rows(i).Cells(i2).Value >= 85 Then

                        DataGridView1.Rows(i).Cells(i2).Style.ForeColor = Color.Red

                    End If
                Catch ex As Exception

                End Try


            Next

        Next


    End Sub

    Private Sub UpdateData()
        ' データ更新処理
        ' ※仮に現在行の内容を設定する
        ' With no records there is no current row, and nothing to change or delete.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' The row index is taken before the dialog opens, and the results are written back to that
        ' same row.
        Dim a As Integer = DataGridView1.CurrentRow.Index

        Dim dtc As System.DateTime = DateTime.Parse(DataGridView1.Rows(a).Cells(0).Value.ToString)
        Dim bodyweightc As Double = Double.Parse(DataGridView1.Rows(a).Cells(1).Value.ToString)

        Dim sbpamc As Integer = Integer.Parse(DataGridView1.Rows(a).Cells(2).Value.ToString)
        Dim dbpamc As Integer = Integer.Parse(DataGridView1.Rows(a).Cells(3).Value.ToString)
        Dim hramc As Integer = Integer.Parse(DataGridView1.Rows(a).Cells(4).Value.ToString)
        Dim sbppmc As Integer = Integer.Parse(DataGridView1.Rows(a).Cells(5).Value.ToString)
        Dim dbppmc As Integer = Integer.Parse(DataGridView1.Rows(a).Cells(6).Value.ToString)
        Dim hrpmc As Integer = Integer.Parse(DataGridView1.Rows(a).Cells(7).Value.ToString)
        Dim TextBoxc As String = DataGridView1.Rows(a).Cells(8).Value.ToString

        ' The current values are passed to Itemform2 so that its boxes start with them. A cell
        ' whose text does not parse makes the Parse calls above throw before the dialog opens.
        Dim f As New Itemform2(dtc, bodyweightc, sbpamc, dbpamc, hramc, sbppmc, dbppmc, hrpmc, TextBoxc)
        Dim ret As DialogResult = f.ShowDialog()

        If ret = Windows.Forms.DialogResult.OK Then
            ' As in AddData, a box that does not parse is stored as 0.
            DataGridView1.Rows(a).Cells(0).Value = f.MonthCalendar1.SelectionRange.Start
            ' These values go through no range check, unlike in AddData. A weight of 250 is kept,
            ' and only text that does not parse becomes 0.
            DataGridView1.Rows(a).Cells(1).Value = If(Double.TryParse(f.bodyWeight.Text, Nothing), Double.Parse(f.bodyWeight.Text), 0)
            DataGridView1.Rows(a).Cells(2).Value = If(Integer.TryParse(f.SBPAM.Text, Nothing), Integer.Parse(f.SBPAM.Text), 0)
            DataGridView1.Rows(a).Cells(3).Value = If(Integer.TryParse(f.DBPAM.Text, Nothing), Integer.Parse(f.DBPAM.Text), 0)
            DataGridView1.Rows(a).Cells(4).Value = If(Integer.TryParse(f.HRAM.Text, Nothing), Integer.Parse(f.HRAM.Text), 0)
            DataGridView1.Rows(a).Cells(5).Value = If(Integer.TryParse(f.SBPPM.Text, Nothing), Integer.Parse(f.SBPPM.Text), 0)
            DataGridView1.Rows(a).Cells(6).Value = If(Integer.TryParse(f.DBPPM.Text, Nothing), Integer.Parse(f.DBPPM.Text), 0)
            DataGridView1.Rows(a).Cells(7).Value = If(Integer.TryParse(f.HRPM.Text, Nothing), Integer.Parse(f.HRPM.Text), 0)
            DataGridView1.Rows(a).Cells(8).Value = f.TextBox.Text
        End If

        ' 再表示
        SaveData()
        ' SaveData, the repaint and LoadData run whether or not the dialog returned OK. On Cancel
        ' they only rewrite and reload the same data.
        PictureBox1.Invalidate()
        LoadData()

    End Sub

    ''' <summary>
    ''' Deletes the data row behind the current grid row through its DataRowView, then rewrites the
    ''' file. LoadData is not called here, so the cell colours are not recalculated.
    ''' </summary>
    Private Sub DeleteData()
        ' データ削除処理
        ' With no records there is no current row, and nothing to change or delete.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim a As Integer = DataGridView1.CurrentRow.Index
        CType(DataGridView1.Rows(a).DataBoundItem, DataRowView).Delete()

        SaveData()
        ' 再表示
        PictureBox1.Invalidate()
    End Sub

    Private Sub buttonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DeleteData()
    End Sub

    ''' <summary>
    ''' Opens a new Itemform, and on OK checks its boxes, adds a row and saves. The dialog is modal,
    ''' so closing f2 at the start only affects a form left over from an earlier call.
    ''' </summary>
    Private Sub AddData()

        ' データ追加処理
        If f2 IsNot Nothing Then f2.Close()

        f2 = New Itemform
        ' The person selected in ComboBox1 is shown on the entry form. SelectedItem is Nothing
        ' when no list item is selected.
        f2.Label10.Text = ComboBox1.SelectedItem

        Dim f As Itemform = f2
        Dim ret As DialogResult = f.ShowDialog()

        If ret = Windows.Forms.DialogResult.OK Then
            ' Blank boxes become "0" first, so that each check below sees a number and a blank
            ' field is stored as 0.
            If f.bodyWeight.Text = "" Then f.bodyWeight.Text = "0"
            If f.SBPAM.Text = "" Then f.SBPAM.Text = "0"
            If f.DBPAM.Text = "" Then f.DBPAM.Text = "0"
            If f.HRAM.Text = "" Then f.HRAM.Text = "0"
            If f.SBPPM.Text = "" Then f.SBPPM.Text = "0"
            If f.DBPPM.Text = "" Then f.DBPPM.Text = "0"
            If f.HRPM.Text = "" Then f.HRPM.Text = "0"

            ' OrElse stops before Parse when the text does not parse (the pressures and pulses
            ' take whole numbers). Otherwise the value is checked against 0 to 200 for weight.
            ' Anything outside becomes 0, so "abc", "250" or a pressure of "120.5" are stored as 0.
            If Not Double.TryParse(f.bodyWeight.Text, Nothing) OrElse Double.Parse(f.bodyWeight.Text) > 200 OrElse Double.Parse(f.bodyWeight.Text) < 0 Then f.bodyWeight.Text = "0"
            If Not Integer.TryParse(f.SBPAM.Text, Nothing) OrElse Integer.Parse(f.SBPAM.Text) > 300 OrElse Integer.Parse(f.SBPAM.Text) < 0 Then f.SBPAM.Text = "0"
            If Not Integer.TryParse(f.DBPAM.Text, Nothing) OrElse Integer.Parse(f.DBPAM.Text) > 300 OrElse Integer.Parse(f.DBPAM.Text) < 0 Then f.DBPAM.Text = "0"
            If Not Integer.TryParse(f.HRAM.Text, Nothing) OrElse Integer.Parse(f.HRAM.Text) > 200 OrElse Integer.Parse(f.HRAM.Text) < 0 Then f.HRAM.Text = "0"
            If Not Integer.TryParse(f.SBPPM.Text, Nothing) OrElse Integer.Parse(f.SBPPM.Text) > 300 OrElse Integer.Parse(f.SBPPM.Text) < 0 Then f.SBPPM.Text = "0"
            If Not Integer.TryParse(f.DBPPM.Text, Nothing) OrElse Integer.Parse(f.DBPPM.Text) > 300 OrElse Integer.Parse(f.DBPPM.Text) < 0 Then f.DBPPM.Text = "0"
            If Not Integer.TryParse(f.HRPM.Text, Nothing) OrElse Integer.Parse(f.HRPM.Text) > 200 OrElse Integer.Parse(f.HRPM.Text) < 0 Then f.HRPM.Text = "0"
            ' The record's date is the start of the calendar selection. The values were all
            ' checked above, so these Parse calls get valid text.
            DataSet1.DataTable1.AddDataTable1Row(f.MonthCalendar1.SelectionRange.Start, Double.Parse(f.bodyWeight.Text), Integer.Parse(f.SBPAM.Text), Integer.Parse(f.DBPAM.Text), Integer.Parse(f.HRAM.Text), Integer.Parse(f.SBPPM.Text), Integer.Parse(f.DBPPM.Text), Integer.Parse(f.HRPM.Text), f.TextBox.Text)
            ' 再表示
            SaveData()
            PictureBox1.Invalidate()
            LoadData()
        End If

    End Sub

    Private Sub buttonChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        UpdateData()
    End Sub

    Private Sub カスタマイズCToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub 追加AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 追加AToolStripMenuItem.Click
        AddData()
    End Sub

    Private Sub 保存SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存SToolStripMenuItem.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Every way the form closes, including the two exit handlers, goes through this save, so the
    ''' table is written to the file once more.
    ''' </summary>
    Private Sub formView_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveData()
    End Sub

    Private Sub 変更CToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 変更CToolStripMenuItem.Click
        UpdateData()
    End Sub

    Private Sub 削除DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 削除DToolStripMenuItem.Click
        DeleteData()
    End Sub

    Private Sub buttonEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemFileExit.Click
        Me.Close()
    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click
        Dim tday As DateTime = DateTime.Today

        Dim weightsum As Integer = 0
        Dim sbpamsum As Integer = 0
        Dim countsbpam As Integer = 0
        Dim dbpamsum As Integer = 0
        Dim countdbpam As Integer = 0
        Dim hramsum As Integer = 0
        Dim counthr As Integer = 0
        Dim sbppmsum As Integer = 0
        Dim counthamsbp As Integer = 0
        Dim dbppmsum As Integer = 0
        Dim countdbp As Integer = 0
        Dim hppmsum As Integer = 0
        Dim countaram As Integer = 0

        'ここからのめんどう

        Dim path As String = path2 + "BPData.csv"

        Dim strD As String = ","
        Dim splitD As Char() = strD.ToCharArray()

        Dim FileExist As Boolean
        FileExist = My.Computer.FileSystem.FileExists(path)
        If FileExist = True Then
            Using fr As New StreamReader(path, System.Text.Encoding.Default)
                Do While fr.Peek() >= 0
                    Dim s As String = fr.ReadLine()

                    Dim t() As String = s.Split(splitD)
                    weightsum = weightsum + Double.Parse(t(1))
                    If Double.Parse(t(1)) <> 0 Then
                        countsbpam = countsbpam + 1
                    End If
                    sbpamsum = sbpamsum + Integer.Parse(t(2))
                    dbpamsum = dbpamsum + Integer.Parse(t(3))
                    hramsum = hramsum + Integer.Parse(t(4))
                    sbppmsum = sbppmsum + Integer.Parse(t(5))
                    dbppmsum = dbppmsum + Integer.Parse(t(6))
                    hppmsum = hppmsum + Integer.Parse(t(7))
                    countaram = countaram + 1
                    Dim tsum As TimeSpan = tday.Subtract(DateTime.Parse(t(0)))
                    Dim tsum2 As Integer = tsum.Days
                    If tsum2 <= 30 Then

                        weightsum = weightsum + Double.Parse(t(1))
                        If Double.Parse(t(1)) <> 0 Then
                            countsbpam = countsbpam + 1
                        End If
                        sbpamsum = sbpamsum + Integer.Parse(t(2))
                        dbpamsum = dbpamsum + Integer.Parse(t(3))
                        hramsum = hramsum + Integer.Parse(t(4))
                        sbppmsum = sbppmsum + Integer.Parse(t(5))
                        dbppmsum = dbppmsum + Integer.Parse(t(6))
                        hppmsum = hppmsum + Integer.Parse(t(7))
                        countaram = countaram + 1

                    End If
                Loop
            End Using
        End If


    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Averages each reading over the records in the 30 days up to dt3 and writes the results into
    ''' Label7-Label14. tday always ends up equal to dt3; the value from DateTime.Today is
    ''' overwritten whenever it differs.
    ''' </summary>
    Public Sub ave()
        Dim tday As DateTime = DateTime.Today

        If tday <> dt3 Then
            tday = dt3
        End If


        ' The sums are Integer, so each weight added is rounded when it is stored back. Adding
        ' 65.5 to 0 stores 66 and adding 64.5 stores 64, because the conversion rounds a half to
        ' the even number.
        Dim weightsum As Integer = 0
        Dim countw As Integer = 0
        Dim countall As Integer = 0
        Dim sbpamsum As Integer = 0
        Dim counsbpsum As Integer = 0
        Dim dbpamsum As Integer = 0
        Dim counsdbpsum As Integer = 0
        Dim hramsum As Integer = 0
        Dim counthrsum As Integer = 0
        Dim sbppmsum As Integer = 0
        Dim counsbppmsum As Integer = 0
        Dim dbppmsum As Integer = 0
        Dim countdbppmsum As Integer = 0
        Dim hppmsum As Integer = 0
        Dim counthppmsum As Integer = 0

        'ここからのめんどう

        Dim path As String = path2 + "BPData.csv"

        Dim strD As String = ","
        Dim splitD As Char() = strD.ToCharArray()

        Dim FileExist As Boolean
        FileExist = My.Computer.FileSystem.FileExists(path)
        If FileExist = True Then
            Using fr As New StreamReader(path, System.Text.Encoding.Default)
                Do While fr.Peek() >= 0
                    Dim s As String = fr.ReadLine()

                    ' The line is split without a limit. A comma in the note only adds extra
                    ' fields after t(8), and these are never read here.
                    Dim t() As String = s.Split(splitD)

                    ' Days counts whole days from the record's date to tday. A record 30 days
                    ' before is included and one 31 days before is not. Records dated after tday
                    ' give a negative count and are also included.
                    Dim tsum As TimeSpan = tday.Subtract(DateTime.Parse(t(0)))
                    Dim tsum2 As Integer = tsum.Days
                    If tsum2 <= 30 Then

                        weightsum = weightsum + Double.Parse(t(1))
                        ' Each reading has its own count of non-zero values, so the 0 placeholders
                        ' do not lower the average. For readings 120, 0 and 130 the sum is 250 and
                        ' the count is 2, giving 125.
                        If Double.Parse(t(1)) <> 0 Then
                            countw = countw + 1
                        End If

                        sbpamsum = sbpamsum + Integer.Parse(t(2))
                        If Integer.Parse(t(2)) <> 0 Then
                            counsbpsum = counsbpsum + 1
                        End If

                        dbpamsum = dbpamsum + Integer.Parse(t(3))
                        If Integer.Parse(t(3)) <> 0 Then
                            counsdbpsum = counsdbpsum + 1
                        End If

                        hramsum = hramsum + Integer.Parse(t(4))
                        If Integer.Parse(t(4)) <> 0 Then
                            counthrsum = counthrsum + 1
                        End If

                        sbppmsum = sbppmsum + Integer.Parse(t(5))
                        If Integer.Parse(t(5)) <> 0 Then
                            counsbppmsum = counsbppmsum + 1
                        End If

                        dbppmsum = dbppmsum + Integer.Parse(t(6))
                        If Integer.Parse(t(6)) <> 0 Then
                            countdbppmsum = countdbppmsum + 1
                        End If

                        hppmsum = hppmsum + Integer.Parse(t(7))
                        If Integer.Parse(t(7)) <> 0 Then
                            counthppmsum = counthppmsum + 1
                        End If

                        countall = countall + 1

                    End If
                Loop
            End Using
        End If


        ' When no record falls in the window, the labels keep their previous text.
        If countall > 0 Then


            ' Decimal.Round uses banker's rounding: 132.5 becomes 132 and 133.5 becomes 134. A
            ' measure with no reading in the window shows "---", as the chart does.
            Dim sysbpam As String = If(counsbpsum = 0, "---", CStr(Decimal.Round(sbpamsum / counsbpsum)))
            ' / divides as Double, and the result is then rounded as a Decimal. For 245 over 3
            ' readings, 81.67 is shown as 82.
            Dim diabpam As String = If(counsdbpsum = 0, "---", CStr(Decimal.Round(dbpamsum / counsdbpsum)))
            Dim hram As String = If(counthrsum = 0, "---", CStr(Decimal.Round(hramsum / counthrsum)))
            Dim sysbpppm As String = If(counsbppmsum = 0, "---", CStr(Decimal.Round(sbppmsum / counsbppmsum)))
            Dim diabpppm As String = If(countdbppmsum = 0, "---", CStr(Decimal.Round(dbppmsum / countdbppmsum)))
            Dim hrppm As String = If(counthppmsum = 0, "---", CStr(Decimal.Round(hppmsum / counthppmsum)))
            Dim kw As String = If(countw = 0, "---", CStr(Decimal.Round(weightsum / countw)))

            ' The morning systolic and diastolic averages share one label, as do the afternoon
            ' ones. A pulse is shown per minute and the weight in kg.
            Label7.Text = sysbpam & "/" & diabpam & "mmHg"
            Label9.Text = hram & "/分"
            Label10.Text = sysbpppm & "/" & diabpppm & "mmHg"
            Label12.Text = hrppm & "/分"
            Label14.Text = kw & "kg"
        End If
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGridView1_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub ファイルFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ファイルFToolStripMenuItem.Click

    End Sub

    Private Sub buttonChange_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonChange.Click
        UpdateData()
    End Sub

    Private Sub buttonDelete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDelete.Click
        DeleteData()
    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Invalidate repaints the whole form, not only PictureBox1.
    ''' </summary>
    Private Sub changeBottun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Invalidate()
    End Sub

    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click

    End Sub

    Private Sub 最高血圧_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click

    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click

    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click

    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click

    End Sub


    Private Sub PrintPreviewDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Load

    End Sub

    ''' <summary>
    ''' Shows PrintDocument1 in a maximized preview window at 100% zoom. The page settings chosen
    ''' here also stay on the document for a later print.
    ''' </summary>
    Private Sub ToolStripMenuItemFilePrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemFilePrintPreview.Click
        'プレビュー画面の実行  
        PrintPreviewDialog1.Document = PrintDocument1
        ' Nothing leaves the document with its default print controller; the preview uses its own
        ' controller while drawing the pages.
        PrintDocument1.PrintController = Nothing

        '縦向き印字
        PrintDocument1.DefaultPageSettings.Landscape = False       '横向き(設定可能)
        PrintDialog1.PrintToFile = False

        PrintPreviewDialog1.WindowState = FormWindowState.Maximized

        '印刷範囲を100%にする
        PrintPreviewDialog1.PrintPreviewControl.Zoom = 1

        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItemFilePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemFilePrint.Click
        '印刷制御用のドキュメント・設定・印刷クラスの設定
        PrintDialog1.Document = PrintDocument1
        ' StandardPrintController sends the pages to the printer without the progress dialog that
        ' the default controller shows.
        PrintDocument1.PrintController = New Printing.StandardPrintController()

        '縦向き印字
        PrintDocument1.DefaultPageSettings.Landscape = False       '横向き(設定可能)
        PrintDialog1.PrintToFile = False

        ' The document is printed only on OK. Because PrintDialog1.Document is PrintDocument1, the
        ' printer and settings chosen in the dialog are the ones used for the print.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            '設定内容で印刷を行う
            PrintDocument1.Print()
        End If
    End Sub
End Class
