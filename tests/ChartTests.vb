''' <summary>
''' Checks that choosing a date on the second tab redraws the one-month summary: the header label,
''' the five average labels and the chart in PictureBox1. Chart renders the picture box into a
''' bitmap and Has scans it for a colour. Averages joins the five labels so that one assertion
''' covers them all. The second test calls ave directly to show which readings it counts.
''' </summary>
Public Class ChartTests

    Private Shared Function Chart(view As formView) As Bitmap
        Dim bmp As New Bitmap(view.PictureBox1.Width, view.PictureBox1.Height)
        view.PictureBox1.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
        Return bmp
    End Function

    ''' <summary>
    ''' Samples every second column and row, so a one-pixel line of the colour can be missed. ARGB
    ''' values are compared because GetPixel returns an unnamed colour, which Color equality would
    ''' not match with a named one like Pink.
    ''' </summary>
    Friend Shared Function Has(bmp As Bitmap, colour As Color) As Boolean
        For x = 0 To bmp.Width - 1 Step 2
            For y = 0 To bmp.Height - 1 Step 2
                If bmp.GetPixel(x, y).ToArgb() = colour.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' Morning pressure, morning pulse, afternoon pressure, afternoon pulse, then weight, in that
    ''' order.
    ''' </summary>
    Private Shared Function Averages(view As formView) As String
        Return String.Join(" ", view.Label7.Text, view.Label9.Text, view.Label10.Text, view.Label12.Text, view.Label14.Text)
    End Function

    <Fact>
    Public Sub PickingADateRedrawsTheMonthEndingThere()
        Using desk As New Desk("main.txt", "鈴木", "鈴木BPData.csv", StartTests.ThreeRecords)
            Dim view = desk.Open()
            Assert.Equal(Date.Today.ToLongDateString() & "までの1ヶ月間のデータです", view.Label8.Text)
            view.TabControl1.SelectedTab = view.TabPage2
            ' A window ending on 30 November 2026 covers all three seeded November records, so the
            ' averages have values and the chart is drawn in pink.
            view.DateTimePicker1.Value = #11/30/2026#
            Desk.Pump()
            Assert.Equal("2026年11月30日までの1ヶ月間のデータです", view.Label8.Text)
            Assert.Equal("126/83mmHg 71/分 124/81mmHg 71/分 60.5kg", Averages(view))
            Assert.True(Has(Chart(view), Color.Pink))

            ' No seeded record falls in the month ending 31 August, so every label shows its
            ' dashes and no pink is drawn.
            view.DateTimePicker1.Value = #8/31/2026#
            Desk.Pump()
            Assert.Equal("---/---mmHg --- /分 ---/---mmHg --- /分 --- kg", Averages(view))
            Assert.False(Has(Chart(view), Color.Pink))
        End Using
    End Sub

    <Fact>
    Public Sub AveCountsEachReadingInTheWindowOnce()
        ' Only the 20 November reading is inside the month ending 30 November; the September
        ' reading's 200/100 and 90 must not leak in. Its morning pulse of 0 comes out as "---", so
        ' zero counts as no reading.
        Using desk As New Desk("main.txt", "鈴木", "鈴木BPData.csv",
                               "2026/11/20,60,120,80,0,130,85,72," & vbCrLf & "2026/09/01,90,200,100,90,200,100,90," & vbCrLf)
            Dim view = desk.Open()
            view.DateTimePicker1.Value = #11/30/2026#
            ' Called directly, without Pump, so the labels show what ave itself wrote.
            view.ave()
            Assert.Equal("120/80mmHg ---/分 130/85mmHg 72/分 60kg", Averages(view))
        End Using
    End Sub
End Class
