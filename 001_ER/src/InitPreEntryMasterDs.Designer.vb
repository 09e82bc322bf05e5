''' <summary>
''' コードマスタ(InitPreEntry.csv)の型付きデータセット
''' </summary>
Partial Public Class InitPreEntryMasterDs
    Inherits DataSet

    Partial Public Class InitPreEntryMasterDataTable
        Inherits DataTable

        Public Sub New()
            Me.TableName = "InitPreEntryMaster"
            Me.Columns.Add("Kbn", GetType(String))
            Me.Columns.Add("DisplayOrder", GetType(Integer))
            Me.Columns.Add("Cd", GetType(String))
            Me.Columns.Add("Value1", GetType(String))
            Me.Columns.Add("Value2", GetType(String))
            Me.Columns.Add("Value3", GetType(String))
        End Sub

        Public ReadOnly Property CdColumn As DataColumn
            Get
                Return Me.Columns("Cd")
            End Get
        End Property

        Public ReadOnly Property Value1Column As DataColumn
            Get
                Return Me.Columns("Value1")
            End Get
        End Property

        Public Function AddInitPreEntryMasterRow(ByVal Kbn As String, ByVal DisplayOrder As Integer, ByVal Cd As String,
                                                 ByVal Value1 As String, ByVal Value2 As String, ByVal Value3 As String) As InitPreEntryMasterRow
            Dim row As InitPreEntryMasterRow = CType(Me.NewRow(), InitPreEntryMasterRow)
            row.ItemArray = New Object() {Kbn, DisplayOrder, Cd, Value1, Value2, Value3}
            Me.Rows.Add(row)
            Return row
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New InitPreEntryMasterDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New InitPreEntryMasterRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(InitPreEntryMasterRow)
        End Function
    End Class

    Partial Public Class InitPreEntryMasterRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public ReadOnly Property Kbn As String
            Get
                Return CType(Me("Kbn"), String)
            End Get
        End Property

        Public ReadOnly Property Cd As String
            Get
                Return CType(Me("Cd"), String)
            End Get
        End Property

        Public ReadOnly Property Value1 As String
            Get
                Return CType(Me("Value1"), String)
            End Get
        End Property

        Public ReadOnly Property Value2 As String
            Get
                Return CType(Me("Value2"), String)
            End Get
        End Property

        Public ReadOnly Property Value3 As String
            Get
                Return CType(Me("Value3"), String)
            End Get
        End Property
    End Class

End Class
