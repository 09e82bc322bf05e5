Imports log4net
Imports Oracle.DataAccess.Client

Public Class TblTShinsaShokai

    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Long fields start at -99999999 and dates at Date.MinValue. InsertShinsaShokai writes the
    ''' Long values straight into the SQL, so an unset Request_id or Shokai_bunrui is stored as
    ''' -99999999.
    ''' </summary>
    Private m_lngRequest_id As Long = -99999999
    Private m_strShadai_no As String = String.Empty
    Private m_strShadai_no_original As String = String.Empty
    Private m_strSerial_no As String = String.Empty
    Private m_strGendoki_katashiki As String = String.Empty
    Private m_strToroku_sikyokumei As String = String.Empty
    Private m_strToroku_bunrui As String = String.Empty
    Private m_strToroku_kana As String = String.Empty
    Private m_strToroku_bango As String = String.Empty
    Private m_datUketsuke_date As Date = Date.MinValue
    Private m_lngShokai_bunrui As Long = -99999999
    Private m_strShokai_shokuin_id As String = String.Empty
    Private m_datShokai_date As Date = Date.MinValue
    ''' <summary>
    ''' Shokai_result, Shokai_file and Shokai_done_date are not written by InsertShinsaShokai.
    ''' SelectShinsaShokai reads SHOKAI_RESULT and SHOKAI_FILE into a DataTable but does not copy
    ''' them into these fields.
    ''' </summary>
    Private m_lngShokai_result As Long = -99999999
    Private m_strShokai_file As String = String.Empty
    Private m_datShokai_done_date As Date = Date.MinValue
    ''' <summary>
    ''' Create_date and Lastupdate are not used by the insert, which stamps both columns with
    ''' SYSDATE instead.
    ''' </summary>
    Private m_datCreate_date As Date = Date.MinValue
    Private m_datLastupdate As Date = Date.MinValue
    ''' <summary>
    ''' The two dakoku values sit either side of the chassis number: the match query compares
    ''' against DAKOKU_1 || number || DAKOKU_2.
    ''' </summary>
    Private m_strShadai_no_dakoku_1 As String = String.Empty
    Private m_strShadai_no_dakoku_2 As String = String.Empty

    ''' <summary>
    ''' Each property only stores or returns its backing field, with no validation or conversion.
    ''' </summary>
    Public Property Request_id() As Long
        Get
            Return m_lngRequest_id
        End Get
        Set(ByVal Value As Long)
            m_lngRequest_id = Value
        End Set
    End Property

    Public Property Shadai_no() As String
        Get
            Return m_strShadai_no
        End Get
        Set(ByVal Value As String)
            m_strShadai_no = Value
        End Set
    End Property

    Public Property Shadai_no_original() As String
        Get
            Return m_strShadai_no_original
        End Get
        Set(ByVal Value As String)
            m_strShadai_no_original = Value
        End Set
    End Property

    Public Property Serial_no() As String
        Get
            Return m_strSerial_no
        End Get
        Set(ByVal Value As String)
            m_strSerial_no = Value
        End Set
    End Property

    Public Property Gendoki_katashiki() As String
        Get
            Return m_strGendoki_katashiki
        End Get
        Set(ByVal Value As String)
            m_strGendoki_katashiki = Value
        End Set
    End Property

    Public Property Toroku_sikyokumei() As String
        Get
            Return m_strToroku_sikyokumei
        End Get
        Set(ByVal Value As String)
            m_strToroku_sikyokumei = Value
        End Set
    End Property

    Public Property Toroku_bunrui() As String
        Get
            Return m_strToroku_bunrui
        End Get
        Set(ByVal Value As String)
            m_strToroku_bunrui = Value
        End Set
    End Property

    Public Property Toroku_kana() As String
        Get
            Return m_strToroku_kana
        End Get
        Set(ByVal Value As String)
            m_strToroku_kana = Value
        End Set
    End Property

    Public Property Toroku_bango() As String
        Get
            Return m_strToroku_bango
        End Get
        Set(ByVal Value As String)
            m_strToroku_bango = Value
        End Set
    End Property

    Public Property Uketsuke_date() As Date
        Get
            Return m_datUketsuke_date
        End Get
        Set(ByVal Value As Date)
            m_datUketsuke_date = Value
        End Set
    End Property

    Public Property Shokai_bunrui() As Long
        Get
            Return m_lngShokai_bunrui
        End Get
        Set(ByVal Value As Long)
            m_lngShokai_bunrui = Value
        End Set
    End Property

    Public Property Shokai_shokuin_id() As String
        Get
            Return m_strShokai_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strShokai_shokuin_id = Value
        End Set
    End Property

    Public Property Shokai_date() As Date
        Get
            Return m_datShokai_date
        End Get
        Set(ByVal Value As Date)
            m_datShokai_date = Value
        End Set
    End Property

    Public Property Shokai_result() As Long
        Get
            Return m_lngShokai_result
        End Get
        Set(ByVal Value As Long)
            m_lngShokai_result = Value
        End Set
    End Property

    Public Property Shokai_file() As String
        Get
            Return m_strShokai_file
        End Get
        Set(ByVal Value As String)
            m_strShokai_file = Value
        End Set
    End Property

    Public Property Shokai_done_date() As Date
        Get
            Return m_datShokai_done_date
        End Get
        Set(ByVal Value As Date)
            m_datShokai_done_date = Value
        End Set
    End Property

    Public Property Create_date() As Date
        Get
            Return m_datCreate_date
        End Get
        Set(ByVal Value As Date)
            m_datCreate_date = Value
        End Set
    End Property

    Public Property Lastupdate() As Date
        Get
            Return m_datLastupdate
        End Get
        Set(ByVal Value As Date)
            m_datLastupdate = Value
        End Set
    End Property


    Public Property Shadai_no_dakoku_1() As String
        Get
            Return m_strShadai_no_dakoku_1
        End Get
        Set(ByVal Value As String)
            m_strShadai_no_dakoku_1 = Value
        End Set
    End Property

    Public Property Shadai_no_dakoku_2() As String
        Get
            Return m_strShadai_no_dakoku_2
        End Get
        Set(ByVal Value As String)
            m_strShadai_no_dakoku_2 = Value
        End Set
    End Property

    ''' <summary>
    ''' 原紙車チェック
    ''' </summary>
    ''' <param name="typDba">(I/ )DBAccessクラスのインスタンス</param>
    ''' <param name="strShadaiNoDakoku1">(I/ )車台番号打刻1</param>
    ''' <param name="strShadaiNo">(I/ )車台番号</param>
    ''' <param name="strShadaiNoDakoku2">(I/ )車台番号打刻2</param>
    ''' <param name="strShadaiNoOriginal">(I/ )車台番号(原本)</param>
    ''' <param name="strSerialNo">(I/ )シリアル番号</param>
    ''' <returns>DataTable型の戻り値</returns>
    ''' <remarks></remarks>
    Public Function SelectFushinSharyoRequest( _
                            ByRef typDba As DBAccess, _
                            ByVal strShadaiNoDakoku1 As String, _
                            ByVal strShadaiNo As String, _
                            ByVal strShadaiNoDakoku2 As String, _
                            ByVal strShadaiNoOriginal As String, _
                            ByVal strSerialNo As String) As DataTable

        Try

            log4.Info("開始")
            ' Each parameter is logged by substituting its name and value into the placeholder
            ' text.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShadaiNoDakoku1"), "{1}", strShadaiNoDakoku1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShadaiNo"), "{1}", strShadaiNo))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShadaiNoDakoku2"), "{1}", strShadaiNoDakoku2))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShadaiNoOriginal"), "{1}", strShadaiNoOriginal))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strSerialNo"), "{1}", strSerialNo))

            ' The null check comes after parameter logging, so the values appear in the log even
            ' when the call fails.
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            ' 車台番号、車台番号(原本)、シリアル番号が入力されていない場合
            If Utility.IsNull(strShadaiNo) = True And Utility.IsNull(strShadaiNoOriginal) = True And Utility.IsNull(strSerialNo) = True Then
                ' When none of chassis number, original number or serial number is given, Nothing
                ' is returned rather than an empty table. Dakoku values alone never trigger a
                ' search, and callers must handle Nothing. The Finally block still logs the end.
                Return Nothing
            End If

            ' Counts the search groups already written, so OR is placed only between groups and
            ' never right after the opening parenthesis.
            Dim sameCheck As Integer = 0

            Dim strSql As New Text.StringBuilder

            strSql.AppendLine(" SELECT *")
            strSql.AppendLine(" FROM   T_SHINSA_SHOKAI")
            ' Only rows with SHOKAI_BUNRUI = 1 and a stored SHOKAI_FILE are candidates.
            ' InsertShinsaShokai never sets SHOKAI_FILE, so a freshly inserted row cannot match
            ' until that column is filled.
            strSql.AppendLine(" WHERE  SHOKAI_BUNRUI = 1")
            ' Append is used without a line break here, but the leading space in " AND(" keeps the
            ' two tokens apart.
            strSql.Append(" AND SHOKAI_FILE IS NOT NULL")
            ' This parenthesis wraps all the OR groups, closed at the end, so the alternatives as
            ' a whole are ANDed with the filters above. Without it, an OR branch would bypass
            ' SHOKAI_BUNRUI and SHOKAI_FILE.
            strSql.AppendLine(" AND(")

            If Utility.IsNull(strShadaiNo) = False Then

                '車台No
                strSql.AppendLine("  (")
                ' Matches when the stored dakoku marks plus the stored number without hyphens
                ' equal the input without hyphens. Oracle's || treats NULL as empty, so rows
                ' without marks compare on the number alone.
                strSql.AppendLine("     SHADAI_NO_DAKOKU_1 || REPLACE(SHADAI_NO, '-', '') || SHADAI_NO_DAKOKU_2 = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                strSql.AppendLine("     OR")
                strSql.AppendLine("     SHADAI_NO_DAKOKU_1 || REPLACE(SHADAI_NO, '-', '') || SHADAI_NO_DAKOKU_2 = ")
                ' Matches when the stored number equals the input wrapped in the given dakoku
                ' values. With DAKOKU_1 '*', SHADAI_NO 'AB-123' and DAKOKU_2 '*' stored, input
                ' 'AB-123' fails the first test ('*AB123*' vs 'AB123'). It passes here when '*'
                ' and '*' are passed in.
                strSql.AppendLine("" & Utility.AddSQuot(strShadaiNoDakoku1) & " || REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '') || " & Utility.AddSQuot(strShadaiNoDakoku2))
                strSql.AppendLine("     OR")
                ' Matches rows whose stored original number equals the input, with hyphens ignored
                ' on both sides.
                strSql.AppendLine("     REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                strSql.AppendLine("  )")
                sameCheck = sameCheck + 1

            End If

            ' The original-number input is checked against both the stored marked number and the
            ' stored original number. The dakoku parameters are not applied here.
            If Utility.IsNull(strShadaiNoOriginal) = False Then

                If sameCheck > 0 Then
                    strSql.AppendLine(" OR ")
                End If

                '車台No_original
                strSql.AppendLine("  (")
                strSql.AppendLine("    SHADAI_NO_DAKOKU_1 || REPLACE(SHADAI_NO, '-', '')  || SHADAI_NO_DAKOKU_2")
                strSql.AppendLine("      = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                strSql.AppendLine("    OR")
                strSql.AppendLine("    REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                strSql.AppendLine("  )")

                sameCheck = sameCheck + 1
            End If

            ' The serial number is compared exactly, with no hyphen removal. No counter increment
            ' follows because no group comes after it.
            If Utility.IsNull(strSerialNo) = False Then


                If sameCheck > 0 Then
                    strSql.AppendLine(" OR ")
                End If

                'シリアル番号
                strSql.AppendLine("  (")
                strSql.AppendLine("    SERIAL_NO = " & Utility.AddSQuot(strSerialNo))
                strSql.AppendLine("  )")

            End If

            ' At least one group is always written, since the early return covers the all-empty
            ' case, so this parenthesis never closes an empty condition. With only a serial given,
            ' the clause reduces to AND( ( SERIAL_NO = '...' ) ).
            strSql.AppendLine(" )")
            ' Newest requests come first, so row 0 is the most recent match.
            strSql.AppendLine(" ORDER BY REQUEST_ID DESC")    'REQUEST_ID降順で取得する。

            Return typDba.ExecRTbl(strSql.ToString())

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' Runs on every exit, including the early Nothing return and rethrown exceptions.
            log4.Info("終了")
        End Try

    End Function

    ''' <summary>
    ''' requestIDを取得する。
    ''' </summary>
    ''' <param name="typDba">(I/ )DBAccessクラスのインスタンス</param>
    ''' <returns>採番したrequestID</returns>
    ''' <remarks></remarks>
    Public Function GetRequestID(ByRef typDba As DBAccess) As Long

        Try

            log4.Info("開始")
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            Dim strSql As New System.Text.StringBuilder

            strSql.Append(" SELECT")
            ' Each call consumes one value from the Oracle sequence, even if the ID is never
            ' inserted, so stored IDs can have gaps. The caller is expected to assign the result
            ' to Request_id before calling InsertShinsaShokai.
            strSql.Append("  SEQ_T_SHINSA_SHOKAI.NEXTVAL")
            strSql.Append(" FROM")
            strSql.Append("  DUAL")

            ' SELECT from DUAL yields exactly one row, so Rows(0).Item(0) is the sequence value.
            Dim dtTable As DataTable = typDba.ExecRTbl(strSql.ToString)

            ' The value is converted once for the debug log and again for the return.
            log4.Debug(Replace("戻り値={0}", "{0}", OracleHelper.ReplaceNullValueAsLong(dtTable.Rows(0).Item(0)).ToString))
            log4.Info("終了")
            Return OracleHelper.ReplaceNullValueAsLong(dtTable.Rows(0).Item(0))

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 鑑定テーブルを登録する。
    ''' </summary>
    ''' <param name="typDba">(I/ )DBAccessクラスのインスタンス</param>
    ''' <returns>戻り値(CommonConst.Result.OK)</returns>
    Public Function InsertShinsaShokai(ByRef typDba As DBAccess) As Long

        Try

            log4.Info("開始")
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            Dim strSql As New System.Text.StringBuilder

            ' The row is built entirely from the instance fields, so all properties must be set
            ' first. Shokai_date, Create_date and Lastupdate are ignored in favour of SYSDATE.
            strSql.Append(" INSERT INTO T_SHINSA_SHOKAI")
            strSql.Append(" (")
            strSql.Append("   REQUEST_ID")
            strSql.Append("  ,SHADAI_NO_DAKOKU_1")
            strSql.Append("  ,SHADAI_NO")
            strSql.Append("  ,SHADAI_NO_DAKOKU_2")
            strSql.Append("  ,SHADAI_NO_ORIGINAL")
            strSql.Append("  ,SERIAL_NO")
            strSql.Append("  ,GENDOKI_KATASHIKI")
            strSql.Append("  ,TOROKU_SIKYOKUMEI")
            strSql.Append("  ,TOROKU_BUNRUI")
            strSql.Append("  ,TOROKU_KANA")
            strSql.Append("  ,TOROKU_BANGO")
            strSql.Append("  ,UKETSUKE_DATE")
            strSql.Append("  ,SHOKAI_BUNRUI")
            strSql.Append("  ,SHOKAI_SHOKUIN_ID")
            strSql.Append("  ,SHOKAI_DATE")
            strSql.Append("  ,CREATE_DATE")
            strSql.Append("  ,LASTUPDATE")
            strSql.Append(" )")
            strSql.Append(" VALUES")
            strSql.Append(" (")
            ' The Long is concatenated unquoted as a numeric literal. If Request_id was never set,
            ' -99999999 is inserted as the key.
            strSql.Append("   " & m_lngRequest_id)
            strSql.Append("   ," & Utility.AddSQuot(m_strShadai_no_dakoku_1))
            strSql.Append("  ," & Utility.AddSQuot(m_strShadai_no))
            strSql.Append("   ," & Utility.AddSQuot(m_strShadai_no_dakoku_2))
            strSql.Append("  ," & Utility.AddSQuot(m_strShadai_no_original))
            strSql.Append("  ," & Utility.AddSQuot(m_strSerial_no))
            strSql.Append("  ," & Utility.AddSQuot(m_strGendoki_katashiki))
            strSql.Append("  ," & Utility.AddSQuot(m_strToroku_sikyokumei))
            strSql.Append("  ," & Utility.AddSQuot(m_strToroku_bunrui))
            strSql.Append("  ," & Utility.AddSQuot(m_strToroku_kana))
            strSql.Append("  ," & Utility.AddSQuot(m_strToroku_bango))
            ' Only Uketsuke_date goes through Utility.AddToDate; the other date columns use the
            ' database clock.
            strSql.Append("  ," & Utility.AddToDate(m_datUketsuke_date))
            ' This value decides later visibility: SelectFushinSharyoRequest only considers rows
            ' where it is 1.
            strSql.Append("  ," & m_lngShokai_bunrui)
            strSql.Append("  ," & Utility.AddSQuot(m_strShokai_shokuin_id))
            ' SHOKAI_DATE, CREATE_DATE and LASTUPDATE all receive the database server's current
            ' time, not the client's.
            strSql.Append("   ,SYSDATE")
            strSql.Append("   ,SYSDATE")
            strSql.Append("   ,SYSDATE")
            strSql.Append(" )")

            log4.Info("INSERT")
            log4.Debug(Replace("キー項目={0}", "{0}", m_lngRequest_id.ToString))
            typDba.ExecCUD(strSql.ToString)
            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
            ' Returns 0 on success; failures surface as rethrown exceptions rather than return
            ' codes.
            Return 0

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Function

    ''' <summary>
    ''' T_SHINSA_SHOKAIより指定requestIDの照会結果と照会ファイルを取得する。
    ''' </summary>
    ''' <param name="typDba">(I/ )DBAccessクラスのインスタンス</param>
    ''' <param name="lngRequestID">(I/ )キー項目requestID</param>
    ''' <returns>検索結果</returns>
    ''' <remarks></remarks>
    Public Function SelectShinsaShokai( _
                        ByVal typDba As DBAccess, _
                        ByVal lngRequestID As Long) _
                        As DataTable

        Try

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngRequestID"), "{1}", lngRequestID.ToString))
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            Dim strSql As New System.Text.StringBuilder

            strSql.Append(" SELECT")
            strSql.Append("   SHOKAI_RESULT")
            strSql.Append("  ,SHOKAI_FILE")
            strSql.Append(" FROM")
            strSql.Append("  T_SHINSA_SHOKAI")
            strSql.Append(" WHERE")
            ' The numeric ID is concatenated unquoted. The returned table has no rows when the ID
            ' does not exist, and only SHOKAI_RESULT and SHOKAI_FILE are fetched. This object's
            ' fields are left unchanged.
            strSql.Append("  REQUEST_ID = " & lngRequestID)

            Return typDba.ExecRTbl(strSql.ToString)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' The end is logged whether the query succeeds or throws.
            log4.Info("終了")
        End Try
    End Function
End Class
