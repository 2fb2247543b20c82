''' <summary>
''' Drives the settings page of the main window through its controls and checks both the screen and
''' the saved settings file. Slide moves the track bars so that their Scroll handlers run. Each test
''' opens the window on a Desk folder and asserts on label text, preview colors and the saved
''' comma-separated line. That line holds four ARGB values for PictureBox4, four for PictureBox5,
''' then the font name.
''' </summary>
Public Class SettingsTests

    ''' <summary>An installed font other than the default, with a Regular style.</summary>
    Private Shared ReadOnly OtherFont As String = FontFamily.Families.First(
        Function(f) f.Name <> "MS UI Gothic" AndAlso f.IsStyleAvailable(FontStyle.Regular)).Name

    ''' <summary>Moves a track bar as a user does: its value, then its Scroll event.</summary>
    Private Shared Sub Slide(bar As TrackBar, value As Integer)
        bar.Value = value
        ' Setting Value alone raises ValueChanged but not Scroll, so the protected OnScroll is
        ' invoked through reflection to reach handlers bound to Scroll.
        GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bar, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub SlidingATrackBarUpdatesItsPreviewAndLabel()
        Using desk As New Desk("main.txt", "")
            Dim view = desk.Open()
            Slide(view.TrackBar1, 255)
            Slide(view.TrackBar7, 200)
            Assert.Equal("255", view.Label35.Text)
            Assert.Equal("200", view.Label41.Text)
            ' TrackBar1 gives the alpha of PictureBox4, so alpha 255 with zero color channels
            ' compares as opaque black.
            Assert.Equal(Color.FromArgb(255, 0, 0, 0).ToArgb(), view.PictureBox4.BackColor.ToArgb())
            ' TrackBar7 gives the green of PictureBox5, whose alpha stays 0 because its alpha bar
            ' was not moved.
            Assert.Equal(Color.FromArgb(0, 0, 200, 0).ToArgb(), view.PictureBox5.BackColor.ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAFontSetsTheSampleAndName()
        Using desk As New Desk("main.txt", "")
            Dim view = desk.Open()
            ' OtherFont differs from the font selected at start, so this selection is a real
            ' change that must reach both labels.
            view.ListBox2.SelectedItem = OtherFont
            Assert.Equal(OtherFont, view.Label48.Text)
            Assert.Equal(OtherFont, view.Label47.Font.Name)
        End Using
    End Sub

    <Fact>
    Public Sub Button6SavesOnAFirstStartAndOnALaterOne()
        Using desk As New Desk("main.txt", "")
            Dim view = desk.Open()
            Slide(view.TrackBar1, 255)
            Slide(view.TrackBar4, 255)
            view.ListBox2.SelectedItem = OtherFont
            ' PerformClick raises Click only when the button can be selected, so the tab holding
            ' Button6 is shown first.
            view.TabControl1.SelectedTab = view.TabPage3
            view.Button6.PerformClick()
            ' TrackBar1 and TrackBar4 land in the first and fourth fields, which matches the Nth
            ' field holding TrackBarN.
            Assert.Equal("255,0,0,255,0,0,0,0," & OtherFont, desk.Read("setting.doc"))
            view.Close()

            view = desk.Open()
            Slide(view.TrackBar6, 128)
            view.TabControl1.SelectedTab = view.TabPage3
            view.Button6.PerformClick()
            ' Only the sixth field changes, so the earlier values and font were loaded back at
            ' this start and then saved again.
            Assert.Equal("255,0,0,255,0,128,0,0," & OtherFont, desk.Read("setting.doc"))
            ' One message is expected per save, both when no settings file existed and when one
            ' did.
            Assert.Equal({"変更しました", "変更しました"}, desk.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub StartAndButton1PutTheSavedSettingsBack()
        Using desk As New Desk("main.txt", "鈴木", "鈴木BPData.csv", StartTests.ThreeRecords,
                               "setting.doc", "255,0,0,255,0,0,0,0," & OtherFont)
            Dim view = desk.Open()
            Assert.Equal(255, view.TrackBar4.Value)
            Assert.Equal("255", view.Label38.Text)
            ' The saved 255,0,0,255 loads as alpha 255 with blue 255, which is Color.Blue.
            Assert.Equal(Color.Blue.ToArgb(), view.PictureBox4.BackColor.ToArgb())
            Assert.Equal(OtherFont, view.ListBox2.SelectedItem)
            view.TabControl1.SelectedTab = view.TabPage2
            Dim chart As New Bitmap(1000, 450)
            view.PictureBox1.DrawToBitmap(chart, New Rectangle(0, 0, 1000, 450))
            ' The chart on TabPage2 is drawn in the loaded first color, and one pixel inside the
            ' plot checks this.
            Assert.Equal(Color.Blue.ToArgb(), chart.GetPixel(50, 100).ToArgb())

            ' The file is rewritten after start, so Button1 must read from disk rather than reuse
            ' what the controls hold.
            desk.Write("setting.doc", "255,0,255,0,255,255,0,0,MS UI Gothic")
            view.TabControl1.SelectedTab = view.TabPage3
            view.Button1.PerformClick()
            Assert.Equal(Color.Lime.ToArgb(), view.PictureBox4.BackColor.ToArgb())
            ' Fields five to eight, 255,255,0,0, give opaque red for PictureBox5.
            Assert.Equal(Color.Red.ToArgb(), view.PictureBox5.BackColor.ToArgb())
            Assert.Equal("MS UI Gothic", view.Label48.Text)
        End Using
    End Sub
End Class
