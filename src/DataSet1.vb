''' <summary>
''' The typed data set behind formView's grid: one table, DataTable1, holding a person's records
''' in the order of the columns of &lt;name&gt;BPData.csv.
''' </summary>
<System.ComponentModel.DesignerCategory("code")> _
Partial Public Class DataSet1
    Inherits System.Data.DataSet

    ''' <summary>
    ''' The set's only table. The constructor creates it, and the DataTable1 property exposes it
    ''' without a setter.
    ''' </summary>
    Private tableDataTable1 As DataTable1DataTable

    Public Sub New()
        ' The table is added to Tables here, so Clear on the set also empties this table's rows.
        tableDataTable1 = New DataTable1DataTable()
        Me.Tables.Add(tableDataTable1)
    End Sub

    Public ReadOnly Property DataTable1() As DataTable1DataTable
        Get
            Return tableDataTable1
        End Get
    End Property

    Partial Public Class DataTable1DataTable
        Inherits System.Data.TypedTableBase(Of DataTable1Row)

        Public Sub New()
            Me.TableName = "DataTable1"
            ' Each value is added by position, so this column order fixes the parameter order of
            ' AddDataTable1Row. Reordering the columns without changing that call would put values
            ' under the wrong headings.
            Me.Columns.Add("日付", GetType(Date))
            Me.Columns.Add("体重", GetType(Double))
            Me.Columns.Add("最高血圧＿午前", GetType(Integer))
            Me.Columns.Add("最低血圧＿午前", GetType(Integer))
            Me.Columns.Add("脈拍＿午前", GetType(Integer))
            Me.Columns.Add("最高血圧＿午後", GetType(Integer))
            Me.Columns.Add("最低血圧＿午後", GetType(Integer))
            Me.Columns.Add("脈拍＿午後", GetType(Integer))
            Me.Columns.Add("症状など", GetType(String))
        End Sub

        Public Sub AddDataTable1Row(ByVal 日付 As Date, ByVal 体重 As Double, ByVal 最高血圧＿午前 As Integer, ByVal 最低血圧＿午前 As Integer, ByVal 脈拍＿午前 As Integer, ByVal 最高血圧＿午後 As Integer, ByVal 最低血圧＿午後 As Integer, ByVal 脈拍＿午後 As Integer, ByVal 症状など As String)
            ' Rows.Add takes these values in column order and converts each one to its column's
            ' type. A value that cannot convert throws, and no row is added.
            Me.Rows.Add(日付, 体重, 最高血圧＿午前, 最低血圧＿午前, 脈拍＿午前, 最高血圧＿午後, 最低血圧＿午後, 脈拍＿午後, 症状など)
        End Sub

        Protected Overrides Function GetRowType() As System.Type
            ' This and NewRowFromBuilder make the table create DataTable1Row objects, so a row
            ' taken from Rows can be cast to DataTable1Row.
            Return GetType(DataTable1Row)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New DataTable1Row(builder)
        End Function
    End Class

    Partial Public Class DataTable1Row
        Inherits System.Data.DataRow

        ''' <summary>
        ''' The constructor is Friend, so new rows come through the table's builder rather than from
        ''' outside.
        ''' </summary>
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public ReadOnly Property 日付() As Date
            Get
                ' Each getter reads a cell by its column name and casts it. A DBNull cell makes
                ' the cast throw, so every getter expects its column to be filled.
                Return CType(Me("日付"), Date)
            End Get
        End Property

        Public ReadOnly Property 体重() As Double
            Get
                Return CType(Me("体重"), Double)
            End Get
        End Property

        Public ReadOnly Property 最高血圧＿午前() As Integer
            Get
                Return CType(Me("最高血圧＿午前"), Integer)
            End Get
        End Property

        Public ReadOnly Property 最低血圧＿午前() As Integer
            Get
                Return CType(Me("最低血圧＿午前"), Integer)
            End Get
        End Property

        Public ReadOnly Property 脈拍＿午前() As Integer
            Get
                Return CType(Me("脈拍＿午前"), Integer)
            End Get
        End Property

        Public ReadOnly Property 最高血圧＿午後() As Integer
            Get
                Return CType(Me("最高血圧＿午後"), Integer)
            End Get
        End Property

        Public ReadOnly Property 最低血圧＿午後() As Integer
            Get
                Return CType(Me("最低血圧＿午後"), Integer)
            End Get
        End Property

        Public ReadOnly Property 脈拍＿午後() As Integer
            Get
                Return CType(Me("脈拍＿午後"), Integer)
            End Get
        End Property

        Public ReadOnly Property 症状など() As String
            Get
                Return CType(Me("症状など"), String)
            End Get
        End Property
    End Class
End Class
