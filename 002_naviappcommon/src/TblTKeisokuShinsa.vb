' Holds one record of the T_KEISOKU_SHINSA table in private fields, which are read and written
' through plain properties. It also has two lookups that fill those fields. CheckSharyoCode
' searches by vehicle code for an open row and loads only the three key columns (JIMUSHO_CODE,
' SHAKEN_ID, TSUSAN_COUNT). SelectKeisokuShinsa then uses whatever those three key fields
' currently hold to fetch the full row. So the key must be set first, either by CheckSharyoCode or
' through the three property setters. Both lookups reset the fields through clrProperty, or load
' them through setProperty, so an instance always reflects its most recent lookup. Every method
' logs an exception at Fatal level and then rethrows it.
Imports System.Text

''' <summary>
''' State lives in instance fields that persist between calls, so the key loaded by one method is
''' the input of the next. Share an instance only when that carry-over is intended.
''' </summary>
Public Class TblTKeisokuShinsa

    ' ロガー
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType)

    ' プロパティ用変数定義
    Private m_strJimusho_code As String = String.Empty
    ''' <summary>
    ''' Long fields use -99999999 as the "not loaded" value. clrProperty writes the same literal, so
    ''' if this sentinel is changed it must be changed in both places.
    ''' </summary>
    Private m_lngShaken_id As Long = -99999999
    Private m_lngTsusan_count As Long = -99999999
    Private m_lngHantei_count As Long = -99999999
    Private m_lngMiuketsuke_flag As Long = -99999999
    Private m_strChudan_pc As String = String.Empty
    Private m_lngOption_no As Long = -99999999
    Private m_strSharyo_code As String = String.Empty
    Private m_strCourse_id As String = String.Empty
    ''' <summary>
    ''' DateTime fields start at DateTime.MinValue, the "not loaded" value that clrProperty also
    ''' restores.
    ''' </summary>
    Private m_datUketsuke_date As DateTime = DateTime.MinValue
    Private m_strUketsuke_shokuin_id As String = String.Empty
    Private m_lngIs_uketsuke_hushinsha As Long = -99999999
    Private m_lngDocument_kind As Long = -99999999
    Private m_lngEnter_count As Long = -99999999
    Private m_strPre_shokuin_id As String = String.Empty
    Private m_datPre_date_time As DateTime = DateTime.MinValue
    Private m_strJukensha_code_shokuin_id As String = String.Empty
    Private m_datJukensha_code_date As DateTime = DateTime.MinValue
    Private m_strShakensho_shokuin_id As String = String.Empty
    Private m_datShakensho_date As DateTime = DateTime.MinValue
    Private m_strLast_shokuin_id As String = String.Empty
    Private m_datLast_date_time As DateTime = DateTime.MinValue
    Private m_strPda1_shokuin_id As String = String.Empty
    Private m_datPda1_date As DateTime = DateTime.MinValue
    Private m_strPda2_shokuin_id As String = String.Empty
    Private m_datPda2_date As DateTime = DateTime.MinValue
    Private m_strPda3_shokuin_id As String = String.Empty
    Private m_datPda3_date As DateTime = DateTime.MinValue
    Private m_strPda4_shokuin_id As String = String.Empty
    Private m_datPda4_date As DateTime = DateTime.MinValue
    ''' <summary>
    ''' Camera_count follows the same sentinel rule as the other Long fields: -99999999 until a row
    ''' is loaded.
    ''' </summary>
    Private m_lngCamera_count As Long = -99999999
    Private m_datCamera_date As DateTime = DateTime.MinValue
    Private m_strImage3d_shokuin_id As String = String.Empty
    Private m_datImage3d_date As DateTime = DateTime.MinValue
    Private m_strTsuchisho2_no As String = String.Empty
    Private m_strHantei As String = String.Empty
    Private m_strHantei_shokuin_id As String = String.Empty
    Private m_datHantei_date As DateTime = DateTime.MinValue
    Private m_lngPay_count As Long = -99999999
    Private m_lngRound_id As Long = -99999999
    Private m_lngCar_type As Long = -99999999
    Private m_datCreate_date As DateTime = DateTime.MinValue
    Private m_datLastupdate As DateTime = DateTime.MinValue
    ''' <summary>
    ''' Last of the 44 fields. A new column needs a field here, a property, a reset line in
    ''' clrProperty and a read line in setProperty.
    ''' </summary>
    Private m_strHoryu_riyu As String = String.Empty

    ' プロパティプロシージャ定義
    Public Property Jimusho_code() As String
        Get
            Return m_strJimusho_code
        End Get
        Set(ByVal Value As String)
            m_strJimusho_code = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter only stores the value. Nothing is written to the database by any property.
    ''' </summary>
    Public Property Shaken_id() As Long
        Get
            Return m_lngShaken_id
        End Get
        Set(ByVal Value As Long)
            m_lngShaken_id = Value
        End Set
    End Property

    ''' <summary>
    ''' Part of the lookup key. If it still holds -99999999, SelectKeisokuShinsa sends that literal
    ''' number in its query.
    ''' </summary>
    Public Property Tsusan_count() As Long
        Get
            Return m_lngTsusan_count
        End Get
        Set(ByVal Value As Long)
            m_lngTsusan_count = Value
        End Set
    End Property

    Public Property Hantei_count() As Long
        Get
            Return m_lngHantei_count
        End Get
        Set(ByVal Value As Long)
            m_lngHantei_count = Value
        End Set
    End Property

    ''' <summary>
    ''' CheckSharyoCode only matches database rows where this column equals 2. This property merely
    ''' mirrors the column after a full load.
    ''' </summary>
    Public Property Miuketsuke_flag() As Long
        Get
            Return m_lngMiuketsuke_flag
        End Get
        Set(ByVal Value As Long)
            m_lngMiuketsuke_flag = Value
        End Set
    End Property

    ''' <summary>
    ''' CheckSharyoCode accepts only rows where CHUDAN_PC is NULL in the database. After a full
    ''' load, the value here is whatever ReplaceNullValueAsString returned for that column.
    ''' </summary>
    Public Property Chudan_pc() As String
        Get
            Return m_strChudan_pc
        End Get
        Set(ByVal Value As String)
            m_strChudan_pc = Value
        End Set
    End Property

    Public Property Option_no() As Long
        Get
            Return m_lngOption_no
        End Get
        Set(ByVal Value As Long)
            m_lngOption_no = Value
        End Set
    End Property

    Public Property Sharyo_code() As String
        Get
            Return m_strSharyo_code
        End Get
        Set(ByVal Value As String)
            m_strSharyo_code = Value
        End Set
    End Property

    Public Property Course_id() As String
        Get
            Return m_strCourse_id
        End Get
        Set(ByVal Value As String)
            m_strCourse_id = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled from UKETSUKE_DATE by setProperty. It stays at DateTime.MinValue after
    ''' CheckSharyoCode, which does not read this column.
    ''' </summary>
    Public Property Uketsuke_date() As DateTime
        Get
            Return m_datUketsuke_date
        End Get
        Set(ByVal Value As DateTime)
            m_datUketsuke_date = Value
        End Set
    End Property

    Public Property Uketsuke_shokuin_id() As String
        Get
            Return m_strUketsuke_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strUketsuke_shokuin_id = Value
        End Set
    End Property

    Public Property Is_uketsuke_hushinsha() As Long
        Get
            Return m_lngIs_uketsuke_hushinsha
        End Get
        Set(ByVal Value As Long)
            m_lngIs_uketsuke_hushinsha = Value
        End Set
    End Property

    Public Property Document_kind() As Long
        Get
            Return m_lngDocument_kind
        End Get
        Set(ByVal Value As Long)
            m_lngDocument_kind = Value
        End Set
    End Property

    Public Property Enter_count() As Long
        Get
            Return m_lngEnter_count
        End Get
        Set(ByVal Value As Long)
            m_lngEnter_count = Value
        End Set
    End Property

    Public Property Pre_shokuin_id() As String
        Get
            Return m_strPre_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strPre_shokuin_id = Value
        End Set
    End Property

    Public Property Pre_date_time() As DateTime
        Get
            Return m_datPre_date_time
        End Get
        Set(ByVal Value As DateTime)
            m_datPre_date_time = Value
        End Set
    End Property

    Public Property Jukensha_code_shokuin_id() As String
        Get
            Return m_strJukensha_code_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strJukensha_code_shokuin_id = Value
        End Set
    End Property

    Public Property Jukensha_code_date() As DateTime
        Get
            Return m_datJukensha_code_date
        End Get
        Set(ByVal Value As DateTime)
            m_datJukensha_code_date = Value
        End Set
    End Property

    Public Property Shakensho_shokuin_id() As String
        Get
            Return m_strShakensho_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strShakensho_shokuin_id = Value
        End Set
    End Property

    Public Property Shakensho_date() As DateTime
        Get
            Return m_datShakensho_date
        End Get
        Set(ByVal Value As DateTime)
            m_datShakensho_date = Value
        End Set
    End Property

    Public Property Last_shokuin_id() As String
        Get
            Return m_strLast_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strLast_shokuin_id = Value
        End Set
    End Property

    Public Property Last_date_time() As DateTime
        Get
            Return m_datLast_date_time
        End Get
        Set(ByVal Value As DateTime)
            m_datLast_date_time = Value
        End Set
    End Property

    Public Property Pda1_shokuin_id() As String
        Get
            Return m_strPda1_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strPda1_shokuin_id = Value
        End Set
    End Property

    Public Property Pda1_date() As DateTime
        Get
            Return m_datPda1_date
        End Get
        Set(ByVal Value As DateTime)
            m_datPda1_date = Value
        End Set
    End Property

    Public Property Pda2_shokuin_id() As String
        Get
            Return m_strPda2_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strPda2_shokuin_id = Value
        End Set
    End Property

    Public Property Pda2_date() As DateTime
        Get
            Return m_datPda2_date
        End Get
        Set(ByVal Value As DateTime)
            m_datPda2_date = Value
        End Set
    End Property

    Public Property Pda3_shokuin_id() As String
        Get
            Return m_strPda3_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strPda3_shokuin_id = Value
        End Set
    End Property

    Public Property Pda3_date() As DateTime
        Get
            Return m_datPda3_date
        End Get
        Set(ByVal Value As DateTime)
            m_datPda3_date = Value
        End Set
    End Property

    Public Property Pda4_shokuin_id() As String
        Get
            Return m_strPda4_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strPda4_shokuin_id = Value
        End Set
    End Property

    Public Property Pda4_date() As DateTime
        Get
            Return m_datPda4_date
        End Get
        Set(ByVal Value As DateTime)
            m_datPda4_date = Value
        End Set
    End Property

    Public Property Camera_count() As Long
        Get
            Return m_lngCamera_count
        End Get
        Set(ByVal Value As Long)
            m_lngCamera_count = Value
        End Set
    End Property

    Public Property Camera_date() As DateTime
        Get
            Return m_datCamera_date
        End Get
        Set(ByVal Value As DateTime)
            m_datCamera_date = Value
        End Set
    End Property

    Public Property Image3d_shokuin_id() As String
        Get
            Return m_strImage3d_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strImage3d_shokuin_id = Value
        End Set
    End Property

    Public Property Image3d_date() As DateTime
        Get
            Return m_datImage3d_date
        End Get
        Set(ByVal Value As DateTime)
            m_datImage3d_date = Value
        End Set
    End Property

    Public Property Tsuchisho2_no() As String
        Get
            Return m_strTsuchisho2_no
        End Get
        Set(ByVal Value As String)
            m_strTsuchisho2_no = Value
        End Set
    End Property

    ''' <summary>
    ''' CheckSharyoCode skips rows whose HANTEI column is not NULL, so this value is only meaningful
    ''' after SelectKeisokuShinsa.
    ''' </summary>
    Public Property Hantei() As String
        Get
            Return m_strHantei
        End Get
        Set(ByVal Value As String)
            m_strHantei = Value
        End Set
    End Property

    Public Property Hantei_shokuin_id() As String
        Get
            Return m_strHantei_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strHantei_shokuin_id = Value
        End Set
    End Property

    Public Property Hantei_date() As DateTime
        Get
            Return m_datHantei_date
        End Get
        Set(ByVal Value As DateTime)
            m_datHantei_date = Value
        End Set
    End Property

    Public Property Pay_count() As Long
        Get
            Return m_lngPay_count
        End Get
        Set(ByVal Value As Long)
            m_lngPay_count = Value
        End Set
    End Property

    Public Property Round_id() As Long
        Get
            Return m_lngRound_id
        End Get
        Set(ByVal Value As Long)
            m_lngRound_id = Value
        End Set
    End Property

    Public Property Car_type() As Long
        Get
            Return m_lngCar_type
        End Get
        Set(ByVal Value As Long)
            m_lngCar_type = Value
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

    'LASTUPDATE
    Public Property Lastupdate() As DateTime
        Get
            Return m_datLastupdate
        End Get
        Set(ByVal Value As DateTime)
            m_datLastupdate = Value
        End Set
    End Property

    '保留理由
    Public Property Horyu_riyu() As String
        Get
            Return m_strHoryu_riyu
        End Get
        Set(ByVal Value As String)
            m_strHoryu_riyu = Value
        End Set
    End Property


#Region " 検測新車状況：メソッド "

    ''' <summary>
    ''' 自動車番号チェック
    ''' </summary>
    Public Function CheckSharyoCode(ByRef typDba As DBAccess, _
                              ByVal strSharyo_code As String) As Long

        ' Every exception, including the ArgumentNullException below, goes to the Catch block, is
        ' logged at Fatal level, and is rethrown to the caller.
        Try
            '-----------------------------------------------------
            '開始ログ 
            '-----------------------------------------------------
            log4.Info("開始")

            ' Builds the log text by swapping the {0} and {1} placeholders with Replace rather
            ' than String.Format.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strSharyo_code"), "{1}", strSharyo_code))

            '------------------------------------------------------
            '引数チェック
            '------------------------------------------------------
            If typDba Is Nothing Then
                ' Only the database accessor is checked. The vehicle code is passed on to the SQL
                ' without any validation.
                Throw New ArgumentNullException()
            End If

            '------------------------------------------------------
            '項目定義
            '------------------------------------------------------
            Dim strSQL As New StringBuilder
            Dim dt As DataTable
            Dim lngResultCnt As Long

            '------------------------------------------------------
            'SQL(SELECT)作成
            '------------------------------------------------------
            strSQL.Append(" SELECT")
            ' The three columns are read back by position (Item(0), Item(1), Item(2)), so their
            ' order here must match the assignments in the Else branch.
            strSQL.Append("   JIMUSHO_CODE")
            strSQL.Append("  ,SHAKEN_ID")
            strSQL.Append("  ,TSUSAN_COUNT")
            strSQL.Append(" FROM")
            strSQL.Append("  T_KEISOKU_SHINSA")
            ' The constant-true condition lets every following filter begin with AND.
            strSQL.Append(" WHERE 1 = 1")
            ' The code is wrapped by Utility.AddSQuot and then concatenated straight into the SQL
            ' text.
            strSQL.Append("  AND SHARYO_CODE = " & Utility.AddSQuot(strSharyo_code))
            ' Concatenating the Long literal 2L yields the text "MIUKETSUKE_FLAG = 2".
            strSQL.Append("  AND MIUKETSUKE_FLAG = " & 2L)
            ' This and the next filter keep only rows where both CHUDAN_PC and HANTEI are still
            ' NULL.
            strSQL.Append("  AND CHUDAN_PC IS NULL")
            strSQL.Append("  AND HANTEI IS NULL")

            '------------------------------------------------------
            'SELECT実行
            '------------------------------------------------------
            dt = typDba.ExecRTbl(strSQL.ToString)
            ' Any number of rows may come back. Only the count and the first row are used below.
            lngResultCnt = dt.Rows.Count

            ' The clear runs before both branches. On no match, every field is at its default; on
            ' a match, only the three key fields are filled and the other 41 keep their defaults
            ' until SelectKeisokuShinsa runs.
            clrProperty()

            ' Returns the literal 2 for no match and 1 for a match. The log line prints
            ' CommonConst.Result.NO or YES, but the returned numbers are these literals.
            If lngResultCnt = 0 Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NO.ToString))
                log4.Info("終了")
                Return 2
            Else
                ' There is no ORDER BY, so when several open rows share the vehicle code, which
                ' one becomes the key is up to the database.
                m_strJimusho_code = OracleHelper.ReplaceNullValueAsString(dt.Rows(0).Item(0))
                m_lngShaken_id = OracleHelper.ReplaceNullValueAsLong(dt.Rows(0).Item(1))
                m_lngTsusan_count = OracleHelper.ReplaceNullValueAsLong(dt.Rows(0).Item(2))

                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.YES.ToString))
                log4.Info("終了")
                Return 1
            End If

        Catch ex As Exception
            ' Logs the full exception at Fatal level before rethrowing it, so the caller gets the
            ' same exception type.
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 検測新車状況取得
    ''' </summary>
    Public Function SelectKeisokuShinsa(ByRef typDba As DBAccess) As Long

        ' Uses the same error pattern as CheckSharyoCode: the exception is logged at Fatal level
        ' and rethrown.
        Try
            '-----------------------------------------------------
            '開始ログ 
            '-----------------------------------------------------
            log4.Info("開始")

            '------------------------------------------------------
            '引数チェック
            '------------------------------------------------------
            If typDba Is Nothing Then
                ' typDba is the only input that is validated. The key comes from the fields, and
                ' they are used without any check.
                Throw New ArgumentNullException()
            End If

            '------------------------------------------------------
            '項目定義
            '------------------------------------------------------
            Dim strSQL As New StringBuilder
            Dim dt As DataTable
            Dim lngResultCnt As Long

            '------------------------------------------------------
            'SQL(SELECT)作成
            '------------------------------------------------------
            strSQL.Append(" SELECT")
            ' Selects every column because setProperty reads each one by name. Any column name
            ' there that the table lacks makes drRow.Item throw.
            strSQL.Append("  *")
            strSQL.Append(" FROM")
            strSQL.Append("  T_KEISOKU_SHINSA")
            strSQL.Append(" WHERE 1 = 1")
            ' The key is taken from the current fields. For example, after CheckSharyoCode loads
            ' SHAKEN_ID 15 and TSUSAN_COUNT 2, the clause reads "AND SHAKEN_ID = 15 AND
            ' TSUSAN_COUNT = 2" plus the quoted office code.
            strSQL.Append("  AND JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
            ' If no key was ever set, -99999999 is inserted here, so only a row that actually
            ' stores that number could match.
            strSQL.Append("  AND SHAKEN_ID = " & m_lngShaken_id)
            strSQL.Append("  AND TSUSAN_COUNT = " & m_lngTsusan_count)

            '------------------------------------------------------
            'SELECT実行
            '------------------------------------------------------
            dt = typDba.ExecRTbl(strSQL.ToString)
            ' The row count becomes the return value, and it decides between clearing and loading
            ' the fields.
            lngResultCnt = dt.Rows.Count

            If lngResultCnt = 0 Then
                ' With no row found, the fields are reset, so stale values from an earlier lookup
                ' do not survive.
                clrProperty()
            Else
                ' Only the first row is loaded. If the key matches more than one row, the others
                ' are ignored.
                setProperty(dt.Rows(0))
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", lngResultCnt.ToString))
            log4.Info("終了")
            ' Unlike CheckSharyoCode's 1/2 result, this returns the raw row count: 0 means not
            ' found, and any positive number means found.
            Return lngResultCnt

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

#End Region

#Region " 検測新車状況：プライベートメソッド "

    ''' <summary>
    ''' プロパティクリア
    ''' </summary>
    Public Sub clrProperty()

        ' Resets every field to the exact default it was declared with. SelectKeisokuShinsa calls
        ' it on a miss and CheckSharyoCode calls it before each lookup.
        Try
            '-----------------------------------------------------
            '開始ログ 
            '-----------------------------------------------------
            log4.Info("開始")

            ' The order follows the field declarations, which makes it easy to confirm that all 44
            ' fields are reset when a field is added.
            m_strJimusho_code = String.Empty
            m_lngShaken_id = -99999999
            m_lngTsusan_count = -99999999
            m_lngHantei_count = -99999999
            m_lngMiuketsuke_flag = -99999999
            m_strChudan_pc = String.Empty
            m_lngOption_no = -99999999
            m_strSharyo_code = String.Empty
            m_strCourse_id = String.Empty
            m_datUketsuke_date = DateTime.MinValue
            m_strUketsuke_shokuin_id = String.Empty
            m_lngIs_uketsuke_hushinsha = -99999999
            m_lngDocument_kind = -99999999
            m_lngEnter_count = -99999999
            m_strPre_shokuin_id = String.Empty
            m_datPre_date_time = DateTime.MinValue
            m_strJukensha_code_shokuin_id = String.Empty
            m_datJukensha_code_date = DateTime.MinValue
            m_strShakensho_shokuin_id = String.Empty
            m_datShakensho_date = DateTime.MinValue
            m_strLast_shokuin_id = String.Empty
            m_datLast_date_time = DateTime.MinValue
            m_strPda1_shokuin_id = String.Empty
            m_datPda1_date = DateTime.MinValue
            m_strPda2_shokuin_id = String.Empty
            m_datPda2_date = DateTime.MinValue
            m_strPda3_shokuin_id = String.Empty
            m_datPda3_date = DateTime.MinValue
            m_strPda4_shokuin_id = String.Empty
            m_datPda4_date = DateTime.MinValue
            m_lngCamera_count = -99999999
            m_datCamera_date = DateTime.MinValue
            m_strImage3d_shokuin_id = String.Empty
            m_datImage3d_date = DateTime.MinValue
            m_strTsuchisho2_no = String.Empty
            m_strHantei = String.Empty
            m_strHantei_shokuin_id = String.Empty
            m_datHantei_date = DateTime.MinValue
            m_lngPay_count = -99999999
            m_lngRound_id = -99999999
            m_lngCar_type = -99999999
            m_datCreate_date = DateTime.MinValue
            m_datLastupdate = DateTime.MinValue
            m_strHoryu_riyu = String.Empty

        Catch objDBEx As DBException
            log4.Fatal("エクセプション", objDBEx)
            Throw objDBEx
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' The end-of-method log is written in Finally, so it appears both after a normal exit
            ' and after a rethrown exception.
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' プロパティセット
    ''' </summary>
    Private Sub setProperty(ByRef drRow As DataRow)

        ' Copies one DataRow into all 44 fields by column name. Each value goes through an
        ' OracleHelper conversion that matches the field's type (String, Long or DateTime).
        Try
            '-----------------------------------------------------
            '開始ログ 
            '-----------------------------------------------------
            log4.Info("開始")

            ' Columns are read by name rather than position, so this works with the SELECT *
            ' column order. The names must match the table exactly.
            m_strJimusho_code = OracleHelper.ReplaceNullValueAsString(drRow.Item("JIMUSHO_CODE"))
            m_lngShaken_id = OracleHelper.ReplaceNullValueAsLong(drRow.Item("SHAKEN_ID"))
            m_lngTsusan_count = OracleHelper.ReplaceNullValueAsLong(drRow.Item("TSUSAN_COUNT"))
            m_lngHantei_count = OracleHelper.ReplaceNullValueAsLong(drRow.Item("HANTEI_COUNT"))
            m_lngMiuketsuke_flag = OracleHelper.ReplaceNullValueAsLong(drRow.Item("MIUKETSUKE_FLAG"))
            m_strChudan_pc = OracleHelper.ReplaceNullValueAsString(drRow.Item("CHUDAN_PC"))
            m_lngOption_no = OracleHelper.ReplaceNullValueAsLong(drRow.Item("OPTION_NO"))
            m_strSharyo_code = OracleHelper.ReplaceNullValueAsString(drRow.Item("SHARYO_CODE"))
            m_strCourse_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("COURSE_ID"))
            ' Date columns go through ReplaceNullValueAsDateTime, while text and numeric columns
            ' use the String and Long conversions.
            m_datUketsuke_date = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("UKETSUKE_DATE"))
            m_strUketsuke_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("UKETSUKE_SHOKUIN_ID"))
            m_lngIs_uketsuke_hushinsha = OracleHelper.ReplaceNullValueAsLong(drRow.Item("IS_UKETSUKE_HUSHINSHA"))
            m_lngDocument_kind = OracleHelper.ReplaceNullValueAsLong(drRow.Item("DOCUMENT_KIND"))
            m_lngEnter_count = OracleHelper.ReplaceNullValueAsLong(drRow.Item("ENTER_COUNT"))
            m_strPre_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("PRE_SHOKUIN_ID"))
            m_datPre_date_time = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("PRE_DATE_TIME"))
            m_strJukensha_code_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("JUKENSHA_CODE_SHOKUIN_ID"))
            m_datJukensha_code_date = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("JUKENSHA_CODE_DATE"))
            m_strShakensho_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("SHAKENSHO_SHOKUIN_ID"))
            m_datShakensho_date = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("SHAKENSHO_DATE"))
            m_strLast_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("LAST_SHOKUIN_ID"))
            m_datLast_date_time = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("LAST_DATE_TIME"))
            m_strPda1_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("PDA1_SHOKUIN_ID"))
            m_datPda1_date = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("PDA1_DATE"))
            m_strPda2_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("PDA2_SHOKUIN_ID"))
            m_datPda2_date = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("PDA2_DATE"))
            m_strPda3_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("PDA3_SHOKUIN_ID"))
            m_datPda3_date = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("PDA3_DATE"))
            m_strPda4_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("PDA4_SHOKUIN_ID"))
            m_datPda4_date = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("PDA4_DATE"))
            m_lngCamera_count = OracleHelper.ReplaceNullValueAsLong(drRow.Item("CAMERA_COUNT"))
            m_datCamera_date = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("CAMERA_DATE"))
            m_strImage3d_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("IMAGE3D_SHOKUIN_ID"))
            m_datImage3d_date = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("IMAGE3D_DATE"))
            m_strTsuchisho2_no = OracleHelper.ReplaceNullValueAsString(drRow.Item("TSUCHISHO2_NO"))
            m_strHantei = OracleHelper.ReplaceNullValueAsString(drRow.Item("HANTEI"))
            m_strHantei_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow.Item("HANTEI_SHOKUIN_ID"))
            m_datHantei_date = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("HANTEI_DATE"))
            m_lngPay_count = OracleHelper.ReplaceNullValueAsLong(drRow.Item("PAY_COUNT"))
            m_lngRound_id = OracleHelper.ReplaceNullValueAsLong(drRow.Item("ROUND_ID"))
            m_lngCar_type = OracleHelper.ReplaceNullValueAsLong(drRow.Item("CAR_TYPE"))
            m_datCreate_date = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("CREATE_DATE"))
            m_datLastupdate = OracleHelper.ReplaceNullValueAsDateTime(drRow.Item("LASTUPDATE"))
            ' This is the last column read. If any column is missing, the exception is thrown
            ' partway through, so fields already assigned from this row keep their new values
            ' while the rest keep their previous ones.
            m_strHoryu_riyu = OracleHelper.ReplaceNullValueAsString(drRow.Item("HORYU_RIYU"))

        Catch objDBEx As DBException
            ' The row reads and assignments are all inside this Try, so any failure is logged at
            ' Fatal level and rethrown to SelectKeisokuShinsa, which logs it again.
            log4.Fatal("エクセプション", objDBEx)
            Throw objDBEx
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' The end-of-method log is written in Finally, so it pairs with the start log even
            ' when a column read fails.
            log4.Info("終了")
        End Try
    End Sub

#End Region

End Class
