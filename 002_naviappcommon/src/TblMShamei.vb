' Reads one row of the M_SHAMEI table by MOTAS_CODE into private fields exposed as properties,
' including two extra columns read into the Shuyaku_ fields. The caller sets the write-only
' Motas_code, calls SelectShamei with a DBAccess, and reads the properties afterwards. setProperty
' copies in the first matching row, or clrProperty resets every field when none matches. Each
' Catch in the class logs the end message before rethrowing, so an end line is written whether or
' not the call fails.
Imports log4net

''' <summary>
''' M_SHAMEIテーブル操作クラス
''' </summary>
Public Class TblMShamei

    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private m_strMotas_code As String = String.Empty
    Private m_strMaker_name As String = String.Empty
    Private m_strKana_top As String = String.Empty
    ''' <summary>
    ''' -99999999 is what the numeric properties return when no row is loaded; clrProperty sets the
    ''' same value.
    ''' </summary>
    Private m_lngIs_import As Long = -99999999
    Private m_lngName_rank As Long = -99999999
    Private m_datCreate_date As DateTime = Nothing
    Private m_datLastupdate As DateTime = Nothing

    '==========================================================================
    ' 220-19 shuyaku is added 2012/11
    Private m_shuyaku_motas_code As String = String.Empty
    ''' <summary>
    ''' These two fields are filled from the SYUYAKU_MOTAS_CODE and SYUYAKU_MAKER_NAME columns. The
    ''' column spelling differs from the field names, so search for SYUYAKU when tracing them to the
    ''' table.
    ''' </summary>
    Private m_shuyaku_maker_name As String = String.Empty
    '==========================================================================

#Region "プロパティ"

    ''' <summary>
    ''' Write-only key read by SelectShamei. After a select it holds the MOTAS_CODE of the loaded
    ''' row, or empty after a miss.
    ''' </summary>
    Public WriteOnly Property Motas_code() As String
        Set(ByVal Value As String)
            m_strMotas_code = Value
        End Set
    End Property

    Public Property Maker_name() As String
        Get
            Return m_strMaker_name
        End Get
        Set(ByVal Value As String)
            m_strMaker_name = Value
        End Set
    End Property

    Public Property Kana_top() As String
        Get
            Return m_strKana_top
        End Get
        Set(ByVal Value As String)
            m_strKana_top = Value
        End Set
    End Property

    Public Property Is_import() As Long
        Get
            Return m_lngIs_import
        End Get
        Set(ByVal Value As Long)
            m_lngIs_import = Value
        End Set
    End Property

    Public Property Name_rank() As Long
        Get
            Return m_lngName_rank
        End Get
        Set(ByVal Value As Long)
            m_lngName_rank = Value
        End Set
    End Property

    Public Property Create_date() As DateTime
        Get
            Return m_datCreate_date
        End Get
        Set(ByVal Value As DateTime)
            m_datCreate_date = value
        End Set
    End Property

    Public Property Lastupdate() As DateTime
        Get
            Return m_datLastupdate
        End Get
        Set(ByVal Value As DateTime)
            m_datLastupdate = value
        End Set
    End Property

    '==========================================================================
    ' 220-19 shuyaku is added 2012/11
    Public Property Shuyaku_motas_code() As String
        Get
            Return m_shuyaku_motas_code
        End Get
        Set(ByVal Value As String)
            m_shuyaku_motas_code = Value
        End Set
    End Property

    Public Property Shuyaku_maker_name() As String
        Get
            Return m_shuyaku_maker_name
        End Get
        Set(ByVal Value As String)
            m_shuyaku_maker_name = Value
        End Set
    End Property
    '==========================================================================

#End Region

#Region "メソッド"

    ''' <summary>
    ''' キー（MOTAS）でレコードを一件取得する
    ''' </summary>
    ''' <param name="typDba">DBアクセス</param>
    Public Function SelectShamei(ByRef typDba As DBAccess) As Long

        ' Returns the number of rows with the given MOTAS_CODE. A count of 1 or more means found
        ' and 0 means not found, and only the first row is loaded. Example: a code matching
        ' nothing returns 0 and leaves Motas_code empty, so a retry needs the key set again.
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
            builder.Append("  M_SHAMEI")
            builder.Append(" WHERE 1 = 1")
            ' WHERE 1 = 1 keeps the key condition starting with AND; the key passes through
            ' Utility.AddSQuot first.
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
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

#End Region

#Region "プライベートメソッド"

    ''' <summary>
    ''' Resets all nine fields, the two Shuyaku_ fields included, to their declared defaults.
    ''' </summary>
    Private Sub clrProperty()

        Try
            log4.Info("開始")

            m_strMotas_code = String.Empty
            m_strMaker_name = String.Empty
            m_strKana_top = String.Empty
            m_lngIs_import = -99999999
            m_lngName_rank = -99999999
            m_datCreate_date = Nothing
            m_datLastupdate = Nothing
            '==========================================================================
            ' 220-19 shuyaku is added 2012/11  Shuyaku_motas_code を追加
            m_shuyaku_motas_code = String.Empty
            m_shuyaku_maker_name = String.Empty
            '==========================================================================

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try

        ' This line comes after End Try, so it runs only when no exception occurred; the Catch
        ' logs its own end line before rethrowing.
        log4.Info("終了")

    End Sub

    ''' <summary>
    ''' Reads nine columns by name, two of them the SYUYAKU_ columns. If the row lacks any of them,
    ''' the DataRow indexer throws and the exception is logged and rethrown, with the fields before
    ''' the failing line already set.
    ''' </summary>
    Private Sub setProperty(ByRef drRow As DataRow)

        Try
            log4.Info("開始")

            m_strMotas_code = OracleHelper.ReplaceNullValueAsString(drRow("MOTAS_CODE"))
            m_strMaker_name = OracleHelper.ReplaceNullValueAsString(drRow("MAKER_NAME"))
            m_strKana_top = OracleHelper.ReplaceNullValueAsString(drRow("KANA_TOP"))
            m_lngIs_import = OracleHelper.ReplaceNullValueAsLong(drRow("IS_IMPORT"))
            m_lngName_rank = OracleHelper.ReplaceNullValueAsLong(drRow("NAME_RANK"))
            m_datCreate_date = OracleHelper.ReplaceNullValueAsDateTime(drRow("CREATE_DATE"))
            m_datLastupdate = OracleHelper.ReplaceNullValueAsDateTime(drRow("LASTUPDATE"))
            '==========================================================================
            ' 220-19 shuyaku is added 2012/11  Shuyaku_motas_code を追加
            m_shuyaku_motas_code = OracleHelper.ReplaceNullValueAsString(drRow("SYUYAKU_MOTAS_CODE"))
            m_shuyaku_maker_name = OracleHelper.ReplaceNullValueAsString(drRow("SYUYAKU_MAKER_NAME"))
            '==========================================================================

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try

        log4.Info("終了")

    End Sub

#End Region

End Class
