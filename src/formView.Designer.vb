<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formView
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
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemFilePrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemFilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.編集EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.追加AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.変更CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.削除DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報AToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.buttonAdd = New System.Windows.Forms.Button()
        Me.buttonChange = New System.Windows.Forms.Button()
        Me.buttonDelete = New System.Windows.Forms.Button()
        Me.buttonEnd = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TrackBar3 = New System.Windows.Forms.TrackBar()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TrackBar4 = New System.Windows.Forms.TrackBar()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TrackBar5 = New System.Windows.Forms.TrackBar()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TrackBar6 = New System.Windows.Forms.TrackBar()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TrackBar7 = New System.Windows.Forms.TrackBar()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TrackBar8 = New System.Windows.Forms.TrackBar()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.日付DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.体重DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.最高血圧午前DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.最低血圧午前DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.脈拍午前DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.最高血圧午後DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.最低血圧午後DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.脈拍午後DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.症状などDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataSet1 = New 健康管理帳.DataSet1()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.編集EToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1074, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.保存SToolStripMenuItem, Me.ToolStripMenuItemFilePrintPreview, Me.ToolStripMenuItemFilePrint, Me.ToolStripMenuItemFileExit})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        '保存SToolStripMenuItem
        '
        Me.保存SToolStripMenuItem.Name = "保存SToolStripMenuItem"
        Me.保存SToolStripMenuItem.Text = "保存(&S)"
        '
        'ToolStripMenuItemFilePrintPreview
        '
        Me.ToolStripMenuItemFilePrintPreview.Name = "ToolStripMenuItemFilePrintPreview"
        Me.ToolStripMenuItemFilePrintPreview.Text = "印刷プレビュー(&V)"
        '
        'ToolStripMenuItemFilePrint
        '
        Me.ToolStripMenuItemFilePrint.Name = "ToolStripMenuItemFilePrint"
        Me.ToolStripMenuItemFilePrint.Text = "印刷(&P)"
        '
        'ToolStripMenuItemFileExit
        '
        Me.ToolStripMenuItemFileExit.Name = "ToolStripMenuItemFileExit"
        Me.ToolStripMenuItemFileExit.Text = "終了(&X)"
        '
        '編集EToolStripMenuItem
        '
        Me.編集EToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.追加AToolStripMenuItem, Me.変更CToolStripMenuItem, Me.削除DToolStripMenuItem})
        Me.編集EToolStripMenuItem.Name = "編集EToolStripMenuItem"
        Me.編集EToolStripMenuItem.Text = "編集(&E)"
        '
        '追加AToolStripMenuItem
        '
        Me.追加AToolStripMenuItem.Name = "追加AToolStripMenuItem"
        Me.追加AToolStripMenuItem.Text = "追加(&A)"
        '
        '変更CToolStripMenuItem
        '
        Me.変更CToolStripMenuItem.Name = "変更CToolStripMenuItem"
        Me.変更CToolStripMenuItem.Text = "変更(&C)"
        '
        '削除DToolStripMenuItem
        '
        Me.削除DToolStripMenuItem.Name = "削除DToolStripMenuItem"
        Me.削除DToolStripMenuItem.Text = "削除(&D)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バージョン情報AToolStripMenuItem2})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'バージョン情報AToolStripMenuItem2
        '
        Me.バージョン情報AToolStripMenuItem2.Name = "バージョン情報AToolStripMenuItem2"
        Me.バージョン情報AToolStripMenuItem2.Text = "バージョン情報(&A)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "氏名"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(50, 30)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox1.TabIndex = 2
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(215, 33)
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "グラフの最終日"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(305, 30)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 19)
        Me.DateTimePicker1.TabIndex = 4
        ' The chart ends on the date shown here; setting it raises ValueChanged, which sets dt3.
        Me.DateTimePicker1.Value = Date.Today
        '
        'TextBox5
        '
        Me.TextBox5.Multiline = True
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Location = New System.Drawing.Point(470, 28)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(470, 40)
        Me.TextBox5.TabIndex = 5
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(950, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox2.TabIndex = 6
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(995, 28)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox3.TabIndex = 7
        '
        'TabControl1
        '
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 75)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(1050, 615)
        Me.TabControl1.TabIndex = 8
        '
        'TabPage1
        '
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Controls.Add(Me.buttonAdd)
        Me.TabPage1.Controls.Add(Me.buttonChange)
        Me.TabPage1.Controls.Add(Me.buttonDelete)
        Me.TabPage1.Controls.Add(Me.buttonEnd)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1042, 589)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "記録"
        '
        'TabPage2
        '
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1042, 589)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "グラフ"
        '
        'TabPage3
        '
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Controls.Add(Me.PictureBox4)
        Me.TabPage3.Controls.Add(Me.PictureBox5)
        Me.TabPage3.Controls.Add(Me.TrackBar1)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.TrackBar2)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.TrackBar3)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.TrackBar4)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.TrackBar5)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.TrackBar6)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.TrackBar7)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.TrackBar8)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.ListBox2)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.Button6)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.ListBox1)
        Me.TabPage3.Controls.Add(Me.Button7)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.Button3)
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.PictureBox9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1042, 589)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "設定"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.日付DataGridViewTextBoxColumn, Me.体重DataGridViewTextBoxColumn, Me.最高血圧午前DataGridViewTextBoxColumn, Me.最低血圧午前DataGridViewTextBoxColumn, Me.脈拍午前DataGridViewTextBoxColumn, Me.最高血圧午後DataGridViewTextBoxColumn, Me.最低血圧午後DataGridViewTextBoxColumn, Me.脈拍午後DataGridViewTextBoxColumn, Me.症状などDataGridViewTextBoxColumn})
        Me.DataGridView1.DataMember = "DataTable1"
        Me.DataGridView1.DataSource = Me.DataSet1
        Me.DataGridView1.Location = New System.Drawing.Point(6, 6)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1030, 530)
        Me.DataGridView1.TabIndex = 0
        '
        'buttonAdd
        '
        Me.buttonAdd.UseVisualStyleBackColor = True
        Me.buttonAdd.Location = New System.Drawing.Point(6, 548)
        Me.buttonAdd.Name = "buttonAdd"
        Me.buttonAdd.Size = New System.Drawing.Size(75, 23)
        Me.buttonAdd.TabIndex = 1
        Me.buttonAdd.Text = "追加"
        '
        'buttonChange
        '
        Me.buttonChange.UseVisualStyleBackColor = True
        Me.buttonChange.Location = New System.Drawing.Point(90, 548)
        Me.buttonChange.Name = "buttonChange"
        Me.buttonChange.Size = New System.Drawing.Size(75, 23)
        Me.buttonChange.TabIndex = 2
        Me.buttonChange.Text = "変更"
        '
        'buttonDelete
        '
        Me.buttonDelete.UseVisualStyleBackColor = True
        Me.buttonDelete.Location = New System.Drawing.Point(174, 548)
        Me.buttonDelete.Name = "buttonDelete"
        Me.buttonDelete.Size = New System.Drawing.Size(75, 23)
        Me.buttonDelete.TabIndex = 3
        Me.buttonDelete.Text = "削除"
        '
        'buttonEnd
        '
        Me.buttonEnd.UseVisualStyleBackColor = True
        Me.buttonEnd.Location = New System.Drawing.Point(961, 548)
        Me.buttonEnd.Name = "buttonEnd"
        Me.buttonEnd.Size = New System.Drawing.Size(75, 23)
        Me.buttonEnd.TabIndex = 4
        Me.buttonEnd.Text = "終了"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(42, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1000, 450)
        Me.PictureBox1.TabIndex = 0
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 8)
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 1
        Me.Label53.Text = "kg"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "mmHg"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "250"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "200"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 220)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "150"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 250)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "135"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 320)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "100"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 350)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "85"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(6, 420)
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 9
        Me.Label52.Text = "50"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 440)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "(日)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(48, 462)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 11
        Me.Label8.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(48, 492)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "午前の血圧"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(160, 492)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 13
        Me.Label7.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(360, 492)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "午前の脈拍"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(472, 492)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 15
        Me.Label9.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(660, 492)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "体重"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(720, 492)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 17
        Me.Label14.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 522)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "午後の血圧"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(160, 522)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 19
        Me.Label10.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(360, 522)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "午後の脈拍"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(472, 522)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 21
        Me.Label12.Text = ""
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Location = New System.Drawing.Point(20, 20)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox4.TabIndex = 0
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Location = New System.Drawing.Point(20, 200)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox5.TabIndex = 1
        '
        'TrackBar1
        '
        Me.TrackBar1.Maximum = 255
        Me.TrackBar1.TickFrequency = 16
        Me.TrackBar1.Location = New System.Drawing.Point(90, 10)
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(200, 42)
        Me.TrackBar1.TabIndex = 2
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(300, 18)
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "0"
        '
        'TrackBar2
        '
        Me.TrackBar2.Maximum = 255
        Me.TrackBar2.TickFrequency = 16
        Me.TrackBar2.Location = New System.Drawing.Point(90, 52)
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(200, 42)
        Me.TrackBar2.TabIndex = 4
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(300, 60)
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "0"
        '
        'TrackBar3
        '
        Me.TrackBar3.Maximum = 255
        Me.TrackBar3.TickFrequency = 16
        Me.TrackBar3.Location = New System.Drawing.Point(90, 94)
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.Size = New System.Drawing.Size(200, 42)
        Me.TrackBar3.TabIndex = 6
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(300, 102)
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "0"
        '
        'TrackBar4
        '
        Me.TrackBar4.Maximum = 255
        Me.TrackBar4.TickFrequency = 16
        Me.TrackBar4.Location = New System.Drawing.Point(90, 136)
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.Size = New System.Drawing.Size(200, 42)
        Me.TrackBar4.TabIndex = 8
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(300, 144)
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 9
        Me.Label38.Text = "0"
        '
        'TrackBar5
        '
        Me.TrackBar5.Maximum = 255
        Me.TrackBar5.TickFrequency = 16
        Me.TrackBar5.Location = New System.Drawing.Point(90, 198)
        Me.TrackBar5.Name = "TrackBar5"
        Me.TrackBar5.Size = New System.Drawing.Size(200, 42)
        Me.TrackBar5.TabIndex = 10
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(300, 206)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 11
        Me.Label39.Text = "0"
        '
        'TrackBar6
        '
        Me.TrackBar6.Maximum = 255
        Me.TrackBar6.TickFrequency = 16
        Me.TrackBar6.Location = New System.Drawing.Point(90, 240)
        Me.TrackBar6.Name = "TrackBar6"
        Me.TrackBar6.Size = New System.Drawing.Size(200, 42)
        Me.TrackBar6.TabIndex = 12
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(300, 248)
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 13
        Me.Label40.Text = "0"
        '
        'TrackBar7
        '
        Me.TrackBar7.Maximum = 255
        Me.TrackBar7.TickFrequency = 16
        Me.TrackBar7.Location = New System.Drawing.Point(90, 282)
        Me.TrackBar7.Name = "TrackBar7"
        Me.TrackBar7.Size = New System.Drawing.Size(200, 42)
        Me.TrackBar7.TabIndex = 14
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(300, 290)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 15
        Me.Label41.Text = "0"
        '
        'TrackBar8
        '
        Me.TrackBar8.Maximum = 255
        Me.TrackBar8.TickFrequency = 16
        Me.TrackBar8.Location = New System.Drawing.Point(90, 324)
        Me.TrackBar8.Name = "TrackBar8"
        Me.TrackBar8.Size = New System.Drawing.Size(200, 42)
        Me.TrackBar8.TabIndex = 16
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(300, 332)
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 17
        Me.Label42.Text = "0"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 12
        Me.ListBox2.Location = New System.Drawing.Point(360, 20)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(220, 256)
        Me.ListBox2.TabIndex = 18
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 16.0!)
        Me.Label47.Location = New System.Drawing.Point(360, 290)
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 19
        Me.Label47.Text = "健康管理帳 123"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(360, 330)
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 20
        Me.Label48.Text = "MS UI Gothic"
        '
        'Button6
        '
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Location = New System.Drawing.Point(360, 360)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(90, 23)
        Me.Button6.TabIndex = 21
        Me.Button6.Text = "保存"
        '
        'Button1
        '
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Location = New System.Drawing.Point(460, 360)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 23)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "読込"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(620, 20)
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 23
        Me.Label34.Text = "名前の管理"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(620, 50)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 24
        Me.Label27.Text = "A 新しい名前"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(620, 68)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(200, 19)
        Me.TextBox1.TabIndex = 25
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(620, 100)
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 26
        Me.Label28.Text = "B 名前の一覧"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(620, 118)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(200, 196)
        Me.ListBox1.TabIndex = 27
        '
        'Button7
        '
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Location = New System.Drawing.Point(840, 66)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(110, 23)
        Me.Button7.TabIndex = 28
        Me.Button7.Text = "新規作成"
        '
        'Button4
        '
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Location = New System.Drawing.Point(840, 102)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(110, 23)
        Me.Button4.TabIndex = 29
        Me.Button4.Text = "名前の変更"
        '
        'Button3
        '
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Location = New System.Drawing.Point(840, 138)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(110, 23)
        Me.Button3.TabIndex = 30
        Me.Button3.Text = "削除"
        '
        'Button5
        '
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Location = New System.Drawing.Point(840, 174)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(110, 23)
        Me.Button5.TabIndex = 31
        Me.Button5.Text = "コピー"
        '
        'Button2
        '
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Location = New System.Drawing.Point(840, 210)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 23)
        Me.Button2.TabIndex = 32
        Me.Button2.Text = "メインに設定"
        '
        'PictureBox9
        '
        Me.PictureBox9.Location = New System.Drawing.Point(840, 260)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(110, 54)
        Me.PictureBox9.TabIndex = 33
        '
        '日付DataGridViewTextBoxColumn
        '
        Me.日付DataGridViewTextBoxColumn.DataPropertyName = "日付"
        Me.日付DataGridViewTextBoxColumn.HeaderText = "日付"
        Me.日付DataGridViewTextBoxColumn.Name = "日付DataGridViewTextBoxColumn"
        Me.日付DataGridViewTextBoxColumn.Width = 80
        '
        '体重DataGridViewTextBoxColumn
        '
        Me.体重DataGridViewTextBoxColumn.DataPropertyName = "体重"
        Me.体重DataGridViewTextBoxColumn.HeaderText = "体重"
        Me.体重DataGridViewTextBoxColumn.Name = "体重DataGridViewTextBoxColumn"
        Me.体重DataGridViewTextBoxColumn.Width = 60
        '
        '最高血圧午前DataGridViewTextBoxColumn
        '
        Me.最高血圧午前DataGridViewTextBoxColumn.DataPropertyName = "最高血圧＿午前"
        Me.最高血圧午前DataGridViewTextBoxColumn.HeaderText = "最高血圧(午前)"
        Me.最高血圧午前DataGridViewTextBoxColumn.Name = "最高血圧午前DataGridViewTextBoxColumn"
        Me.最高血圧午前DataGridViewTextBoxColumn.Width = 100
        '
        '最低血圧午前DataGridViewTextBoxColumn
        '
        Me.最低血圧午前DataGridViewTextBoxColumn.DataPropertyName = "最低血圧＿午前"
        Me.最低血圧午前DataGridViewTextBoxColumn.HeaderText = "最低血圧(午前)"
        Me.最低血圧午前DataGridViewTextBoxColumn.Name = "最低血圧午前DataGridViewTextBoxColumn"
        Me.最低血圧午前DataGridViewTextBoxColumn.Width = 100
        '
        '脈拍午前DataGridViewTextBoxColumn
        '
        Me.脈拍午前DataGridViewTextBoxColumn.DataPropertyName = "脈拍＿午前"
        Me.脈拍午前DataGridViewTextBoxColumn.HeaderText = "脈拍(午前)"
        Me.脈拍午前DataGridViewTextBoxColumn.Name = "脈拍午前DataGridViewTextBoxColumn"
        Me.脈拍午前DataGridViewTextBoxColumn.Width = 80
        '
        '最高血圧午後DataGridViewTextBoxColumn
        '
        Me.最高血圧午後DataGridViewTextBoxColumn.DataPropertyName = "最高血圧＿午後"
        Me.最高血圧午後DataGridViewTextBoxColumn.HeaderText = "最高血圧(午後)"
        Me.最高血圧午後DataGridViewTextBoxColumn.Name = "最高血圧午後DataGridViewTextBoxColumn"
        Me.最高血圧午後DataGridViewTextBoxColumn.Width = 100
        '
        '最低血圧午後DataGridViewTextBoxColumn
        '
        Me.最低血圧午後DataGridViewTextBoxColumn.DataPropertyName = "最低血圧＿午後"
        Me.最低血圧午後DataGridViewTextBoxColumn.HeaderText = "最低血圧(午後)"
        Me.最低血圧午後DataGridViewTextBoxColumn.Name = "最低血圧午後DataGridViewTextBoxColumn"
        Me.最低血圧午後DataGridViewTextBoxColumn.Width = 100
        '
        '脈拍午後DataGridViewTextBoxColumn
        '
        Me.脈拍午後DataGridViewTextBoxColumn.DataPropertyName = "脈拍＿午後"
        Me.脈拍午後DataGridViewTextBoxColumn.HeaderText = "脈拍(午後)"
        Me.脈拍午後DataGridViewTextBoxColumn.Name = "脈拍午後DataGridViewTextBoxColumn"
        Me.脈拍午後DataGridViewTextBoxColumn.Width = 80
        '
        '症状などDataGridViewTextBoxColumn
        '
        Me.症状などDataGridViewTextBoxColumn.DataPropertyName = "症状など"
        Me.症状などDataGridViewTextBoxColumn.HeaderText = "症状など"
        Me.症状などDataGridViewTextBoxColumn.Name = "症状などDataGridViewTextBoxColumn"
        Me.症状などDataGridViewTextBoxColumn.Width = 260
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "DataSet1"
        '
        'PrintDocument1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'formView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1074, 702)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "formView"
        Me.Text = "健康管理帳"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemFilePrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemFilePrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 編集EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 追加AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 変更CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 削除DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報AToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
End Class
