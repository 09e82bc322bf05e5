' Reads one row of the M_KEIJO table by its MOTAS_CODE and holds the row's columns in read-write
' properties. The caller sets Motas_code, calls SelectKeijoRecordByMOTAS with a DBAccess, and then
' reads the other properties. That method fills the fields from the first row found, or resets
' them all when nothing matches. Every property has a setter, but values the caller assigns are
' overwritten by the next select.
Imports log4net

''' <summary>
''' M_KEIJOテーブル操作クラス
''' </summary>
Public Class TblMKeijo

    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private m_strGroupName As String = String.Empty
    Private m_strBunrui As String = String.Empty
    Private m_strMotas_code As String = String.Empty
    Private m_strKeijyo As String = String.Empty
    Private m_datCreate_date As DateTime = Nothing
    Private m_datLastupdate As DateTime = Nothing


#Region "プロパティ"

    Public Property Group_Name() As String
        Get
            Return m_strGroupName
        End Get
        Set(ByVal Value As String)
            m_strGroupName = Value
        End Set
    End Property

    Public Property Bunrui() As String
        Get
            Return m_strBunrui
        End Get
        Set(ByVal Value As String)
            m_strBunrui = Value
        End Set
    End Property

    ''' <summary>
    ''' Motas_code is the only property the select reads; the others receive output, even though
    ''' they are settable.
    ''' </summary>
    Public Property Motas_code() As String
        Get
            Return m_strMotas_code
        End Get
        Set(ByVal Value As String)
            m_strMotas_code = Value
        End Set
    End Property

    Public Property Keijyo() As String
        Get
            Return m_strKeijyo
        End Get
        Set(ByVal Value As String)
            m_strKeijyo = Value
        End Set
    End Property

    Public Property Create_date() As DateTime
        Get
            Return m_datCreate_date
        End Get
        Set(ByVal Value As DateTime)
            m_datCreate_date = Value
        End Set
    End Property

    Public Property Lastupdate() As DateTime
        Get
            Return m_datLastupdate
        End Get
        Set(ByVal Value As DateTime)
            m_datLastupdate = Value
        End Set
    End Property

#End Region

#Region "メソッド"

    ''' <summary>
    ''' キー（MOTAS）でレコードを一件取得する
    ''' </summary>
    ''' <param name="typDba">DBアクセス</param>
    Public Function SelectKeijoRecordByMOTAS(ByRef typDba As DBAccess) As Long

        ' Returns the number of matching rows. A result of 0 clears every field, Motas_code
        ' included, so the key must be set again before another try. A result above 1 still loads
        ' just one row, and with no ORDER BY the database decides which.
        Try
            log4.Info("開始")

            '引数チェック                
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            Dim builder As New System.Text.StringBuilder
            builder.Append(" SELECT")
            builder.Append("  *")
            builder.Append(" FROM")
            builder.Append("  M_KEIJO")
            builder.Append(" WHERE 1 = 1")
            ' The key passes through Utility.AddSQuot before being joined into the SQL text after
            ' WHERE 1 = 1.
            builder.Append("  AND MOTAS_CODE = " & Utility.AddSQuot(m_strMotas_code))

            Dim dtbResult As DataTable = typDba.ExecRTbl(builder.ToString())
            Dim lngResult As Long = dtbResult.Rows.Count

            If lngResult = 0 Then
                clrProperty()
            Else
                ' 取得レコードがあった場合、プロパティへ設定する
                setProperty(dtbResult.Rows(0))
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", lngResult.ToString()))
            log4.Info("終了")
            Return lngResult

        Catch ex As Exception
            ' The exception is logged as Fatal and rethrown, so the caller sees every failure,
            ' including the null check above.
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

#End Region

#Region "プライベートメソッド"

    ''' <summary>
    ''' Restores the initial field values: empty strings, and DateTime.MinValue for both dates.
    ''' </summary>
    Private Sub clrProperty()

        Try
            log4.Info("開始")

            m_strGroupName = String.Empty
            m_strBunrui = String.Empty
            m_strMotas_code = String.Empty
            m_strKeijyo = String.Empty
            m_datCreate_date = Nothing
            m_datLastupdate = Nothing
            log4.Info("終了")

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Reads the six columns by name from the SELECT * row. If any is missing, the indexer throws
    ''' and the exception is logged and rethrown.
    ''' </summary>
    Private Sub setProperty(ByRef drRow As DataRow)

        Try
            log4.Info("開始")

            m_strGroupName = OracleHelper.ReplaceNullValueAsString(drRow("GROUP_NAME"))
            m_strBunrui = OracleHelper.ReplaceNullValueAsString(drRow("BUNRUI"))
            m_strMotas_code = OracleHelper.ReplaceNullValueAsString(drRow("MOTAS_CODE"))
            m_strKeijyo = OracleHelper.ReplaceNullValueAsString(drRow("KEIJYO"))
            m_datCreate_date = OracleHelper.ReplaceNullValueAsDateTime(drRow("CREATE_DATE"))
            m_datLastupdate = OracleHelper.ReplaceNullValueAsDateTime(drRow("LASTUPDATE"))
            log4.Info("終了")

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Sub

#End Region

End Class
