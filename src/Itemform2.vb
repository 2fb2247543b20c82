' Dialog for one day's body weight, morning and afternoon blood pressure (upper and lower) and
' pulse, plus remarks, against a date chosen on a calendar. The parameterised constructor fills
' the boxes from given values and shows zero as blank, while the parameterless one only selects
' today. On OK, any blank box is set to "0" before the form closes, the reverse of the
' constructor's mapping. Any date change is echoed into TextBox2 in Japanese era form.
Imports System.Globalization

Public Class Itemform2

    Dim m1, m2, m3, m4, m5, m6, m7, m8 As String
    Dim rro, okk, rrok As Integer


    ''' <summary>
    ''' Only the seven numeric boxes are normalised; TextBox keeps its remarks as typed, even when
    ''' empty.
    ''' </summary>
    Private Sub buttonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOK.Click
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
            DBPPM.Text = "0" 'nothngは０に置き換え
        End If

        If HRPM.Text = "" Then
            HRPM.Text = "0"
        End If
        ' The blank-to-"0" steps must run before Close, so no numeric box is left empty when the
        ' form shuts.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes without normalising, so blank boxes stay blank.
    ''' </summary>
    Private Sub buttonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonCancel.Click
        Me.Close()
    End Sub

    Private Sub Itemform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' BW is formatted with the current culture's ToString, so its decimal separator follows that
    ''' culture.
    ''' </summary>
    Sub New(ByVal nowDate As DateTime, ByVal BW As Double, ByVal SBPAM1 As Integer, ByVal DBPAM1 As Integer, ByVal HRAM1 As Integer, ByVal SBPPM1 As Integer, ByVal DBPPM1 As Integer, ByVal HRPM1 As Integer, ByVal remarks As String)
        InitializeComponent()
        '画面上の初期表示
        MonthCalendar1.SetDate(nowDate)
        ' Zero means "not recorded", so it is shown as a blank box rather than "0".
        If BW = 0 Then
            bodyWeight.Text = ""
        Else : bodyWeight.Text = BW.ToString '体重

        End If
        If SBPAM1 = 0 Then
            SBPAM.Text = "" '血圧午前最大
        Else : SBPAM.Text = SBPAM1.ToString

        End If
        If DBPAM1 = 0 Then
            DBPAM.Text = "" '血圧午前最小
        Else : DBPAM.Text = DBPAM1.ToString
        End If
        If HRAM1 = 0 Then
            HRAM.Text = "" '脈拍午前
        Else : HRAM.Text = HRAM1.ToString
        End If
        If SBPPM1 = 0 Then
            SBPPM.Text = "" '血圧午後最大
        Else : SBPPM.Text = SBPPM1.ToString
        End If
        If DBPPM1 = 0 Then
            DBPPM.Text = ""  '血圧午後最小
        Else : DBPPM.Text = DBPPM1.ToString
        End If
        If HRPM1 = 0 Then
            HRPM.Text = "" '脈拍午後
        Else : HRPM.Text = HRPM1.ToString
        End If

        TextBox.Text = remarks
    End Sub


    Sub New()
        InitializeComponent()
        MonthCalendar1.SetDate(DateTime.Today)

        '初期表示（ー＞すべてブランクとする）

    End Sub

    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox.TextChanged

    End Sub

    Private Sub HRPM_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles HRPM.MaskInputRejected

    End Sub

    Private Sub bodyWeight_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles bodyWeight.MaskInputRejected

    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged

        Dim dt As New JapaneseCalendar()
        '和暦の日付に表現
        Dim ci As New CultureInfo("ja-JP")
        ' A fresh CultureInfo is set to the Japanese calendar here, so "gg" yields the era name
        ' and "yy" the year within that era, and the thread's own culture is left unchanged.
        ci.DateTimeFormat.Calendar = dt

        ' テキストボックスに選択した年月日を和暦で表示
        TextBox2.Text = MonthCalendar1.SelectionEnd.ToString("ggyy年M月d日(ddd)", ci)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub
End Class
