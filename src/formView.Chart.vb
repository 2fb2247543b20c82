' Draws a one-month chart of weight (kg), paired pressure readings (mmHg) and per-minute rates on
' the form and on PictureBox1, and fills the summary labels with averages. The single Paint
' handler reads BPData.csv from the folder in path2 and keeps at most one row per day for the 31
' days ending at the earlier of today and dt3. It stores each day's seven numeric fields in a
' day-indexed table and averages each field into a label. It then builds newest-first point lists
' per series and draws filled bands, lines, marks, weights, day numbers, grid lines and coloured
' bands whose colours come from the TrackBar controls. Nothing is cached between paints, so every
' repaint rereads the file.
Imports System.IO

Partial Public Class formView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prefix joined directly to "BPData.csv" with no separator added, so when it names a folder it
    ''' must end with a path separator.
    ''' </summary>
    Private path2 As String

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' The values go to Color.FromArgb in alpha, red, green, blue order: TrackBar1 to TrackBar4 for
    ''' the column stripes and TrackBar5 to TrackBar8 for the band lines. Each value must lie in 0
    ''' to 255, or Color.FromArgb throws.
    ''' </summary>
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' Its text is read as a font family name for the chart text and the labels.
    ''' </summary>
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents TrackBar5 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar6 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar7 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar8 As System.Windows.Forms.TrackBar
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label

    ''' <summary>
    ''' Handles Paint for both the form and PictureBox1 and draws with whichever Graphics raised the
    ''' event. Every coordinate is a fixed pixel value; the plot spans roughly x 35 to 995 and y 20
    ''' to 420.
    ''' </summary>
    Public Sub formView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint, PictureBox1.Paint

        Dim g As Graphics = e.Graphics   ''Graphicsオブジェクトの作成

        Dim p As New Pen(Color.Black)
        Dim p11 As New Pen(Color.Red, 2)
        Dim p4 As New Pen(Color.Gray)               'マスメモリ灰色
        p4.DashStyle = Drawing2D.DashStyle.DashDot
        Dim p9 As New Pen(Color.Black)
        Dim p13 As New Pen(Color.Blue)

        Dim aa11 As Integer

        Dim dt4 As Date   'データを取り出して使う期間の計算用に使用
        Dim date2 As Date

        ' Horizontal shift added to every x coordinate; -10 moves the whole chart 10 px left.
        aa11 = -10

        date2 = Date.Today
        ' dt4 becomes the day after the earlier of today and dt3, so rows dated that earlier day
        ' get offset 0 below. With dt3 two days ahead of today, for example, rows dated today map
        ' to 0 and rows dated 30 days before today map to 30.
        If (date2 >= dt3) Then      '当日の日付がデータ入力最大日より未来なら
            dt4 = dt3.AddDays(1)    'データの入った最大日より+1の日
        ElseIf date2 < dt3 Then    '当日の日付がデータ入力最大日より過去なら
            dt4 = Date.Today.AddDays(1)
        End If

        Label8.Text = dt3.ToLongDateString & "までの1ヶ月間のデータです"

        Dim path As String
        path = path2 + "BPData.csv"
        Dim sp As String = ","
        Dim strary() As Char = sp.ToCharArray()
        'BPDataの読み込み
        Dim fss As Boolean = My.Computer.FileSystem.FileExists(path)
        Dim p5 As Integer = 1

        Dim line As String
        Dim maxdata(30, 7) As Integer
        Dim values As String
        values = " "
        Dim values2 As String
        values2 = " "
        Dim values3 As String
        values3 = " "
        ' Indexed by days back from the window's last day (0 to 30). Column 0 holds that offset
        ' and columns 1 to 7 hold the row's seven numeric fields. A 0 means no reading, because
        ' every later step skips values that are not positive.
        Dim data_m(30, 7) As Integer
        ' Only column 1 is used; it keeps the raw date text of the row stored for each day.
        Dim data_kanji(30, 1) As String
        Dim data_p(30) As Integer
        Dim data_a1(30) As Integer
        Dim data_t(30) As Integer
        Dim data_a2(30) As Integer
        Dim data_b(30) As Integer
        Dim data_n(30) As Integer
        Dim data_i(30) As Integer

        ''BPDataからグラフ用のデータの読み込み
        If fss = True Then
            Dim sr As System.IO.StreamReader
            sr = New System.IO.StreamReader(path, System.Text.Encoding.Default)
            Using sr
                ' Each line needs a date that Date.Parse accepts in field 0 and at least eight
                ' fields. Otherwise the exception escapes the Paint handler.
                While sr.Peek() >= 0
                    line = sr.ReadLine()
                    Dim word() As String = line.Split(strary)
                    Dim timess As TimeSpan = dt4.Subtract(Date.Parse(word(0)))
                    ' Subtracting 1 gives the earlier-of-today-and-dt3 day offset 0, because that
                    ' day lies one day before dt4 and so has Days = 1. Rows outside 0 to 30 are
                    ' dropped, and a later row for the same day overwrites an earlier one.
                    Dim new_times As Integer = timess.Days - 1
                    values3 = values & "," & CStr(new_times)
                    values = values3
                    If (0 <= new_times) And (new_times <= 30) Then
                        data_m(new_times, 0) = new_times
                        ' The string fields are converted to Integer on assignment. Fractional
                        ' text is rounded to a whole number, and non-numeric text throws.
                        data_m(new_times, 1) = word(1)
                        data_m(new_times, 2) = word(2)
                        data_m(new_times, 3) = word(3)
                        data_m(new_times, 4) = word(4)
                        data_m(new_times, 5) = word(5)
                        data_m(new_times, 6) = word(6)
                        data_m(new_times, 7) = word(7)
                        data_kanji(new_times, 1) = word(0)
                    End If
                End While
            End Using
        End If

        Dim max1 As Integer = 0
        Dim max2 As Integer = 0
        Dim max11 As Integer = 0
        Dim max22 As Integer = 0
        Dim max_1 As Integer = 0
        Dim start As Integer = 0
        Dim number As Integer = 0
        Dim total1 As Integer = 0
        Dim total2 As Integer = 0

        total1 = 0
        total2 = 0
        ' Each average counts only positive entries, so days without a row and zero fields are
        ' excluded. For example, weights 65 and 64 on two days give 129 / 2 = 64.5.
        For i = 0 To 30
            If (data_m(i, 1) > 0) Then
                total1 = total1 + data_m(i, 1)
                total2 = total2 + 1
            End If
        Next
        If total2 = 0 Then
            Label14.Text = "--- kg"
        Else
            Dim avarage1 As Double
            ' Format returns text such as "64.5", which is converted back to Double and then
            ' turned into text again for the label.
            avarage1 = Format(CDbl(total1) / total2, "#.##")
            Label14.Text = avarage1 & "kg"
        End If

        max2 = 0
        max22 = 0
        For i = 0 To 30
            If (data_m(i, 2) > 0) Then
                max22 = max22 + data_m(i, 2)
                max2 = max2 + 1
            End If
        Next
        If max2 = 0 Then
            values = "---"
        Else
            Dim avarage2 As Integer
            ' CInt rounds halves to even, so a sum of 245 over 2 readings shows 122, not 123.
            avarage2 = CInt(max22 / max2)
            values = CStr(avarage2)
        End If


        Dim number_max As Integer = 0
        Dim total_max As Integer = 0
        total_max = 0
        number_max = 0
        For j = 0 To 30
            If (data_m(j, 3) > 0) Then
                total_max = total_max + data_m(j, 3)
                number_max = number_max + 1
            End If
        Next
        If number_max = 0 Then
            values2 = "---"
        Else
            Dim avarage As Integer
            avarage = CInt(total_max / number_max)
            values2 = CStr(avarage)
        End If

        ' Shows the averages of fields 2 and 3 as one pair; Label10 below pairs fields 5 and 6 the
        ' same way.
        Label7.Text = values & "/" & values2 & "mmHg"

        max11 = 0
        max1 = 0
        For i = 0 To 30
            If (data_m(i, 4) > 0) Then
                max11 = max11 + data_m(i, 4)
                max1 = max1 + 1
            End If
        Next
        If max1 = 0 Then
            Label9.Text = "--- /分"
        Else
            Dim avarage1 As Integer
            avarage1 = CInt(max11 / max1)
            Label9.Text = CStr(avarage1) & "/分"
        End If

        Dim number_min As Integer = 0
        Dim total_min As Integer = 0
        total_min = 0
        number_min = 0
        For j = 0 To 30
            If (data_m(j, 5) > 0) Then
                total_min = total_min + data_m(j, 5)
                number_min = number_min + 1
            End If
        Next
        ' Only positive values are summed, so a zero sum means there were no readings, just as
        ' number_min = 0 would.
        If total_min = 0 Then
            values2 = "---"
        Else

            Dim avarage As Integer
            avarage = CInt(total_min / number_min)
            values2 = CStr(avarage)
        End If

        max_1 = 0
        number = 0
        For i = 0 To 30
            If (data_m(i, 6) > 0) Then
                max_1 = max_1 + data_m(i, 6)
                number = number + 1
            End If
        Next
        If number = 0 Then
            values3 = "---"
        Else
            Dim avarage1 As Integer
            avarage1 = CInt(max_1 / number)
            values3 = CStr(avarage1)
        End If

        Label10.Text = values2 & "/" & values3 & "mmHg"

        number = 0
        max_1 = 0
        For i = 0 To 30
            If (data_m(i, 7) > 0) Then
                max_1 = max_1 + data_m(i, 7)
                number = number + 1
            End If
        Next
        If number = 0 Then
            Label12.Text = "--- /分"
        Else
            Dim avarage1 As Integer
            avarage1 = CInt(max_1 / number)
            Label12.Text = CStr(avarage1) & "/分"
        End If

        ''体重のデータ格納
        For i = 0 To 30
            If (data_m(i, 1) > 0) Then
                maxdata(start, 0) = data_m(i, 0)
                maxdata(start, 1) = data_m(i, 1)
                values3 = values3 & "," & CStr(maxdata(start, 0)) & ",," & CStr(maxdata(start, 1))
                start = start + 1
            End If
        Next
        ''血圧のデータ格納
        Dim data_a(62, 7) As Integer
        Dim number_m As Integer = 0
        max11 = 0
        max1 = 0
        max_1 = 0
        Dim data_old As Integer = 0
        number_min = 0
        For i = 0 To 30
            If data_m(i, 5) > 0 Then
                data_a(number_m, 0) = data_m(i, 0) * 2
                data_a(number_m, 2) = data_m(i, 5)
                data_a(number_m, 3) = 0
                number_m = number_m + 1
            End If
            If (data_m(i, 2) > 0) Then
                data_a(number_m, 0) = (data_m(i, 0) * 2 + 1)
                data_a(number_m, 2) = data_m(i, 2)
                data_a(number_m, 3) = 1
                number_m = number_m + 1
            End If
        Next

        ''文字の大きさの設定
        Dim x_font As Font = New Font("MS UI Gothic", 12)
        Dim x_font2 As Font = New Font("MS UI Gothic", 8)
        Dim x_font3 As Font = New Font("MS UI Gothic", 12)
        Dim x_font4 As Font = New Font("MS UI Gothic", 8)
        Dim nFamily As Drawing.FontFamily
        ' If the family name is not installed, the FontFamily constructor throws. The empty Catch
        ' then keeps the MS UI Gothic chart fonts and leaves every label's current font unchanged.
        Try
            nFamily = New Drawing.FontFamily(ListBox2.Text)
            If (nFamily.IsStyleAvailable(Drawing.FontStyle.Regular)) Then
                x_font3 = New Drawing.Font(nFamily, 12)
                x_font4 = New Drawing.Font(nFamily, 8)
            End If
            Label26.Font = New Drawing.Font(nFamily, 12)
            Label21.Font = New Drawing.Font(nFamily, 9)
            Label15.Font = New Drawing.Font(nFamily, 9)
            Label23.Font = New Drawing.Font(nFamily, 9)
            Label16.Font = New Drawing.Font(nFamily, 9)
            Label24.Font = New Drawing.Font(nFamily, 9)
            Label25.Font = New Drawing.Font(nFamily, 9)
            Label52.Font = New Drawing.Font(nFamily, 9)
            Label53.Font = New Drawing.Font(nFamily, 9)
            Label22.Font = New Drawing.Font(nFamily, 9)
            Label7.Font = New Drawing.Font(nFamily, 12)
            Label8.Font = New Drawing.Font(nFamily, 12)
            Label9.Font = New Drawing.Font(nFamily, 12)
            Label10.Font = New Drawing.Font(nFamily, 12)
            Label12.Font = New Drawing.Font(nFamily, 12)
            Label14.Font = New Drawing.Font(nFamily, 12)

            Label4.Font = New Drawing.Font(nFamily, 12)
            Label6.Font = New Drawing.Font(nFamily, 12)
            Label1.Font = New Drawing.Font(nFamily, 12)
            Label2.Font = New Drawing.Font(nFamily, 12)
            Label3.Font = New Drawing.Font(nFamily, 12)
        Catch ex As Exception
        End Try

        ''グラフの作成用データ 血圧の上低を表示
        For i = 0 To number_m - 2
            Dim hBrush As New SolidBrush(Color.Pink)

            Dim tPointArray As Point()
            ' x = (60 - slot) * 15 + 58 after the shift: slot 0 maps to 958 and slot 61 to 43, so
            ' field 2 sits 15 px left of field 5 on the same day. y = 400 - (value - 50) * 2, so
            ' 120 maps to 260.
            Dim hPoint1 As New Point(((60 - data_a(i, 0)) * 15 + 50 + 18) + aa11, 420 - ((data_a(i, 2) - 50) * 2) - 20)
            Dim hPoint2 As New Point(((60 - data_a(i + 1, 0)) * 15 + 50 + 18) + aa11, 420 - ((data_a(i + 1, 2) - 50) * 2) - 20)
            Dim hPoint3 As New Point(((60 - data_a(i + 1, 0)) * 15 + 50 + 18) + aa11, 420)
            Dim hPoint4 As New Point(((60 - data_a(i, 0)) * 15 + 50 + 18) + aa11, 420)
            tPointArray = {hPoint1, hPoint2, hPoint3, hPoint4}


            '点列を基に図形を塗りつぶす
            e.Graphics.FillPolygon(hBrush, tPointArray)
            g.DrawLine(p11, ((60 - data_a(i, 0)) * 15 + 50 + 18) + aa11, 420 - ((data_a(i, 2) - 50) * 2) - 20, ((60 - data_a(i + 1, 0)) * 15 + 50 + 18) + aa11, 420 - ((data_a(i + 1, 2) - 50) * 2) - 20)
            ' Flag 0 entries (field 5) get a diamond and flag 1 entries (field 2) a square, offset
            ' 6 px left and 4 px up so the glyph centres on the point.
            If data_a(i, 3) = 0 Then
                g.DrawString("◆", x_font2, Brushes.Red, (60 - data_a(i, 0)) * 15 + 50 + 12 + aa11, 420 - ((data_a(i, 2) - 50) * 2) - 4 - 20)
                max11 = max11 + data_a(i, 2)
                max1 = max1 + 1

            End If
            If data_a(i, 3) = 1 Then
                g.DrawString("■", x_font2, Brushes.Red, (60 - data_a(i, 0)) * 15 + 50 + 12 + aa11, 420 - ((data_a(i, 2) - 50) * 2) - 4 - 20)
                max_1 = max_1 + data_a(i, 2)
                number = number + 1
            End If
        Next
        ' The last point gets its mark here, by its flag like the others.
        If (number_m > 0) Then
            g.DrawString(If(data_a(number_m - 1, 3) = 0, "◆", "■"), x_font2, Brushes.Red, (60 - data_a(number_m - 1, 0)) * 15 + 50 + 12 + aa11, 420 - ((data_a(number_m - 1, 2) - 50) * 2) - 4 - 20)
            max_1 = max_1 + data_a(number_m - 1, 2)
            number = number + 1
        End If

        '日付の軸の設定
        Dim i1 As Integer = 0
        Dim i2 As Integer = 0
        ' Day numbers go at x = (30 - day) * 30 + 40, which is 18 px left of that day's even-slot
        ' point. Offset 0 never passes this test, because its column 0 holds 0.
        For i2 = 0 To 30
            If (data_m(i2, 0) > 0) Then
                Dim hiduke3 As String
                hiduke3 = data_kanji(i2, 1).Substring(8)

                Dim dt5 As Date
                ' The raw text is converted to Date again to take its day of month.
                dt5 = data_kanji(i2, 1)
                Dim hiduke3a As Integer
                hiduke3a = dt5.Day
                Dim hiduke3b As String
                hiduke3b = hiduke3a.ToString

                Dim i3 As Integer
                i3 = 0
                ' Single-digit days shift 6 px right.
                If hiduke3a < 10 Then
                    i3 = 6
                End If
                g.DrawString(hiduke3b, x_font3, Brushes.Black, (30 - data_m(i2, 0)) * 30 + 50 + aa11 + i3, 420)
            End If

        Next
        ' Labels offset 0, which the loop cannot reach, using the raw text from character index 8
        ' onward. A ten-character year/month/day text therefore yields its two-digit day, and text
        ' shorter than eight characters throws. An unset entry compares equal to "" in VB, so the
        ' block runs only when a row mapped to offset 0.
        If Not (data_kanji(0, 1) = "") Then


            Dim hiduke3 As String
            hiduke3 = data_kanji(0, 1).Substring(8)

            g.DrawString(hiduke3, x_font3, Brushes.Black, (30 - data_m(0, 0)) * 30 + 50 + aa11, 420)
        End If

        g.DrawString("日　付　（日）", x_font3, Brushes.Black, 460, 435) 'データの表示テキスト

        '最小値
        Dim data_min(62, 7) As Integer
        Dim number_m2 As Integer = 0
        For i = 0 To 30
            If data_m(i, 6) > 0 Then
                data_min(number_m2, 0) = data_m(i, 0) * 2
                data_min(number_m2, 2) = data_m(i, 6)
                data_min(number_m2, 3) = 0
                number_m2 = number_m2 + 1
            End If
            If (data_m(i, 3) > 0) Then
                data_min(number_m2, 0) = (data_m(i, 0) * 2 + 1)
                data_min(number_m2, 2) = data_m(i, 3)
                data_min(number_m2, 3) = 1
                number_m2 = number_m2 + 1
            End If
        Next

        'グラフの作成用データ 完成用の最小値
        For i = 0 To number_m2 - 2
            Dim hBrush As New SolidBrush(Color.White)

            Dim tPointArray As Point()
            Dim hPoint1 As New Point(((60 - data_min(i, 0)) * 15 + 50 + 18) + aa11, 420 - ((data_min(i, 2) - 50) * 2) - 20)
            Dim hPoint2 As New Point(((60 - data_min(i + 1, 0)) * 15 + 50 + 18) + aa11, 420 - ((data_min(i + 1, 2) - 50) * 2) - 20)
            Dim hPoint3 As New Point(((60 - data_min(i + 1, 0)) * 15 + 50 + 18) + aa11, 420)
            Dim hPoint4 As New Point(((60 - data_min(i, 0)) * 15 + 50 + 18) + aa11, 420)
            tPointArray = {hPoint1, hPoint2, hPoint3, hPoint4}


            '点列を基に図形を塗りつぶす
            e.Graphics.FillPolygon(hBrush, tPointArray)
            g.DrawLine(p11, ((60 - data_min(i, 0)) * 15 + 50 + 18) + aa11, 420 - ((data_min(i, 2) - 50) * 2) - 20, ((60 - data_min(i + 1, 0)) * 15 + 50 + 18) + aa11, 420 - ((data_min(i + 1, 2) - 50) * 2) - 20)
            If data_min(i, 3) = 0 Then
                g.DrawString("◆", x_font2, Brushes.Red, (60 - data_min(i, 0)) * 15 + 50 + 12 + aa11, 420 - ((data_min(i, 2) - 50) * 2) - 4 - 20)
            End If
            If data_min(i, 3) = 1 Then
                g.DrawString("■", x_font2, Brushes.Red, (60 - data_min(i, 0)) * 15 + 50 + 12 + aa11, 420 - ((data_min(i, 2) - 50) * 2) - 4 - 20)
            End If
        Next
        If (number_m2 > 0) Then
            g.DrawString(If(data_min(number_m2 - 1, 3) = 0, "◆", "■"), x_font2, Brushes.Red, (60 - data_min(number_m2 - 1, 0)) * 15 + 50 + 12 + aa11, 420 - ((data_min(number_m2 - 1, 2) - 50) * 2) - 4 - 20)

        End If

        ''脈拍のデータ設定
        Dim data_max(62, 7) As Integer
        Dim number_m3 As Integer = 0
        Dim number_min3 As Integer = 0
        For i = 0 To 30
            If (data_m(i, 7) > 0) Then
                data_max(number_m3, 0) = data_m(i, 0) * 2
                data_max(number_m3, 2) = data_m(i, 7)
                data_max(number_m3, 3) = 0
                number_m3 = number_m3 + 1
            End If
            If (data_m(i, 4) > 0) Then
                data_max(number_m3, 0) = (data_m(i, 0) * 2 + 1)
                data_max(number_m3, 2) = data_m(i, 4)
                data_max(number_m3, 3) = 1
                number_m3 = number_m3 + 1
            End If
        Next

        'グラフの作成用データ 脈拍を表示
        For i = 0 To number_m3 - 2
            g.DrawLine(p13, ((60 - data_max(i, 0)) * 15 + 50 + 18) + aa11, 420 - ((data_max(i, 2) - 50) * 2) - 20, ((60 - data_max(i + 1, 0)) * 15 + 50 + 18) + aa11, 420 - ((data_max(i + 1, 2) - 50) * 2) - 20)
            If data_max(i, 3) = 0 Then
                g.DrawString("▼", x_font2, Brushes.Blue, (60 - data_max(i, 0)) * 15 + 50 + 12 + aa11, 420 - ((data_max(i, 2) - 50) * 2) - 4 - 20)
            End If
            If data_max(i, 3) = 1 Then
                g.DrawString("▲", x_font2, Brushes.Blue, (60 - data_max(i, 0)) * 15 + 50 + 12 + aa11, 420 - ((data_max(i, 2) - 50) * 2) - 4 - 20)
            End If
        Next
        If (number_m3 > 0) Then
            g.DrawString(If(data_max(number_m3 - 1, 3) = 0, "▼", "▲"), x_font2, Brushes.Blue, (60 - data_max(number_m3 - 1, 0)) * 15 + 50 + 12 + aa11, 420 - ((data_max(number_m3 - 1, 2) - 50) * 2) - 4 - 20)
        End If

        ''体重のデータ設定
        Dim data_a3(62, 7) As Integer
        Dim number_m4 As Integer = 0
        Dim number_min4 As Integer = 0
        For i = 0 To 30
            If (data_m(i, 1) > 0) Then
                data_a3(number_m4, 0) = data_m(i, 0) * 2
                data_a3(number_m4, 2) = data_m(i, 1)
                number_m4 = number_m4 + 1
            End If
        Next
        '体重の値を表示
        For i = 0 To number_m4 - 1
            g.DrawString(data_a3(i, 2), x_font3, Brushes.Blue, (60 - data_a3(i, 0)) * 15 + 50 + aa11, 3)
        Next
        ' Draws one dashed vertical line every 30 px at x = 30 * (j + 1) + 65, from 35 at j = -2
        ' to 995 at j = 30.
        For j = -2 To 30
            g.DrawLine(p4, 30 * (j + 1) + 50 - 5 + 30 + aa11, 20, 30 * (j + 1) + 50 - 5 + 30 + aa11, 420)
        Next
        ' Draws one dashed horizontal line per 10 units, from 50 at y 420 up to 250 at y 20.
        For i = 50 To 250 Step 10
            g.DrawLine(p4, 45 + aa11, 420 - ((i - 50) * 2), 975 + aa11, 420 - ((i - 50) * 2))
        Next


        ''グラフの背景を設定の色に
        Dim p2 As Pen = New Pen(Color.FromArgb(TrackBar5.Value, TrackBar6.Value, TrackBar7.Value, TrackBar8.Value), 3)
        Dim p21 As Pen = New Pen(Color.FromArgb(TrackBar5.Value, TrackBar6.Value, TrackBar7.Value, TrackBar8.Value), 2)
        Dim p22 As Pen = New Pen(Color.FromArgb(TrackBar5.Value, TrackBar6.Value, TrackBar7.Value, TrackBar8.Value), 1)

        ' Three lines of widths 3, 2 and 1 at y 232, 236 and 238, repeated at 332, 336 and 338,
        ' form two thick-to-thin bands across the plot width.
        g.DrawLine(p2, 45 + aa11, 252 - 20, 975 + aa11, 252 - 20)
        g.DrawLine(p21, 45 + aa11, 256 - 20, 975 + aa11, 256 - 20)
        g.DrawLine(p22, 45 + aa11, 258 - 20, 975 + aa11, 258 - 20)


        g.DrawLine(p2, 45 + aa11, 352 - 20, 975 + aa11, 352 - 20)
        g.DrawLine(p21, 45 + aa11, 356 - 20, 975 + aa11, 356 - 20)
        g.DrawLine(p22, 45 + aa11, 358 - 20, 975 + aa11, 358 - 20)
        ' The stripes are painted last, so they lie over everything drawn before and TrackBar1's
        ' alpha decides how much of the chart shows through. i = -1, 1, ..., 29 gives 16 stripes,
        ' each 30 px wide and 400 px tall, starting at x 35, 95, ... 935 and covering every other
        ' day column.
        For i = -1 To 29 Step 2

            Dim sBrush As New SolidBrush(Color.FromArgb(TrackBar1.Value, TrackBar2.Value, TrackBar3.Value, TrackBar4.Value))

            e.Graphics.FillRectangle(sBrush, (30 * (i + 1) + 50 - 5 + aa11), 20, 30, 400)
        Next

    End Sub


End Class
