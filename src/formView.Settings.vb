' Manages per-person record files named "<name>BPData.csv" in the working directory: it creates
' them from the Base.lanrevo template, renames, deletes and copies them with a date suffix, and
' marks one as the main record by writing its name to main.txt. After each file change the handler
' calls LoadData. It then rescans the folder to refill ComboBox1 and ListBox1 with the names, and
' shows main.txt's first line in ComboBox1. The name being acted on comes from TextBox1 or the
' ListBox1 selection and is kept in name2. A second part edits two ARGB colours with eight track
' bars and picks a font name; these nine values are saved to and loaded from setting.doc as one
' comma-separated line.
Option Explicit On

Imports System.IO
Imports System.Resources

Partial Public Class formView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by every record handler to the name it acts on: Button7 takes it from TextBox1, the
    ''' others from the ListBox1 selection.
    ''' </summary>
    Public name2 As String
    ''' <summary>
    ''' Holds the colour last confirmed in ColorDialog1 through Button1_Click_5.
    ''' </summary>
    Dim stcolor As Color

    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label47 As System.Windows.Forms.Label


    ''' <summary>
    ''' Creates a record for the name typed in TextBox1 by copying the template, so "Abc" yields
    ''' ".\AbcBPData.csv". CopyFile without an overwrite flag throws if that file already exists or
    ''' the template is missing. The empty Catch swallows that error, an existing record is left
    ''' untouched, and the lists are still rebuilt.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim newfile2 As String
        name2 = TextBox1.Text
        newfile2 = ".\" + name2 + "BPData.csv"
        Try
            My.Computer.FileSystem.CopyFile(".\Base.lanrevo", newfile2)
        Catch ex As Exception

        End Try
        ' Runs after the file system change and before the lists are rebuilt, so it sees the new
        ' file.
        LoadData()
        Dim filepath As String
        filepath = ".\main.txt"
        Dim indxBPData As Integer
        Dim indxSeparator As Integer
        Dim fileName As String
        Dim personName As String
        Dim path1 As String = "."
        ComboBox1.Items.Clear() '上書きされるのを防ぐ
        ' Refills the dropdown from every top-level "<name>BPData.csv", so IndexOf always finds
        ' "BPData" in the file name.
        For Each fi As String In My.Computer.FileSystem.GetFiles(path1, FileIO.SearchOption.SearchTopLevelOnly, "*BPData.csv")
            filepath = fi
            indxBPData = filepath.IndexOf("BPData")

            ' GetFiles returns paths that include the folder, so the last slash or backslash marks
            ' where the bare file name starts.
            indxSeparator = filepath.LastIndexOfAny("\/".ToCharArray())
            fileName = filepath.Remove(0, indxSeparator + 1)
            ' indxBPData and indxSeparator are both positions in the full path, so
            ' indxBPData - indxSeparator - 1 is the position of "BPData" inside the bare file name.
            ' For "C:\d\AbcBPData.csv", indxSeparator is 4 and indxBPData is 8, fileName is
            ' "AbcBPData.csv", and Remove(3) leaves "Abc".
            personName = fileName.Remove(indxBPData - indxSeparator - 1)
            ComboBox1.Items.Add(personName)
        Next
        ' The first line of main.txt names the main record; it becomes the ComboBox1 text so the
        ' dropdown opens on that entry.
        Dim sr As New System.IO.StreamReader(".\main.txt", System.Text.Encoding.Default)
        Dim str As String = sr.ReadLine()
        sr.close()
        ComboBox1.Text = str  'メインファイル表示
        ListBox1.Items.Clear()
        ' Same scan and name extraction as for ComboBox1, so both controls list the same names in
        ' the same order.
        For Each fi As String In My.Computer.FileSystem.GetFiles(path1, FileIO.SearchOption.SearchTopLevelOnly, "*BPData.csv")
            filepath = fi
            indxBPData = filepath.IndexOf("BPData")

            indxSeparator = filepath.LastIndexOfAny("\/".ToCharArray())
            fileName = filepath.Remove(0, indxSeparator + 1)
            personName = fileName.Remove(indxBPData - indxSeparator - 1)
            ListBox1.Items.Add(personName)
        Next
        TextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Renames the record selected in ListBox1 to the name in TextBox1. RenameFile takes only a new
    ''' file name, not a path, which is why newsamplefile has no ".\" prefix and the file stays in
    ''' its folder.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click


        Dim newname As String
        newname = TextBox1.Text

        ' With no selection SelectedItem is Nothing, and VB's string = treats Nothing as equal to
        ' "", so the second check below catches it. An empty new name is reported first.
        name2 = ListBox1.SelectedItem
        Dim samplefile As String = ".\" + name2 + "BPData.csv"
        Dim newsamplefile As String = newname + "BPData.csv"

        If newname = "" Then
            MessageBox.Show("A に新しい名前を記入してください")
        ElseIf name2 = "" Then
            MessageBox.Show("B から変更する名前を選択してください")
        Else

            ' Any exception from here on, such as a target name that already exists, lands in the
            ' empty Catch. No message is shown, and when RenameFile fails the lists stay as they
            ' were.
            Try
                My.Computer.FileSystem.RenameFile(samplefile, newsamplefile)

                LoadData()

                ' Reached only after RenameFile and LoadData both returned without error.
                MessageBox.Show(name2 + "を" + newname + "に変更しました", "変更", MessageBoxButtons.OK)

                Dim filepath As String
                filepath = ".\main.txt"
                Dim indxBPData As Integer
                Dim indxSeparator As Integer
                Dim fileName As String
                Dim personName As String

                Dim path1 As String = "."
                ComboBox1.Items.Clear() '上書きされるのを防ぐ
                For Each fi As String In My.Computer.FileSystem.GetFiles(path1, FileIO.SearchOption.SearchTopLevelOnly, "*BPData.csv")
                    filepath = fi
                    indxBPData = filepath.IndexOf("BPData")

                    indxSeparator = filepath.LastIndexOfAny("\/".ToCharArray())
                    fileName = filepath.Remove(0, indxSeparator + 1)
                    personName = fileName.Remove(indxBPData - indxSeparator - 1)
                    ComboBox1.Items.Add(personName)
                    'という所から、「BPデータ」までの位置を数える。
                    'その位置の数字に応じて、抜き出されたもの(fileName)から「BPデータ」以降を消す。
                Next

                Dim sr As New System.IO.StreamReader(".\main.txt", System.Text.Encoding.Default)
                Dim str As String = sr.ReadLine()
                sr.close()
                ' If the renamed record was the main one, main.txt is overwritten (append False)
                ' with the new name so the main pointer follows the file.
                If name2 = str Then
                    My.Computer.FileSystem.WriteAllText(".\main.txt", newname, False, System.Text.Encoding.Default)
                    str = newname
                End If
                ComboBox1.Text = str  'メインファイル表示

                ListBox1.Items.Clear()
                For Each fi As String In My.Computer.FileSystem.GetFiles(path1, FileIO.SearchOption.SearchTopLevelOnly, "*BPData.csv")
                    filepath = fi
                    indxBPData = filepath.IndexOf("BPData")

                    indxSeparator = filepath.LastIndexOfAny("\/".ToCharArray())
                    fileName = filepath.Remove(0, indxSeparator + 1)
                    personName = fileName.Remove(indxBPData - indxSeparator - 1)
                    ListBox1.Items.Add(personName)
                Next

                TextBox1.Clear()
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Deletes the record selected in ListBox1 after confirmation. newfile2 is built before the
    ''' selection check, but it is used only in the branch where an item is selected.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click

        name2 = ListBox1.SelectedItem
        Dim newfile2 As String = ".\" + name2 + "BPData.csv"

        If ListBox1.SelectedIndex = -1 Then
            MessageBox.Show("削除する名前を選んでください", "エラー", MessageBoxButtons.OK)
        Else
            Dim result As DialogResult = MessageBox.Show(name2 + "を削除します", "名前の削除", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            ' Deletes the record file only when the box is closed with OK; Cancel is the default.
            If result <> DialogResult.OK Then Exit Sub
            My.Computer.FileSystem.DeleteFile(newfile2)
            LoadData()
            Dim filepath As String
            filepath = ".\main.txt"
            Dim indxBPData As Integer
            Dim indxSeparator As Integer
            Dim fileName As String
            Dim personName As String

            Dim path1 As String = "."


            ComboBox1.Items.Clear() '上書きされるのを防ぐ
            For Each filepath In My.Computer.FileSystem.GetFiles(path1, FileIO.SearchOption.SearchTopLevelOnly, "*BPData.csv")
                indxBPData = filepath.IndexOf("BPData")

                indxSeparator = filepath.LastIndexOfAny("\/".ToCharArray())
                fileName = filepath.Remove(0, indxSeparator + 1)
                personName = fileName.Remove(indxBPData - indxSeparator - 1)
                ComboBox1.Items.Add(personName)
            Next

            Dim sr As New System.IO.StreamReader(".\main.txt", System.Text.Encoding.Default)
            Dim str As String = sr.ReadLine()
            sr.close()
            ' If the deleted record was the main one, main.txt is emptied, so ComboBox1 shows no
            ' main name.
            If name2 = str Then
                My.Computer.FileSystem.WriteAllText(".\main.txt", "", False, System.Text.Encoding.Default)
                str = ""
            End If
            ComboBox1.Text = str  'メインファイル表示

            ListBox1.Items.Clear()
            For Each filepath In My.Computer.FileSystem.GetFiles(path1, FileIO.SearchOption.SearchTopLevelOnly, "*BPData.csv")
                indxBPData = filepath.IndexOf("BPData")

                indxSeparator = filepath.LastIndexOfAny("\/".ToCharArray())
                fileName = filepath.Remove(0, indxSeparator + 1)
                personName = fileName.Remove(indxBPData - indxSeparator - 1)
                ListBox1.Items.Add(personName)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Marks the ListBox1 selection as the main record by replacing the content of main.txt with
    ''' ListBox1.Text. With nothing selected that text is "", which empties main.txt.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        name2 = ListBox1.SelectedItem
        My.Computer.FileSystem.WriteAllText(".\main.txt", ListBox1.Text, False, System.Text.Encoding.Default)
        MessageBox.Show(name2 + "をメインファイルに設定しました", "変更", MessageBoxButtons.OK)
        LoadData()

        LoadData()
        Dim filepath As String
        filepath = ".\main.txt"
        Dim indxBPData As Integer
        Dim indxSeparator As Integer
        Dim fileName As String
        Dim personName As String
        Dim path1 As String = "."
        ComboBox1.Items.Clear() '上書きされるのを防ぐ
        For Each fi As String In My.Computer.FileSystem.GetFiles(path1, FileIO.SearchOption.SearchTopLevelOnly, "*BPData.csv")
            filepath = fi
            indxBPData = filepath.IndexOf("BPData")

            indxSeparator = filepath.LastIndexOfAny("\/".ToCharArray())
            fileName = filepath.Remove(0, indxSeparator + 1)
            personName = fileName.Remove(indxBPData - indxSeparator - 1)
            ComboBox1.Items.Add(personName)
            'という所から、「BPデータ」までの位置を数える。
            'その位置の数字に応じて、抜き出されたもの(fileName)から「BPデータ」以降を消す。
        Next
        ' Reads back the name just written, so ComboBox1 shows the new main record.
        Dim sr As New System.IO.StreamReader(".\main.txt", System.Text.Encoding.Default)
        Dim str As String = sr.ReadLine()
        sr.close()
        ComboBox1.Text = str  'メインファイル表示
        ListBox1.Items.Clear()
        For Each fi As String In My.Computer.FileSystem.GetFiles(path1, FileIO.SearchOption.SearchTopLevelOnly, "*BPData.csv")
            filepath = fi
            indxBPData = filepath.IndexOf("BPData")

            indxSeparator = filepath.LastIndexOfAny("\/".ToCharArray())
            fileName = filepath.Remove(0, indxSeparator + 1)
            personName = fileName.Remove(indxBPData - indxSeparator - 1)
            ListBox1.Items.Add(personName)
        Next
    End Sub

    ''' <summary>
    ''' Writes the current ListBox1 text to member.txt, replacing its content, then closes the form.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim fpath As String = ".\member.txt"

        My.Computer.FileSystem.WriteAllText(fpath, ListBox1.Text, False, System.Text.Encoding.Default)

        Me.Close()
    End Sub

    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click

    End Sub

    Private Sub Label27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label27.Click

    End Sub

    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click

    End Sub

    Private Sub Label32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label34.Click

    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Only when the dialog closes with OK is the colour stored, LoadData run and the form shown.
    ''' </summary>
    Private Sub Button1_Click_5(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'ColorDialogダイアログを表示し、[OK]がクリックされたか調べる
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            '選択された色を取得する
            stcolor = ColorDialog1.Color
            LoadData()
            Show()
        End If
    End Sub

    ''' <summary>
    ''' One handler for all eight track bars, so both previews are recomputed whichever bar moved.
    ''' TrackBar1–4 give alpha, red, green and blue for PictureBox4, and TrackBar5–8 give them for
    ''' PictureBox5. Color.FromArgb throws ArgumentException for any value outside 0–255.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll, TrackBar3.Scroll, TrackBar2.Scroll, TrackBar1.Scroll, TrackBar5.Scroll, TrackBar6.Scroll, TrackBar7.Scroll, TrackBar8.Scroll
        PictureBox4.BackColor = Color.FromArgb(TrackBar1.Value, TrackBar2.Value, TrackBar3.Value, TrackBar4.Value)
        PictureBox5.BackColor = Color.FromArgb(TrackBar5.Value, TrackBar6.Value, TrackBar7.Value, TrackBar8.Value)
        ' These labels mirror the bar values, and Button6 saves from the labels rather than the
        ' bars, so they must be updated on every scroll.
        Label35.Text = TrackBar1.Value
        Label36.Text = TrackBar2.Value
        Label37.Text = TrackBar3.Value
        Label38.Text = TrackBar4.Value
        Label39.Text = TrackBar5.Value
        Label40.Text = TrackBar6.Value
        Label41.Text = TrackBar7.Value
        Label42.Text = TrackBar8.Value

    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Click

    End Sub

    ''' <summary>
    ''' Saves one line of nine comma-separated fields to setting.doc: the eight ARGB components in
    ''' label order, then the font name from Label48. An example is
    ''' "255,0,128,255,128,255,255,255,&lt;font name&gt;". A failed write is swallowed and no
    ''' message appears.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            Dim saves As String
            saves = Label35.Text + "," + Label36.Text + "," + Label37.Text + "," + Label38.Text + "," + Label39.Text + "," + Label40.Text + "," + Label41.Text + "," + Label42.Text + "," + Label48.Text
            My.Computer.FileSystem.WriteAllText("setting.doc", saves, False, System.Text.Encoding.Default)
            MessageBox.Show("変更しました")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label38.Click

    End Sub

    ''' <summary>
    ''' Applies the chosen font family at 16 points to the Label47 preview when it supports the
    ''' Regular style. Only then is the name copied to Label48, which is the value Button6 saves.
    ''' The FontFamily constructor throws ArgumentException for a name that is not an installed
    ''' family.
    ''' </summary>
    Public Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Dim font1 As New FontFamily(ListBox2.Text)

        '調査中のフォントファミリを指定したフォントスタイルで使用できるかどうか
        If font1.IsStyleAvailable(FontStyle.Regular) Then
            '使用できる場合は、そのスタイルで使用するフォントに設定する
            Label47.Font = New Font(font1, 16)
            Label48.Text = ListBox2.Text
        End If
    End Sub

    ''' <summary>
    ''' Loads setting.doc back. Each line is split at commas, the nine fields go into the labels,
    ''' the first eight are parsed into the track bars, both previews are repainted, ListBox2 is
    ''' filled with the installed families and the saved font is selected.
    ''' </summary>
    Private Sub Button1_Click_6(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim reader As New System.IO.StreamReader("setting.doc", System.Text.Encoding.Default)
        Dim tex As String

        Dim columnAlpha As Integer
        Dim columnRed As Integer
        Dim columnGreen As Integer
        Dim columnBlue As Integer
        Dim bandAlpha As Integer
        Dim bandRed As Integer
        Dim bandGreen As Integer
        Dim bandBlue As Integer

        ' Any parse, range or index error jumps to the empty Catch and keeps what was already
        ' assigned. For example, a line with only eight fields fills Label35–42 and then stops at
        ' linecc(8).
        Try
            While reader.EndOfStream = False
                tex = reader.ReadLine()
                linecc = tex.Split(",")
                Label35.Text = linecc(0)
                Label36.Text = linecc(1)
                Label37.Text = linecc(2)
                Label38.Text = linecc(3)
                Label39.Text = linecc(4)
                Label40.Text = linecc(5)
                Label41.Text = linecc(6)
                Label42.Text = linecc(7)
                Label48.Text = linecc(8)

                ' Label35 was just set from linecc(0), so this parses the same text as the other
                ' fields use directly.
                columnAlpha = Integer.Parse(Label35.Text)
                columnRed = Integer.Parse(linecc(1))
                columnGreen = Integer.Parse(linecc(2))
                columnBlue = Integer.Parse(linecc(3))
                bandAlpha = Integer.Parse(linecc(4))
                bandRed = Integer.Parse(linecc(5))
                bandGreen = Integer.Parse(linecc(6))
                bandBlue = Integer.Parse(linecc(7))

                ' The Value setter throws ArgumentOutOfRangeException for numbers outside the
                ' bar's Minimum–Maximum, which ends the load through the Catch.
                TrackBar1.Value = columnAlpha
                TrackBar2.Value = columnRed
                TrackBar3.Value = columnGreen
                TrackBar4.Value = columnBlue
                TrackBar5.Value = bandAlpha
                TrackBar6.Value = bandRed
                TrackBar7.Value = bandGreen
                TrackBar8.Value = bandBlue

                ' Setting Value in code does not raise Scroll, so the previews are repainted here
                ' explicitly.
                PictureBox4.BackColor = Color.FromArgb(TrackBar1.Value, TrackBar2.Value, TrackBar3.Value, TrackBar4.Value)
                PictureBox5.BackColor = Color.FromArgb(TrackBar5.Value, TrackBar6.Value, TrackBar7.Value, TrackBar8.Value)

                Dim new_font As System.Drawing.FontFamily
                ' FontFamily.Families lists the installed families; they are added once for every
                ' line read from the file.
                For Each new_font In System.Drawing.FontFamily.Families()

                    'フォント名を列挙する
                    ListBox2.Items.Add(new_font.Name)
                Next
                ' Selecting the saved name raises ListBox2_SelectedIndexChanged, which applies the
                ' preview font and rewrites Label48 with the same name.
                ListBox2.SelectedItem = Label48.Text


            End While

        Catch ex As Exception

        End Try
        ' The StreamReader is created before the Try, so a missing setting.doc raises from this
        ' handler, while a reader that was opened is always closed here.
        reader.Close()
    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click

    End Sub

    ''' <summary>
    ''' Copies the selected record to a new name made of the old name plus a date suffix, for
    ''' example "Abc" copied on 2026/11/1 becomes "Abc261101BPData.csv".
    ''' </summary>
    Private Sub Button5_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        '選択する
        name2 = ListBox1.SelectedItem
        Dim newfile2 As String = ".\" + name2 + "BPData.csv"

        If ListBox1.SelectedIndex = -1 Then
            MessageBox.Show("コピーする名前を選んでください", "エラー", MessageBoxButtons.OK)
        Else
            Dim result As DialogResult = MessageBox.Show(name2 + "をコピーします", "コピーの作成", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button2)
            If result <> DialogResult.OK Then Exit Sub

            ' The copy's suffix is year, month and day, month and day padded to two digits, with
            ' the first two year digits removed: 2026/1/11 gives 260111 and 2026/11/1 gives 261101.
            Dim dt As Date = Date.Now
            Dim yearMonthDay As String = dt.Year.ToString + dt.Month.ToString("00") + dt.Day.ToString("00")
            Dim suffix As String = yearMonthDay.Remove(0, 2)
            Dim newfile3 As String = ".\" + name2 & suffix & "BPData.csv"
            Dim copyName As String = name2 & suffix
            ' The overwrite flag True means a second copy of the same record on the same day
            ' replaces the first one.
            System.IO.File.Copy(newfile2, newfile3, True)
            LoadData()

            MessageBox.Show(name2 + "のコピーとして" & copyName & "を作成しました", "コピー", MessageBoxButtons.OK)
            Dim filepath As String
            filepath = ".\main.txt"
            Dim indxBPData As Integer
            Dim indxSeparator As Integer
            Dim fileName As String
            Dim personName As String

            Dim path1 As String = "."


            ComboBox1.Items.Clear() '上書きされるのを防ぐ
            For Each filepath In My.Computer.FileSystem.GetFiles(path1, FileIO.SearchOption.SearchTopLevelOnly, "*BPData.csv")
                indxBPData = filepath.IndexOf("BPData")

                indxSeparator = filepath.LastIndexOfAny("\/".ToCharArray())
                fileName = filepath.Remove(0, indxSeparator + 1)
                personName = fileName.Remove(indxBPData - indxSeparator - 1)
                ComboBox1.Items.Add(personName)
            Next

            Dim sr As New System.IO.StreamReader(".\main.txt", System.Text.Encoding.Default)
            Dim str As String = sr.ReadLine()
            sr.close()
            ' If the source was the main record, main.txt now names the copy; the original file
            ' stays but is no longer main.
            If name2 = str Then
                My.Computer.FileSystem.WriteAllText(".\main.txt", copyName, False, System.Text.Encoding.Default)
                str = copyName
            End If
            ComboBox1.Text = str  'メインファイル表示

            ListBox1.Items.Clear()
            For Each filepath In My.Computer.FileSystem.GetFiles(path1, FileIO.SearchOption.SearchTopLevelOnly, "*BPData.csv")
                indxBPData = filepath.IndexOf("BPData")

                indxSeparator = filepath.LastIndexOfAny("\/".ToCharArray())
                fileName = filepath.Remove(0, indxSeparator + 1)
                personName = fileName.Remove(indxBPData - indxSeparator - 1)
                ListBox1.Items.Add(personName)
            Next

            ' Cleared for the next name entry, as in the create and rename handlers.
            TextBox1.Clear()
        End If
    End Sub
End Class
