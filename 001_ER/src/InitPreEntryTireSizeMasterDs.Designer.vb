''' <summary>
''' タイヤサイズマスタ(InitPreEntryTireSize.csv)の型付きデータセット
''' </summary>
Partial Public Class InitPreEntryTireSizeMasterDs
    Inherits DataSet

    Partial Public Class InitPreEntryTireSizeMasterDataTable
        Inherits DataTable

        Public Sub New()
            Me.TableName = "InitPreEntryTireSizeMaster"
            Me.Columns.Add("Value1", GetType(String))
        End Sub

        Public ReadOnly Property Value1Column As DataColumn
            Get
                Return Me.Columns("Value1")
            End Get
        End Property

        Public Sub AddInitPreEntryTireSizeMasterRow(ByVal Value1 As String)
            Me.Rows.Add(Value1)
        End Sub

        Protected Overrides Function CreateInstance() As DataTable
            Return New InitPreEntryTireSizeMasterDataTable()
        End Function
    End Class

End Class
