' Prints a one-page chart and log of home blood-pressure records for the last 31 days, and holds a
' few form event handlers. PrintPage reads BPData.csv under the prefix in path2 and files each
' record into a day row counted back from a cutoff set by dt3 and today, keeping rows 0 to 30.
' From those rows it builds separate point lists for the first pressure figure, the second
' pressure figure and the pulse, and draws them as polylines with markers. It then writes weights
' and day numbers, overlays grid lines, bands and stripes colored by TrackBar1–8, and prints a
' table of every day with a pressure or pulse value. ComboBox1 replaces path2 and reloads, so the
' next print reads from the newly chosen prefix.
Imports System.IO
Imports System.IO.File
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic


Partial Public Class formView
    Inherits System.Windows.Forms.Form

#Region "グラフ印刷"


    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        '印刷用オブジェクト生成
        Dim g As Graphics = e.Graphics
        'ペン生成
        Dim p0 As Pen = New Pen(Color.Black)                                '黒のペン
        Dim p11 As Pen = New Pen(Color.Red)          '赤のペン
        ' pt2 draws every grid line further down; p11 draws the pressure lines and p2 the pulse
        ' line.
        Dim pt2 As Pen = New Pen(Color.Gray)          '灰色のペン(体重・血圧の目盛りの区切り線用)
        pt2.DashStyle = Drawing2D.DashStyle.DashDot

        Dim p1 As Pen = New Pen(Color.Black)          '黒のペン
        Dim p2 As Pen = New Pen(Color.Blue)          '青のペン
        Dim p3 As Pen = New Pen(Color.BlueViolet, 3)
        Dim p4 As Pen = New Pen(Color.BlueViolet, 2)
        Dim p5 As Pen = New Pen(Color.BlueViolet, 1)
        Dim p6 As Pen = New Pen(Color.Gray, 3)
        Dim p7 As Pen = New Pen(Color.Gray, 2)
        Dim p8 As Pen = New Pen(Color.Gray, 1)


        'フォントの設定    
        Dim myFontFamily As FontFamily = New FontFamily(Label48.Text)
        ' Every font except the two marker fonts uses the family named by Label48.Text, read at
        ' print time; a name that is not an installed family makes the FontFamily constructor
        ' above throw.
        Dim myFont1 As Font = New Font(myFontFamily, 12)
        Dim myFont1_2 As Font = New Font(myFontFamily, 8)

        Dim myFont2 As Font = New Font(myFontFamily, 12)
        Dim myFont4 As Font = New Font(myFontFamily, 9)
        ' myFont5 draws the small markers on the data points, and myFont8 draws the slightly
        ' larger legend markers.
        Dim myFont5 As Font = New Font("MS 明朝", 6)

        Dim myFont6 As Font = New Font(myFontFamily, 15)
        Dim myFont7 As Font = New Font(myFontFamily, 18)
        Dim myFont8 As Font = New Font("MS 明朝", 8)

        'タイトル印字　　　　　　　　　　　　　　　　　　
        Dim topMargin As Integer = 20        '余白幅

        ' X0 moves only the axis labels 20 px left; y0 moves every data x-coordinate 3 px right.
        Dim X0 As Integer = -20                       'x座標の余白幅
        Dim y0 As Integer = 3

        ' The title ends with the raw text of path2, the same prefix the CSV path is built from.
        g.DrawString("自宅測定血圧" & "　　　　　" & "ID番号" & "　　　　　　　　" & "氏名  " & path2, myFont6, Brushes.Black, 100, 75)

        g.DrawString("体重", myFont1_2, Brushes.Black, 90 + X0, 138)
        g.DrawString("(kg)", myFont1_2, Brushes.Black, 93 + X0, 153)


        g.DrawString("血圧", myFont1_2, Brushes.Black, 90 + X0, 230)
        g.DrawString("(mmHg)", myFont1_2, Brushes.Black, 80 + X0, 245)

        ' Axis labels sit 5 px above the y that the plotting formula gives their value, y = 500 -
        ' (v - 50) * 2; for example 135 maps to 330 and is drawn at 325, and 50 maps to the 500
        ' baseline.
        g.DrawString("50", myFont1, Brushes.Black, 100 + X0, 495)
        g.DrawString("85", myFont1, Brushes.Black, 100 + X0, 425)

        g.DrawString("100", myFont1, Brushes.Black, 90 + X0, 395)

        g.DrawString("135", myFont1, Brushes.Black, 90 + X0, 325)
        g.DrawString("150", myFont1, Brushes.Black, 90 + X0, 295)
        g.DrawString("200", myFont1, Brushes.Black, 90 + X0, 195)

        '記録期間の終了日付を求める処理
        Dim dtTo As New DateTime

        g.DrawLine(p0, 95, 100, 725, 100)

        dtTo = DateTime.Today
        ' The cutoff is the day after the earlier of dt3 and today, so records after that day fall
        ' outside the window. For example, if dt3 is before today, dtTo = dt3 + 1 day.
        If dtTo >= dt3 Then '今日以前の日付の場合
            dtTo = dt3.AddDays(1)
        ElseIf dtTo < dt3 Then '今日より後の日付の場合
            dtTo = DateTime.Today.AddDays(1)
        End If

        Dim strD, strj, strAllX As String
        Dim strA(,), strB(,) As Double
        Dim strk(,) As String

        Dim xFilePath As String = path2 + "BPData.csv"   '読み込み対象CSVファイルの取得時PT
        Dim delimaStr As String = ","
        Dim delimaChar As Char() = delimaStr.ToCharArray()

        Dim FileExistx As Boolean
        FileExistx = My.Computer.FileSystem.FileExists(xFilePath)
        Dim j, n, m As Integer
        Dim sl As Integer 'スライド幅



        ''①読み取り

        sl = 1
        strD = " "
        ' Rows 0–30 are days counted back from the cutoff, and columns 0–7 hold the day count
        ' followed by the seven numeric CSV fields. In strk, column 1 holds the raw date text and
        ' column 2 the free-text field.
        strB = (New Double(30, 7) {}) 'indexの数を指定するので要素数は-1する
        strj = " "
        strAllX = " "
        strA = (New Double(30, 7) {}) 'indexの数を指定するので要素数は-1する
        strk = (New String(30, 2) {})

        ' When the file is missing, every array stays zero and only the frame, grid, labels and
        ' empty table are printed.
        If FileExistx = True Then


            ' Encoding.Default reads the file in the system's default code page, so the CSV must
            ' be saved in that encoding.
            Using reader As System.IO.StreamReader = New System.IO.StreamReader(xFilePath, System.Text.Encoding.Default)
                While reader.Peek() >= 0
                    '１行読み込み、末尾に行番号+1行を追加
                    Dim Line As String = reader.ReadLine()

                    ' The limit of 9 keeps any commas after the eighth separator inside the last,
                    ' free-text field. A line with fewer than nine fields throws when sArray(8) is
                    ' read.
                    Dim sArray() As String = Line.Split(delimaChar, 9)  'CSVの基準（,）でデータを分割

                    ' A first field that is not a parseable date throws out of this handler, and
                    ' the page prints no further.
                    Dim dt As DateTime = DateTime.Parse(sArray(0))  '第1パラメータを日付として解析
                    Dim ts As System.TimeSpan                    ' 時間差を示す構造体を作って
                    ts = dtTo.Subtract(dt)                      ' 現在の時間と与えた時間との差を計算

                    Dim dayCount As System.Int32
                    ' Example: a record dated dt3 with dtTo = dt3 + 1 gives ts.Days = 1 and
                    ' dayCount 0, and one dated 30 days earlier gives 30. A record with a time of
                    ' day still truncates to whole days.
                    dayCount = ts.Days - 1      ' 時間差を日数に変換して表示（通算ではなく端数を切り捨て）
                    strj = strD + "," + CStr(dayCount)
                    strD = strj

                    ' A record outside 0..30 is only skipped. A second record for the same day
                    ' overwrites the first, so the last line in the file wins.
                    If dayCount <= 30 And dayCount >= 0 Then

                        strA(dayCount, 0) = dayCount
                        ' Each of the seven numeric fields must parse with CDbl, or the handler
                        ' throws. Later code treats 0 as absent, because every series and table
                        ' column tests for values > 0.
                        strA(dayCount, 1) = CDbl(sArray(1))
                        strA(dayCount, 2) = CDbl(sArray(2))
                        strA(dayCount, 3) = CDbl(sArray(3))
                        strA(dayCount, 4) = CDbl(sArray(4))
                        strA(dayCount, 5) = CDbl(sArray(5))
                        strA(dayCount, 6) = CDbl(sArray(6))

                        strA(dayCount, 7) = CDbl(sArray(7))
                        strk(dayCount, 1) = sArray(0)
                        strk(dayCount, 2) = sArray(8)

                    End If
                End While
            End Using


        End If
        For j = 0 To 30 Step 1

            If strA(j, 1) > 0 Then
                strB(n, 0) = strA(j, 0)
                strB(n, 1) = strA(j, 1)
                strAllX = strAllX + "," + CStr(strB(n, 0)) + ",," + CStr(strB(n, 1))

                n = n + 1
            End If


        Next

        ' Each point list stores slot in column 0, value in column 2 and marker flag in column 3.
        ' It has room for two points per day, and because the array is Integer the values are
        ' rounded.
        Dim strA2(62, 7) As Integer
        Dim n2 As Integer = 0

        For m = 0 To 30 Step 1
            ' Each day d gets two slots: 2d for field 5 and 2d + 1 for field 2. A larger slot
            ' plots further left, so on the same day field 2 sits left of field 5, and older days
            ' sit further left. Days with a zero value are skipped, so the line bridges the gap.
            If strA(m, 5) > 0 Then
                strA2(n2, 0) = strA(m, 0) * 2
                strA2(n2, 2) = strA(m, 5)
                strA2(n2, 3) = 0
                n2 = n2 + 1
            End If

            If strA(m, 2) > 0 Then
                strA2(n2, 0) = strA(m, 0) * 2 + 1
                strA2(n2, 2) = strA(m, 2)
                strA2(n2, 3) = 1
                n2 = n2 + 1
            End If

        Next

        ' Each pass draws the segment from point m to point m + 1, so the loop stops at n2 - 2.
        ' With n2 = 1 nothing runs here and only the last marker below is drawn.
        For m = 0 To n2 - 2 Step 1
            Dim objBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Pink)

            ' x = (60 - slot) * 10 + 121 and y = 500 - (value - 50) * 2. For example, slot 0 gives
            ' x 721 and slot 61 gives x 111, while value 135 gives y 330. Values under 50 plot
            ' below the 500 baseline.
            Dim pointx As New System.Drawing.Point((60 - strA2(m, 0)) * 10 + 50 + 18 + 50 + y0, 470 - (strA2(m, 2) - 50) * 2 + 30)
            Dim pointx2 As New System.Drawing.Point((60 - strA2(m + 1, 0)) * 10 + 50 + 18 + 50 + y0, 470 - (strA2(m + 1, 2) - 50) * 2 + 30)

            ' The two lower corners sit on the baseline y = 500, so each segment fills a trapezoid
            ' down to the axis.
            Dim pointx3 As New System.Drawing.Point((60 - strA2(m + 1, 0)) * 10 + 50 + 18 + 50 + y0, 500)
            Dim pointx4 As New System.Drawing.Point((60 - strA2(m, 0)) * 10 + 50 + 18 + 50 + y0, 500)
            'ポイント配列を作成
            Dim pointAryx() As System.Drawing.Point = {pointx, pointx2, pointx3, pointx4}
            'でかいところの塗りつぶし（いちばん最初に触れ）
            e.Graphics.FillPolygon(objBrush, pointAryx)


            ' The line is drawn after the fill so that it stays visible on top of the pink.
            g.DrawLine(p11, (60 - strA2(m, 0)) * 10 + 50 + 18 + 50 + y0, 470 - (strA2(m, 2) - 50) * 2 + 30, (60 - strA2(m + 1, 0)) * 10 + 50 + 18 + 50 + y0, 470 - (strA2(m + 1, 2) - 50) * 2 + 30)


            ' Markers are drawn 6 px left of and 4 px above the point, so that the glyph roughly
            ' centers on it.
            If strA2(m, 3) = 0 Then
                g.DrawString("◆", myFont5, Brushes.Red, (60 - strA2(m, 0)) * 10 + 50 + 12 + 50 + y0, 470 - (strA2(m, 2) - 50) * 2 - 4 + 30)
            End If

            If strA2(m, 3) = 1 Then
                g.DrawString("■", myFont5, Brushes.Red, (60 - strA2(m, 0)) * 10 + 50 + 12 + 50 + y0, 470 - (strA2(m, 2) - 50) * 2 - 4 + 30)
            End If
        Next

        ' The loop stops one point short, so the last point gets its marker here, by its flag.
        If n2 > 0 Then
            ' The 1 or 0 flag picks which marker glyph the last point gets, matching the glyph the
            ' loop would have drawn.
            g.DrawString(If(strA2(n2 - 1, 3) = 0, "◆", "■"), myFont5, Brushes.Red, (60 - strA2(n2 - 1, 0)) * 10 + 50 + 12 + 50 + y0, 470 - (strA2(n2 - 1, 2) - 50) * 2 - 4 + 30)
        End If

        Dim k As Integer


        For k = 0 To 30 Step 1
            ' Day 0 always has column 0 equal to 0, so this loop skips it; the block after the
            ' loop labels day 0.
            If strA(k, 0) > 0 Then
                Dim strEDay As String
                strEDay = strk(k, 1).Substring(8) '年月日を年で区切る
                ' The raw date text is converted to a DateTime implicitly, using the current
                ' culture.
                Dim strEDayB1 As DateTime = strk(k, 1) '年月日をDATETIMEに一時代入
                Dim strEDayB2 As Integer = strEDayB1.Day
                Dim strEDayC As Integer = 0
                ' Single-digit days shift 6 px right so they line up under two-digit labels.
                If strEDayB2 < 10 Then
                    strEDayC = 6
                End If

                ' x = (30 - k) * 20 + 100 + shift. For example, k = 30 gives 100 and k = 1 gives
                ' 680, just left of each day's field-5 point.
                g.DrawString(strEDayB2, myFont1, Brushes.Black, (30 - strA(k, 0)) * 20 + 50 + 50 + strEDayC, 500 + topMargin)

            End If
        Next

        ' Day 0 is labelled with the raw date text from index 8 onward, drawn at x 703. Date text
        ' shorter than 8 characters makes Substring throw.
        If strk(0, 1) <> "" Then

            Dim strEDay3 As String = strk(0, 1).Substring(8) '年月日を年で区切る
            g.DrawString(strEDay3, myFont1, Brushes.Black, (30 - strA(0, 0)) * 20 + 50 + 50 + y0, 500 + topMargin)
        End If


        Dim strB2(62, 7) As Integer
        Dim n3 As Integer = 0
        Dim k2 As Integer

        ' The second pressure series is built the same way, from fields 6 and 3.
        For k2 = 0 To 30 Step 1
            If strA(k2, 6) > 0 Then
                strB2(n3, 0) = strA(k2, 0) * 2
                strB2(n3, 2) = strA(k2, 6)
                strB2(n3, 3) = 0
                n3 = n3 + 1
            End If

            If strA(k2, 3) > 0 Then
                strB2(n3, 0) = strA(k2, 0) * 2 + 1
                strB2(n3, 2) = strA(k2, 3)
                strB2(n3, 3) = 1
                n3 = n3 + 1
            End If

        Next

        For k2 = 0 To n3 - 2 Step 1
            ' Each white trapezoid paints over the pink beneath the second curve, leaving pink
            ' only between the two pressure curves. This works only because the first series was
            ' filled first.
            Dim objBrush2 As New System.Drawing.SolidBrush(System.Drawing.Color.White)

            Dim pointy As New System.Drawing.Point((60 - strB2(k2, 0)) * 10 + 50 + 18 + 50 + y0, 470 - (strB2(k2, 2) - 50) * 2 + 30)
            Dim pointy2 As New System.Drawing.Point((60 - strB2(k2 + 1, 0)) * 10 + 50 + 18 + 50 + y0, 470 - (strB2(k2 + 1, 2) - 50) * 2 + 30)

            Dim pointy3 As New System.Drawing.Point((60 - strB2(k2 + 1, 0)) * 10 + 50 + 18 + 50 + y0, 500)
            Dim pointy4 As New System.Drawing.Point((60 - strB2(k2, 0)) * 10 + 50 + 18 + 50 + y0, 500)
            'ポイント配列を作成
            Dim pointAryy() As System.Drawing.Point = {pointy, pointy2, pointy3, pointy4}
            'でかいところの塗りつぶし（いちばん最初に触れ）
            e.Graphics.FillPolygon(objBrush2, pointAryy)


            g.DrawLine(p11, (60 - strB2(k2, 0)) * 10 + 50 + 18 + 50 + y0, 470 - (strB2(k2, 2) - 50) * 2 + 30, (60 - strB2(k2 + 1, 0)) * 10 + 50 + 18 + 50 + y0, 470 - (strB2(k2 + 1, 2) - 50) * 2 + 30)
            If strB2(k2, 3) = 0 Then
                g.DrawString("◆", myFont5, Brushes.Red, (60 - strB2(k2, 0)) * 10 + 50 + 12 + 50 + y0, 470 - (strB2(k2, 2) - 50) * 2 - 4 + 30)
            End If

            If strB2(k2, 3) = 1 Then
                g.DrawString("■", myFont5, Brushes.Red, (60 - strB2(k2, 0)) * 10 + 50 + 12 + 50 + y0, 470 - (strB2(k2, 2) - 50) * 2 - 4 + 30)
            End If
        Next

        If n3 > 0 Then
            g.DrawString(If(strB2(n3 - 1, 3) = 0, "◆", "■"), myFont5, Brushes.Red, (60 - strB2(n3 - 1, 0)) * 10 + 50 + 12 + 50 + y0, 470 - (strB2(n3 - 1, 2) - 50) * 2 - 4 + 30)
        End If

        Dim strA6(62, 7) As Integer
        Dim n4 As Integer = 0

        Dim k3 As Integer

        ' The pulse series is built from fields 7 (▼) and 4 (▲), with the same slot rule.
        For k3 = 0 To 30 Step 1
            If strA(k3, 7) > 0 Then
                strA6(n4, 0) = strA(k3, 0) * 2
                strA6(n4, 2) = strA(k3, 7)
                strA6(n4, 3) = 0
                n4 = n4 + 1
            End If

            If strA(k3, 4) > 0 Then
                strA6(n4, 0) = strA(k3, 0) * 2 + 1
                strA6(n4, 2) = strA(k3, 4)
                strA6(n4, 3) = 1
                n4 = n4 + 1
            End If

        Next

        ' Pulse is drawn as a blue line with markers and no fill.
        For k3 = 0 To n4 - 2 Step 1
            g.DrawLine(p2, (60 - strA6(k3, 0)) * 10 + 50 + 18 + 50 + y0, 470 - (strA6(k3, 2) - 50) * 2 + 30, (60 - strA6(k3 + 1, 0)) * 10 + 50 + 18 + 50 + y0, 470 - (strA6(k3 + 1, 2) - 50) * 2 + 30)

            If strA6(k3, 3) = 0 Then
                g.DrawString("▼", myFont5, Brushes.Blue, (60 - strA6(k3, 0)) * 10 + 50 + 12 + 50 + y0, 470 - (strA6(k3, 2) - 50) * 2 - 4 + 30)
            End If

            If strA6(k3, 3) = 1 Then
                g.DrawString("▲", myFont5, Brushes.Blue, (60 - strA6(k3, 0)) * 10 + 50 + 12 + 50 + y0, 470 - (strA6(k3, 2) - 50) * 2 - 4 + 30)
            End If
        Next

        If n4 > 0 Then
            g.DrawString(If(strA6(n4 - 1, 3) = 0, "▼", "▲"), myFont5, Brushes.Blue, (60 - strA6(n4 - 1, 0)) * 10 + 50 + 12 + 50 + y0, 470 - (strA6(n4 - 1, 2) - 50) * 2 - 4 + 30)
        End If


        Dim strA5(62, 7) As Integer
        Dim l, r, u As Integer

        For u = 0 To 30 Step 1

            ' Only days with a weight above 0 get a weight label.
            If strA(u, 1) > 0 Then
                strA5(l, 0) = strA(u, 0) * 2
                strA5(l, 2) = strA(u, 1)
                l = l + 1
            End If
        Next


        For r = 0 To l - 1 Step 1

            ' Weight text sits in the weight row at x = (60 - 2d) * 10 + 103; since strA5 is
            ' Integer, the printed weight is rounded.
            g.DrawString(strA5(r, 2), myFont1, Brushes.Black, (60 - strA5(r, 0)) * 10 + 50 + 50 + y0, 135 + 8)


        Next

        'ここまでデータ読み込み

        Dim n1 As Integer

        ' The 32 dashed verticals run every 20 px from x 105 to 725 and from y 160 to 520. They
        ' are drawn after the data, so they lie over the fills.
        For n1 = -1 To 30 Step 1     '縦の破線を垂らす
            g.DrawLine(pt2, 20 * n1 + 100 - 5 + 30, 160, 20 * n1 + 125, 500 + topMargin)

        Next n1

        ' The values 40 to 220 map through the same y formula to horizontal lines running from y
        ' 520 up to 160.
        For n1 = 40 To 220 Step 10
            g.DrawLine(pt2, 105, 470 - (n1 - 50) * 2 + 30, 725, 470 - (n1 - 50) * 2 + 30)

        Next n1

        ' TrackBar5–8 supply alpha, red, green and blue; FromArgb throws if any value is outside
        ' 0–255.
        Dim bp1 As Pen = New Pen(Color.FromArgb(TrackBar5.Value, TrackBar6.Value, TrackBar7.Value, TrackBar8.Value), 3)
        Dim bp2 As Pen = New Pen(Color.FromArgb(TrackBar5.Value, TrackBar6.Value, TrackBar7.Value, TrackBar8.Value), 2)
        Dim bp3 As Pen = New Pen(Color.FromArgb(TrackBar5.Value, TrackBar6.Value, TrackBar7.Value, TrackBar8.Value), 1)
        ' Three stacked lines of width 3, 2 and 1 form a band just under the 135 level at y 330;
        ' the second band sits under 85 at y 430.
        g.DrawLine(bp1, 105, 332, 725, 332)
        g.DrawLine(bp2, 105, 336, 725, 336)
        g.DrawLine(bp3, 105, 338, 725, 338)


        g.DrawLine(bp1, 105, 432, 725, 432)
        g.DrawLine(bp2, 105, 436, 725, 436)
        g.DrawLine(bp3, 105, 438, 725, 438)

        ' Odd n1 from -1 to 29 shades 16 alternate 20 px columns over the whole plot. The shading
        ' is drawn last, so a TrackBar1 alpha below 255 lets the data show through.
        For n1 = -1 To 29 Step 2
            Dim objBrush As New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(TrackBar1.Value, TrackBar2.Value, TrackBar3.Value, TrackBar4.Value))
            g.FillRectangle(objBrush, 20 * n1 + 100 - 5 + 30, 160, 20, 340 + topMargin)        '×数値の変化点にする

        Next

        ' Both month labels come from dt3, whichever branch set dtTo.
        Dim month As Integer = dt3.Month '現在の月を取得

        Dim beforeMonth As Integer = month - 1 '1か月前の月を表示してみる
        If beforeMonth = 0 Then beforeMonth = 12

        Dim day As Integer = dt3.Day '現在の日を取得

        ' A window ending on day 31 begins on day 1 of the same month, so both labels show that
        ' month. For example, dt3 on March 5 prints "2月←" and "→3月", while January 31 prints 1 on
        ' both sides.
        If day = 31 Then
            beforeMonth = month
        End If

        g.DrawString("→" + CStr(month) + "月", myFont1, Brushes.Black, 670, 520 + topMargin)

        g.DrawString(CStr(beforeMonth) + "月←", myFont1, Brushes.Black, 110, 520 + topMargin)
        g.DrawString(dt3.ToLongDateString() + "までの1ヶ月間のデータです", myFont1, Brushes.Black, 150, 120)
        g.DrawString("日付 (日)", myFont4, Brushes.Black, 400, 520 + topMargin)

        ' The summary line is copied from the text of Label7, Label9, Label10, Label12 and Label14
        ' as they stand at print time.
        g.DrawString("午前" + "　" + Label7.Text + "　" + Label9.Text + " 　　" + "午後" + "　" + Label10.Text + "　" + Label12.Text + " 　体重" + Label14.Text, myFont2, Brushes.Black, 130, 550 + topMargin)
        g.DrawString("：午前血圧", myFont1_2, Brushes.Black, 410, 180)
        g.DrawString("：午前脈拍", myFont1_2, Brushes.Black, 410, 200)

        g.DrawString("：午後血圧", myFont1_2, Brushes.Black, 480, 180)
        g.DrawString("：午後脈拍", myFont1_2, Brushes.Black, 480, 200)

        g.DrawString("■", myFont8, Brushes.Red, 400, 180)
        g.DrawString("▲", myFont8, Brushes.Blue, 400, 200)
        g.DrawString("◆", myFont8, Brushes.Red, 470, 180)
        g.DrawString("▼", myFont8, Brushes.Blue, 470, 200)

        Dim xx As Integer = 0
        Dim n0 As Integer

        Dim b As Integer
        Dim strx2(30, 7) As Double
        Dim strk2(30, 1) As String

        For xx = 0 To 30 Step 1

            ' Days with only a weight have fields 2–7 all zero and get no table row. Rows run from
            ' day 0 upward, so the newest day comes first.
            If strA(xx, 2) + strA(xx, 3) + strA(xx, 4) + strA(xx, 5) + strA(xx, 6) + strA(xx, 7) > 0 Then
                strx2(n0, 0) = strA(xx, 0)
                strx2(n0, 1) = strA(xx, 1)
                strx2(n0, 2) = strA(xx, 2)
                strx2(n0, 3) = strA(xx, 3)

                strx2(n0, 4) = strA(xx, 4)
                strx2(n0, 5) = strA(xx, 5)
                strx2(n0, 6) = strA(xx, 6)
                strx2(n0, 7) = strA(xx, 7)

                strk2(n0, 1) = strk(xx, 2)
                strk2(n0, 0) = strk(xx, 1)

                n0 = n0 + 1
            End If

        Next

        g.DrawString("<　午　前　>", myFont4, Brushes.Black, 225, 585 + topMargin)

        g.DrawString("<　午　後　>", myFont4, Brushes.Black, 325, 585 + topMargin)

        g.DrawString("日付", myFont4, Brushes.Black, 120, 600 + topMargin)
        g.DrawString("血圧", myFont4, Brushes.Black, 220, 600 + topMargin)
        g.DrawString("脈拍", myFont4, Brushes.Black, 270, 600 + topMargin)

        g.DrawString("血圧", myFont4, Brushes.Black, 320, 600 + topMargin)
        g.DrawString("脈拍", myFont4, Brushes.Black, 370, 600 + topMargin)

        g.DrawString("体重", myFont4, Brushes.Black, 420, 600 + topMargin)
        g.DrawString("症状など", myFont4, Brushes.Black, 470, 600 + topMargin)

        Dim dt4 As New DateTime

        Dim str5 As String

        For b = 0 To n0 - 1 Step 1

            dt4 = DateTime.Parse(strk2(b, 0))

            ' The "ddd" day-of-week name follows the current culture.
            Dim str4 = dt4.ToString("yyyy/MM/dd(ddd)")

            ' Notes are cut to 20 characters so they fit the last column.
            If strk2(b, 1).Length > 20 Then
                str5 = strk2(b, 1).Substring(0, 20)
            Else
                str5 = strk2(b, 1)
            End If


            ' Row b is drawn at y = 635 + 15b; the 31 possible rows end at y 1085.
            g.DrawString(str4, myFont4, Brushes.Black, 120, b * 15 + 665 - 50 + topMargin)

            ' A half-day's columns print when any of its three values is above 0. A missing part
            ' inside a printed half-day shows as 0.
            If strx2(b, 2) > 0 Or strx2(b, 3) > 0 Or strx2(b, 4) > 0 Then
                g.DrawString(strx2(b, 2) & "/" & strx2(b, 3), myFont4, Brushes.Black, 220, b * 15 + 665 - 50 + topMargin)
                g.DrawString(strx2(b, 4) & "/分", myFont4, Brushes.Black, 270, b * 15 + 665 - 50 + topMargin)
            End If

            If strx2(b, 5) > 0 Or strx2(b, 6) > 0 Or strx2(b, 7) > 0 Then
                g.DrawString(strx2(b, 5) & "/" & strx2(b, 6), myFont4, Brushes.Black, 320, b * 15 + 665 - 50 + topMargin)
                g.DrawString(strx2(b, 7) & "/分", myFont4, Brushes.Black, 370, b * 15 + 665 - 50 + topMargin)
            End If

            If strx2(b, 1) > 0 Then

                g.DrawString(strx2(b, 1), myFont4, Brushes.Black, 420, b * 15 + 665 - 50 + topMargin)

            End If
            g.DrawString(str5, myFont4, Brushes.Black, 470, b * 15 + 665 - 50 + topMargin)

        Next
        ' The footer sits at y 1120, below the lowest possible table row.
        g.DrawString("powered by healthrecord.example", myFont4, Brushes.Black, 330, 1100 + topMargin)

    End Sub
