' Reads one row of the M_JIMUSHO table, chosen by the code given through Jimusho_code, and exposes
' its columns as read-only properties. SelectJimusho runs the query through a DBAccess instance.
' It then either copies the first row into the fields with setProperty or resets every field with
' clrProperty. The fields are the only state the methods share, so the properties hold table
' values only after SelectJimusho has returned. Entry, exit, the row count and any exception are
' logged.
Imports log4net

Public Class TblMJimusho

    ''' <summary>
    ''' Logger named after TblMJimusho, resolved once per instance when this field initializer runs
    ''' during construction.
    ''' </summary>
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private m_strJimusho_code As String = String.Empty
    Private m_strJimusho_name As String = String.Empty
    Private m_strJimusho_show As String = String.Empty
    Private m_strKensabu_code As String = String.Empty
    ''' <summary>
    ''' Numeric fields start at -99999999 and the DateTime fields at Nothing, which is
    ''' DateTime.MinValue. These are the values read back when no row has been loaded, and
    ''' clrProperty restores the same ones.
    ''' </summary>
    Private m_lngOrder_id As Long = -99999999
    Private m_lngIs_weater_change As Long = -99999999
    Private m_strKaisen_shubetsu As String = String.Empty
    Private m_strIp_address As String = String.Empty
    Private m_strFtp_host As String = String.Empty
    Private m_strFtp_user As String = String.Empty
    Private m_strFtp_password As String = String.Empty
    Private m_strSoap_url As String = String.Empty
    Private m_lngIs_watch As Long = -99999999
    Private m_lngSend_doubt_list As Long = -99999999
    Private m_lngSend_schedule As Long = -99999999
    Private m_lngSend_shokuin_info As Long = -99999999
    Private m_lngIs_minicar As Long = -99999999
    Private m_datCreate_date As DateTime = Nothing
    Private m_datLastupdate As DateTime = Nothing

    ''' <summary>
    ''' Write-only search key that cannot be read back. After a successful select the field holds
    ''' the JIMUSHO_CODE read from the row, and after a miss it is empty.
    ''' </summary>
    Public WriteOnly Property Jimusho_code() As String
        Set(ByVal Value As String)
            m_strJimusho_code = Value
        End Set
    End Property

    Public ReadOnly Property Jimusho_name() As String
        Get
            Return m_strJimusho_name
        End Get
    End Property

    Public ReadOnly Property Jimusho_show() As String
        Get
            Return m_strJimusho_show
        End Get
    End Property

    Public ReadOnly Property Kensabu_code() As String
        Get
            Return m_strKensabu_code
        End Get
    End Property

    Public ReadOnly Property Order_id() As Long
        Get
            Return m_lngOrder_id
        End Get
    End Property

    Public ReadOnly Property Is_weater_change() As Long
        Get
            Return m_lngIs_weater_change
        End Get
    End Property

    Public ReadOnly Property Kaisen_shubetsu() As String
        Get
            Return m_strKaisen_shubetsu
        End Get
    End Property

    Public ReadOnly Property Ip_address() As String
        Get
            Return m_strIp_address
        End Get
    End Property

    Public ReadOnly Property Ftp_host() As String
        Get
            Return m_strFtp_host
        End Get
    End Property

    Public ReadOnly Property Ftp_user() As String
        Get
            Return m_strFtp_user
        End Get
    End Property

    Public ReadOnly Property Ftp_password() As String
        Get
            Return m_strFtp_password
        End Get
    End Property

    Public ReadOnly Property Soap_url() As String
        Get
            Return m_strSoap_url
        End Get
    End Property

    Public ReadOnly Property Is_watch() As Long
        Get
            Return m_lngIs_watch
        End Get
    End Property

    Public ReadOnly Property Send_doubt_list() As Long
        Get
            Return m_lngSend_doubt_list
        End Get
    End Property

    Public ReadOnly Property Send_schedule() As Long
        Get
            Return m_lngSend_schedule
        End Get
    End Property

    Public ReadOnly Property Send_shokuin_info() As Long
        Get
            Return m_lngSend_shokuin_info
        End Get
    End Property

    Public ReadOnly Property Is_minicar() As Long
        Get
            Return m_lngIs_minicar
        End Get
    End Property

    Public ReadOnly Property Create_date() As DateTime
        Get
            Return m_datCreate_date
        End Get
    End Property

    Public ReadOnly Property Lastupdate() As DateTime
        Get
            Return m_datLastupdate
        End Get
    End Property

#Region "伝送・HTTPSユーティリティ"

    ''' <summary>
    ''' 事務所コードから対象事務所のみを取得する
    ''' </summary>
    ''' <param name="typDba">DBアクセス</param>
    Public Function SelectJimusho(ByRef typDba As DBAccess) As Long

        ' Returns the count of rows whose JIMUSHO_CODE equals the key, and loads only the first.
        ' Example: a code with no row gives 0, and every property then returns its default, the
        ' key included, so the key must be set again before retrying. A count above 1 still loads
        ' a single row, whichever one the database returns first.
        Try
            log4.Info("開始")

            '引数チェック                
            If typDba Is Nothing Then
                ' This check fails before any SQL is built, and the ArgumentNullException reaches
                ' the caller after the Fatal log in the Catch.
                Throw New ArgumentNullException
            End If

            Dim builder As New System.Text.StringBuilder
            builder.Append(" SELECT")
            builder.Append("  *")
            builder.Append(" FROM")
            builder.Append("  M_JIMUSHO")
            ' WHERE 1 = 1 lets the key condition begin with AND. The code passes through
            ' Utility.AddSQuot before it is joined into the SQL text.
            builder.Append(" WHERE 1 = 1")
            builder.Append("  AND JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))

            Dim dtbResult As DataTable = typDba.ExecRTbl(builder.ToString())
            Dim lngResult As Long = dtbResult.Rows.Count

            ' Both branches overwrite every field, so nothing from a previous select remains.
            If lngResult = 0 Then
                clrProperty()
            Else
                setProperty(dtbResult.Rows(0))
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", lngResult.ToString()))
            log4.Info("終了")
            Return lngResult

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 事務所関連のプロパティの初期化
    ''' </summary>
    Private Sub clrProperty()
        ' Mirrors the field initializers one for one. A field added to the class needs a matching
        ' line here and in setProperty, or it keeps its old value across selects.
        Try
            log4.Info("開始")
            m_strJimusho_code = String.Empty
            m_strJimusho_name = String.Empty
            m_strJimusho_show = String.Empty
            m_strKensabu_code = String.Empty
            m_lngOrder_id = -99999999
            m_lngIs_weater_change = -99999999
            m_strKaisen_shubetsu = String.Empty
            m_strIp_address = String.Empty
            m_strFtp_host = String.Empty
            m_strFtp_user = String.Empty
            m_strFtp_password = String.Empty
            m_strSoap_url = String.Empty
            m_lngIs_watch = -99999999
            m_lngSend_doubt_list = -99999999
            m_lngSend_schedule = -99999999
            m_lngSend_shokuin_info = -99999999
            m_lngIs_minicar = -99999999
            m_datCreate_date = Nothing
            m_datLastupdate = Nothing
            log4.Info("終了")

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' 事務所関連のプロパティの設定
    ''' </summary>
    ''' <param name="drRow">データセットの１レコード</param>
    Private Sub setProperty(ByRef drRow As DataRow)
        ' Reads nineteen columns by name from the SELECT * row. A missing column makes the DataRow
        ' indexer throw, and the exception is logged and rethrown. In that case the fields
        ' assigned before the failing line are already changed and the rest keep their old values.
        Try
            log4.Info("開始")
            m_strJimusho_code = OracleHelper.ReplaceNullValueAsString(drRow("JIMUSHO_CODE"))
            m_strJimusho_name = OracleHelper.ReplaceNullValueAsString(drRow("JIMUSHO_NAME"))
            m_strJimusho_show = OracleHelper.ReplaceNullValueAsString(drRow("JIMUSHO_SHOW"))
            m_strKensabu_code = OracleHelper.ReplaceNullValueAsString(drRow("KENSABU_CODE"))
            ' Numeric columns go through ReplaceNullValueAsLong and the two date columns through
            ' ReplaceNullValueAsDateTime, matching each field's type.
            m_lngOrder_id = OracleHelper.ReplaceNullValueAsLong(drRow("ORDER_ID"))
            m_lngIs_weater_change = OracleHelper.ReplaceNullValueAsLong(drRow("IS_WEATER_CHANGE"))
            m_strKaisen_shubetsu = OracleHelper.ReplaceNullValueAsString(drRow("KAISEN_SHUBETSU"))
            m_strIp_address = OracleHelper.ReplaceNullValueAsString(drRow("IP_ADDRESS"))
            m_strFtp_host = OracleHelper.ReplaceNullValueAsString(drRow("FTP_HOST"))
            m_strFtp_user = OracleHelper.ReplaceNullValueAsString(drRow("FTP_USER"))
            m_strFtp_password = OracleHelper.ReplaceNullValueAsString(drRow("FTP_PASSWORD"))
            m_strSoap_url = OracleHelper.ReplaceNullValueAsString(drRow("SOAP_URL"))
            m_lngIs_watch = OracleHelper.ReplaceNullValueAsLong(drRow("IS_WATCH"))
            m_lngSend_doubt_list = OracleHelper.ReplaceNullValueAsLong(drRow("SEND_DOUBT_LIST"))
            m_lngSend_schedule = OracleHelper.ReplaceNullValueAsLong(drRow("SEND_SCHEDULE"))
            m_lngSend_shokuin_info = OracleHelper.ReplaceNullValueAsLong(drRow("SEND_SHOKUIN_INFO"))
            m_lngIs_minicar = OracleHelper.ReplaceNullValueAsLong(drRow("IS_MINICAR"))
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
