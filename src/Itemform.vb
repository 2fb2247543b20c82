' Shows and edits one day's record for one person: a decimal weight, six integer readings and a
' free-text remark, kept as comma-separated rows in a file named after the person plus BPData.csv.
' Loading lists every person with such a file, takes the current person from the first line of
' main.txt, and then runs lock. lock reloads the row for the calendar's selected date whenever
' that date changes, and also runs at the end of Load. The OK button is disabled while the date
' already has a row, and the matched row's values and position are kept in form fields.
Imports System.IO
Imports System.Text

Public Class Itemform
    ''' <summary>
    ''' m1 to m8 hold, as strings, the eight values of the last row that matched the selected date;
    ''' they are set by lock and not cleared between dates.
    ''' </summary>
    Dim m1, m2, m3, m4, m5, m6, m7, m8 As String
    ''' <summary>
    ''' okk is 1 once a row for the selected date is found; rro counts rows read and rrok keeps the
    ''' zero-based index of the matching row.
    ''' </summary>
    Dim rro, okk, rrok As Integer
    Private Sub buttonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOK.Click
        ' Blank boxes are turned into 0 before closing, the reverse of the constructor's
        ' 0-to-blank mapping, so an empty entry and a zero mean the same thing. The remark box is
        ' left as typed.
        If bodyWeight.Text = "" Then
            bodyWeight.Text = "0"
        End If
        If SBPAM.Text = "" Then
            SBPAM.Text = "0"
        End If
        If DBPAM.Text = "" Then
            DBPAM.Text = "0"
        End If
        If HRAM.Text = "" Then
            HRAM.Text = "0"
        End If
        If SBPPM.Text = "" Then
            SBPPM.Text = "0"
        End If
        If DBPPM.Text = "" Then
            DBPPM.Text = "0"
        End If
        If HRPM.Text = "" Then
            HRPM.Text = "0"
        End If
        Me.Close()
    End Sub

    Private Sub buttonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCancel.Click
        Me.Close()
    End Sub
    Private Sub Itemform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim path As String                  '// ファイル名（フルパス）
        Dim indxBPData As Integer         '// 検索文字位置
        Dim settingExists As Boolean
        Dim counter As System.DateTime      'カウンター計算用日時
        Dim today As System.DateTime        '今日の日時
        Dim yen As System.TimeSpan          '差額計算用日時
        Dim d As Integer
        Dim indxSeparator As Integer
        settingExists = My.Computer.FileSystem.FileExists("setting.doc")
        d = 0
        today = System.DateTime.Now         'sysdateから取得
        counter = #3/3/2012#
        yen = counter - today               'その差額をyenに。
        d = yen.Days                        '差額（日数）をdに
        Dim objStreamReader As Object
        Dim oneLine As String
        Dim result() As String
        Dim fname As String
        Dim fname1 As String
        Dim personName As String
        fname1 = "."
        ComboBox1.Items.Clear()
        Dim fileName As String
        For Each path In My.Computer.FileSystem.GetFiles( _
        fname1, _
        Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*BPData.csv")
            ' The search path is relative, for example .\sub\abcBPData.csv, and LastIndexOfAny
            ' accepts either slash, so fileName is abcBPData.csv and both indexes count from the
            ' start of the full path.
            indxBPData = path.IndexOf("BPData")
            indxSeparator = path.LastIndexOfAny("\/".ToCharArray())
            fileName = path.Remove(0, indxSeparator + 1)
            ' indxBPData - indxSeparator - 1 is where BPData starts inside the file name, so only
            ' the prefix is kept; abcBPData.csv gives abc. Only files ending in BPData.csv are
            ' listed, so IndexOf always finds it.
            personName = fileName.Remove(indxBPData - indxSeparator - 1)
            ComboBox1.Items.Add(personName)

        Next
        ' main.txt must exist in the working directory or the StreamReader constructor throws and
        ' Load stops here; the reader is declared As Object, so ReadLine and close are late-bound.
        objStreamReader = New StreamReader(".\main.txt", System.Text.Encoding.Default)
        oneLine = objStreamReader.ReadLine
        objStreamReader.close()
        ComboBox1.Text = oneLine
        ListBox1.Items.Clear()
        ' The same scan is repeated to fill ListBox1 with the same names in the same order as
        ' ComboBox1.
        For Each path In My.Computer.FileSystem.GetFiles( _
        fname1, _
        Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*BPData.csv")
            indxBPData = path.IndexOf("BPData")
            indxSeparator = path.LastIndexOfAny("\/".ToCharArray())
            fileName = path.Remove(0, indxSeparator + 1)
            personName = fileName.Remove(indxBPData - indxSeparator - 1)
            ListBox1.Items.Add(personName)

        Next
        ' lock runs last and blanks every input box, so values passed to the parameterised
        ' constructor stay visible only where the file has no row for the date.
        [lock]()
    End Sub
    ''' <summary>
    ''' A value of 0 is shown as an empty box rather than 0.
    ''' </summary>
    Public Sub New(ByVal nowDate As DateTime, ByVal BW As Double, ByVal SBPAM1 As Integer, ByVal DBPAM1 As Integer, ByVal HRAM1 As Integer, ByVal SBPPM1 As Integer, ByVal DBPPM1 As Integer, ByVal HRPM1 As Integer, ByVal remarks As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        MonthCalendar1.SetDate(nowDate)

        If BW = 0 Then
            bodyWeight.Text = ""
        Else
            bodyWeight.Text = BW.ToString
        End If
        If SBPAM1 = 0 Then
            SBPAM.Text = ""
        Else
            SBPAM.Text = SBPAM1.ToString
        End If
        If DBPAM1 = 0 Then
            DBPAM.Text = ""
        Else
            DBPAM.Text = DBPAM1.ToString
        End If
        If HRAM1 = 0 Then
            HRAM.Text = ""
        Else
            HRAM.Text = HRAM1.ToString
        End If
        If SBPPM1 = 0 Then
            SBPPM.Text = ""
        Else
            SBPPM.Text = SBPPM1.ToString
        End If
        If DBPPM1 = 0 Then
            DBPPM.Text = ""
        Else
            DBPPM.Text = DBPPM1.ToString
        End If
        If HRPM1 = 0 Then
            HRPM.Text = ""
        Else
            HRPM.Text = HRPM1.ToString
        End If
        TextBox.Text = remarks
    End Sub
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' With no data passed in, the calendar starts on today's date.
        MonthCalendar1.SetDate(DateTime.Today)
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox.TextChanged

    End Sub
    Private Sub HRPM_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles HRPM.MaskInputRejected

    End Sub

    Private Sub bodyWeight_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles bodyWeight.MaskInputRejected

    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' Every change of the selected date reloads that date's row and recomputes whether OK is
        ' allowed.
        [lock]()
    End Sub

    Private Sub [lock]()
        Dim fileName As String
        Dim rtxt As String
        Label9.Text = ""
        bodyWeight.Text = ""
        SBPAM.Text = ""
        DBPAM.Text = ""
        HRAM.Text = ""
        SBPPM.Text = ""
        DBPPM.Text = ""
        HRPM.Text = ""
        TextBox.Text = ""
        okk = 0
        ' Label10 supplies the person's name. The file is opened only in the working directory,
        ' even though Load searches subdirectories for names.
        rtxt = Label10.Text
        fileName = rtxt & "BPData.csv"
        Dim cal As System.Globalization.JapaneseCalendar = New System.Globalization.JapaneseCalendar()
        Dim ci As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ja-JP")

        ci.DateTimeFormat.Calendar = cal
        ' With the Japanese calendar, gg gives the era name and yy the two-digit year within that
        ' era, so the year shown is counted from the era's start.
        TextBox2.Text = MonthCalendar1.SelectionEnd.ToString("ggyy年M月d日(ddd)", ci)
        Dim delimStr As String = ","                  '区切り文字
        Dim delimiter() As Char = delimStr.ToCharArray()
        Dim exists As Boolean
        Dim result() As String
        exists = My.Computer.FileSystem.FileExists(fileName)
        okk = 0
        If exists = True Then
            Using objStreamReader As New System.IO.StreamReader(fileName, System.Text.Encoding.Default)
                rro = 0
                Do While objStreamReader.EndOfStream = False
                    Dim oneLine As String = objStreamReader.ReadLine

                    ' The limit of 9 keeps any commas after the eighth field inside result(8), so
                    ' a remark may contain commas. A matching row with fewer than nine fields
                    ' throws IndexOutOfRangeException below.
                    result = oneLine.Split(delimiter, 9)
                    ' The dates are compared as strings, so the first column must be written
                    ' exactly in the current culture's short date format for a row to match.
                    If MonthCalendar1.SelectionEnd.ToShortDateString = result(0) Then
                        okk = 1
                        ' A zero leaves the box blank, matching the constructor's treatment of 0.
                        ' Each box is reset to black regular 12-point text when it is filled.
                        If Double.Parse(result(1)) <> 0 Then
                            bodyWeight.ForeColor = Color.Black
                            bodyWeight.Font = New System.Drawing.Font("MS UI Gothic", 12, FontStyle.Regular)
                            bodyWeight.Text = Double.Parse(result(1))
                            m1 = Double.Parse(result(1))
                        End If
                        If Double.Parse(result(2)) <> 0 Then
                            SBPAM.ForeColor = Color.Black
                            SBPAM.Font = New System.Drawing.Font("MS UI Gothic", 12, FontStyle.Regular)
                            ' The zero test parses as Double, but display uses Integer.Parse. A
                            ' value such as 120.5 passes the test and then throws FormatException
                            ' here.
                            SBPAM.Text = Integer.Parse(result(2))
                            m2 = Integer.Parse(result(2))
                        End If
                        If Double.Parse(result(3)) <> 0 Then
                            DBPAM.ForeColor = Color.Black
                            DBPAM.Font = New System.Drawing.Font("MS UI Gothic", 12, FontStyle.Regular)
                            DBPAM.Text = Integer.Parse(result(3))
                            m3 = Integer.Parse(result(3))
                        End If
                        If Double.Parse(result(4)) <> 0 Then
                            HRAM.ForeColor = Color.Black
                            HRAM.Font = New System.Drawing.Font("MS UI Gothic", 12, FontStyle.Regular)
                            HRAM.Text = Integer.Parse(result(4))
                            m4 = Integer.Parse(result(4))
                        End If
                        If Double.Parse(result(5)) <> 0 Then
                            SBPPM.ForeColor = Color.Black
                            SBPPM.Font = New System.Drawing.Font("MS UI Gothic", 12, FontStyle.Regular)
                            SBPPM.Text = Integer.Parse(result(5))
                            m5 = Integer.Parse(result(5))
                        End If
                        If Double.Parse(result(6)) <> 0 Then
                            DBPPM.ForeColor = Color.Black
                            DBPPM.Font = New System.Drawing.Font("MS UI Gothic", 12, FontStyle.Regular)
                            DBPPM.Text = Integer.Parse(result(6))
                            m6 = Integer.Parse(result(6))
                        End If
                        If Double.Parse(result(7)) <> 0 Then
                            HRPM.ForeColor = Color.Black
                            HRPM.Font = New System.Drawing.Font("MS UI Gothic", 12, FontStyle.Regular)
                            HRPM.Text = Integer.Parse(result(7))
                            m7 = Integer.Parse(result(7))
                        End If
                        TextBox.ForeColor = Color.Black
                        TextBox.Font = New System.Drawing.Font("MS UI Gothic", 12, FontStyle.Regular)
                        TextBox.Text = result(8)
                        m8 = result(8)
                        ' Later matching rows overwrite earlier ones, so with duplicate dates the
                        ' boxes, m1 to m8 and rrok all reflect the last match.
                        rrok = rro
                    Else
                        Label9.Text = ""
                    End If
                    rro = rro + 1
                Loop

            End Using
            ' These lines run only when the file exists. If the file is missing, buttonOK keeps
            ' whatever Enabled state it already had.
            If okk = 0 Then
                buttonOK.Enabled = True
            Else
                buttonOK.Enabled = False
                Label9.Text = "既に登録済みの日付です。「変更」ボタンをご使用ください。"
            End If
        End If


    End Sub
End Class