#End Region

    Private Sub buttonEnd_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonEnd.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Process.Start hands the address to the shell, which opens it with the default handler for
    ''' that scheme.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Dim pro As New Process()
        pro.StartInfo.FileName = "http://www.healthrecord.example"
        pro.Start()

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Dim pro As New Process()
        pro.StartInfo.FileName = "http://www.healthrecord.example"
        pro.Start()
    End Sub


    Private Sub Label101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub バージョン情報AToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem2.Click

        AboutBox1.ShowDialog()
    End Sub


    Private Sub Button1_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' A new dialog instance is created and shown modally on each call.
        Dim ItemChange As ItemChange = New ItemChange
        Dim ret As DialogResult
        ret = ItemChange.ShowDialog()


    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    Private Sub Button1_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' path2 is both the prefix for BPData.csv and the text after the name label in the printed
        ' title. A new selection therefore changes what the next print reads and shows.
        path2 = ComboBox1.Text

        ' DataSet1 is emptied before LoadData runs, so whatever LoadData fills starts from an
        ' empty data set.
        DataSet1.Clear()

        LoadData()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim filepath, val As String
        val = ComboBox1.Text

        ' The relative path resolves against the process's current directory, and the write
        ' replaces any existing content using the default encoding.
        filepath = ".\main.txt"

        My.Computer.FileSystem.WriteAllText(filepath, ComboBox1.Text, False, System.Text.Encoding.Default)


        MessageBox.Show(val + "をメインファイルに設定しました", "変更", MessageBoxButtons.OK)


    End Sub
End Class
