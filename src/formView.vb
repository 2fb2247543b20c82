' Windows Forms window that holds a date picker, a grid, picture boxes, buttons and a label. Its
' Show overload runs LoadData before displaying the form. Changing the picker's date stores it in
' dt3 and asks PictureBox1 to redraw.
Partial Public Class formView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is required here so the Handles clause further down can bind this picker's
    ''' ValueChanged event.
    ''' </summary>
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents 日付DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 体重DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 最高血圧午前DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 最低血圧午前DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 脈拍午前DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 最高血圧午後DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 最低血圧午後DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 脈拍午後DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 症状などDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents buttonEnd As System.Windows.Forms.Button
    Friend WithEvents buttonDelete As System.Windows.Forms.Button
    Friend WithEvents buttonChange As System.Windows.Forms.Button
    Friend WithEvents buttonAdd As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label56 As System.Windows.Forms.Label

    Public Overloads Sub Show(ByVal top As String)
        LoadData()
        ' Calls the inherited parameterless Show only after LoadData returns, so the form never
        ' appears before loading finishes.
        Show()
    End Sub

    '********************************  健康管理帳　表示（From during show）メニュー画面上ーー＞閲覧クリックした場合
    Dim dt3 As DateTime
    Public Sub DateTimePicker1_ValueChanged_1(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        ' Keeps the chosen date in a form field so it outlives this event call.
        dt3 = DateTimePicker1.Value
        ' Invalidate only queues a repaint, so dt3 must be set before this line.
        PictureBox1.Invalidate()
    End Sub

End Class
