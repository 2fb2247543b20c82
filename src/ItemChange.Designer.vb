<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ItemChange
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ChangeCalendar = New System.Windows.Forms.MonthCalendar
        Me.ButtonSet = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ChangeCalendar
        '
        Me.ChangeCalendar.Location = New System.Drawing.Point(86, 18)
        Me.ChangeCalendar.Name = "ChangeCalendar"
        Me.ChangeCalendar.TabIndex = 0
        '
        'ButtonSet
        '
        Me.ButtonSet.AutoEllipsis = True
        Me.ButtonSet.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonSet.Location = New System.Drawing.Point(86, 196)
        Me.ButtonSet.Name = "ButtonSet"
        Me.ButtonSet.Size = New System.Drawing.Size(137, 23)
        Me.ButtonSet.TabIndex = 1
        Me.ButtonSet.Text = "セット"
        Me.ButtonSet.UseVisualStyleBackColor = True
        '
        'ItemChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.ButtonSet)
        Me.Controls.Add(Me.ChangeCalendar)
        Me.Name = "ItemChange"
        Me.Text = "ItemChange"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChangeCalendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents ButtonSet As System.Windows.Forms.Button
End Class
