' Reads and writes one reset record per SHAKEN_ID in T_SHINSA_RESET, and blanks option result
' columns in T_SHAKEN, all through the DBAccess object the caller passes in. SelectShinsaReset
' loads that record's two flags and pay count into instance fields, which the properties then
' expose. GenShinsaReset upserts the record and UpdateShakenReset sets one flag on an existing
' record; both take their values as parameters, not from the fields. Every public method logs its
' start, end and parameters, and logs then rethrows any exception.
Imports log4net
Imports System.Reflection
Imports System.Text
Imports System.Data



''' <summary>
''' 支所審査結果クリアクラス
''' </summary>
''' <remarks></remarks>
Public Class ShinsReset
    'ログ出力定義
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger( _
                                        MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' back flagのステータス 1=バックフラグON、0=バックフラグOFF
    ''' </summary>
    ''' <remarks></remarks>
    Private m_intHoanFlag As Integer = 0

    ''' <summary>
    ''' back flagのステータス 1=バックフラグON、0=バックフラグOFF
    ''' </summary>
    ''' <remarks></remarks>
    Private m_intKeisokuFlag As Integer = 0

    ''' <summary>
    ''' Starts at 1, and unlike the two flags it is not reset by SelectShinsaReset. When no row is
    ''' found it keeps 1 or whatever was last loaded or assigned.
    ''' </summary>
    Private m_intPayCount As Integer = 1

    ''' <summary>
    ''' HOANステータス
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property HoanFlag() As Integer
        Get
            Return m_intHoanFlag
        End Get
        Set(ByVal Value As Integer)
            ' Only the in-memory field changes; nothing here writes to the database.
            m_intHoanFlag = Value
        End Set
    End Property

    ''' <summary>
    ''' Keisokuステータス
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property KeisokuFlag() As Integer
        Get
            Return m_intKeisokuFlag
        End Get
        Set(ByVal Value As Integer)
            m_intKeisokuFlag = Value
        End Set
    End Property

    ''' <summary>
    ''' Payステータス
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PayCount() As Integer
        Get
            Return m_intPayCount
        End Get
        Set(ByVal Value As Integer)
            m_intPayCount = Value
        End Set
    End Property


    '検査情報取得
    '2009.07.28 追加
    ''' <summary>
    ''' 検査情報取得
    ''' </summary>
    ''' <param name="dba">
    ''' DBAccess
    ''' </param>
    ''' <param name="lngShakenID">
    ''' 車検証ID
    ''' </param>
    ''' <returns>
    ''' 取得件数
    ''' </returns>
    Public Function SelectShinsaReset(ByRef dba As DBAccess _
                                    , ByVal lngShakenID As Long) As Integer

        ' Only the first matching row is read into the fields, while the full match count is
        ' returned.
        Try
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}" _
                        , "{0}", "lngShakenID") _
                        , "{1}", lngShakenID.ToString()))

            Dim sbSQL As StringBuilder
            Dim dt As DataTable

            ' Cleared before the query so that a missing row reports both flags as 0, instead of
            ' values left over from an earlier call on the same instance.
            m_intHoanFlag = 0
            m_intKeisokuFlag = 0

            sbSQL = New StringBuilder()
            sbSQL.AppendLine("SELECT * FROM T_SHINSA_RESET")
            ' The id is appended as an unquoted numeric literal.
            sbSQL.AppendLine("WHERE SHAKEN_ID=" & lngShakenID.ToString())

            dt = New DataTable()
            ' The empty table created above is replaced by the one ExecRTbl returns.
            dt = dba.ExecRTbl(sbSQL.ToString())

            If dt.Rows.Count > 0 Then
                ' Compared as text, so only exactly "1" sets the flag; "0", other values or a
                ' DBNull (whose ToString is empty) leave it at 0.
                If dt.Rows(0).Item("RESET_HOAN").ToString.Equals("1") Then
                    m_intHoanFlag = 1
                End If
                If dt.Rows(0).Item("RESET_KEISOKU").ToString.Equals("1") Then
                    m_intKeisokuFlag = 1
                End If
                ' Integer.Parse throws if PAY_COUNT is null or not an integer; that exception
                ' reaches the general handler, which logs and rethrows it.
                m_intPayCount = Integer.Parse(dt.Rows(0).Item("PAY_COUNT").ToString)
            End If


            log4.Debug(Replace("戻り値={0}", "{0}", dt.Rows.Count.ToString()))

            ' Returns 0 when no row exists, so callers can treat a value greater than 0 as "record
            ' present".
            Return dt.Rows.Count

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            ' The Finally block still logs the end message after this rethrow.
            Throw ex

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally
            log4.Info("終了")

        End Try

    End Function


    '審査リセット情報作成
    '2009.07.28 追加
    Public Sub GenShinsaReset(ByRef dba As DBAccess _
                            , ByVal lngShakenID As Long _
                            , ByVal IsHoan As Long _
                            , ByVal intPaycount As Integer)
        Dim strHoan As String = "0"
        Dim strKeisoku As String = "0"


        Try
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}" _
                            , "{0}", "lngShakenID") _
                            , "{1}", lngShakenID.ToString()))

            log4.Debug(Replace(Replace("パラメータ {0}={1}" _
                            , "{0}", "IsHoan") _
                            , "{1}", IsHoan.ToString()))

            log4.Debug(Replace(Replace("パラメータ {0}={1}" _
                            , "{0}", "intPaycount") _
                            , "{1}", intPaycount.ToString()))


            ' Exactly one flag becomes "1": IsHoan = 1 gives hoan "1" and keisoku "0"; any other
            ' value, such as 0 or 2, gives hoan "0" and keisoku "1". On an existing row the other
            ' flag is therefore cleared.
            If IsHoan = 1 Then
                strHoan = "1"
                strKeisoku = "0"
            Else
                strHoan = "0"
                strKeisoku = "1"
            End If

            Dim sbSql As New StringBuilder()


            ' MERGE against DUAL performs an upsert in a single statement keyed on SHAKEN_ID: it
            ' updates the existing row or inserts a new one.
            sbSql.AppendLine("MERGE INTO T_SHINSA_RESET")
            sbSql.AppendLine("USING DUAL ON (T_SHINSA_RESET.SHAKEN_ID =" + Utility.AddSQuot(lngShakenID.ToString()) + ")")
            sbSql.AppendLine("  WHEN MATCHED THEN")
            sbSql.AppendLine("    UPDATE SET")
            sbSql.AppendLine("       RESET_HOAN = " + Utility.AddSQuot(strHoan))
            sbSql.AppendLine("      ,RESET_KEISOKU = " + Utility.AddSQuot(strKeisoku))
            ' PAY_COUNT is written as an unquoted number, both here and in the insert branch.
            sbSql.AppendLine("      ,PAY_COUNT = " & intPaycount)
            ' LASTUPDATE is set only when a row already exists; the insert column list omits it,
            ' so a new row's value comes from the table itself.
            sbSql.AppendLine("      ,LASTUPDATE = SYSDATE")
            sbSql.AppendLine("  WHEN NOT MATCHED THEN")
            sbSql.AppendLine("    INSERT")
            sbSql.AppendLine("    ( SHAKEN_ID, RESET_HOAN, RESET_KEISOKU, PAY_COUNT)")
            sbSql.AppendLine("    VALUES (")
            sbSql.AppendLine("       " + Utility.AddSQuot(lngShakenID.ToString()))
            sbSql.AppendLine("      ," + Utility.AddSQuot(strHoan))
            sbSql.AppendLine("      ," + Utility.AddSQuot(strKeisoku))
            sbSql.AppendLine("      ," & intPaycount)
            sbSql.AppendLine("    )")

            dba.ExecCUD(sbSql.ToString())


        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally
            log4.Info("終了")

        End Try

    End Sub


    ''' <summary>
    ''' Blanks the six K and six H option result columns for the T_SHAKEN row matching both
    ''' JIMUSHO_CODE and SHAKEN_ID. If no row matches, nothing changes and this code raises no
    ''' error. DBException is not handled separately here; the single handler logs and rethrows it.
    ''' </summary>
    Public Sub ShakenRusultClear(ByRef dba As DBAccess, ByVal JimushoCode As String, ByVal lngShakenID As Long)

        Try
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}" _
                        , "{0}", "JimushoCode") _
                        , "{1}", JimushoCode))

            log4.Debug(Replace(Replace("パラメータ {0}={1}" _
                        , "{0}", "lngShakenID") _
                        , "{1}", lngShakenID.ToString()))

            '----------------------------------------------------------------------
            'UPDATE T_SHAKEN
            '----------------------------------------------------------------------

            Dim sbSQL As New StringBuilder()

            sbSQL.AppendLine("UPDATE T_SHAKEN")
            sbSQL.AppendLine("SET")
            ' Oracle stores '' as NULL, so these columns end up null.
            sbSQL.AppendLine("    OPTION_K_RESULT_1 = ''")
            sbSQL.AppendLine("   ,OPTION_K_RESULT_2 = ''")
            sbSQL.AppendLine("   ,OPTION_K_RESULT_3 = ''")
            sbSQL.AppendLine("   ,OPTION_K_RESULT_4 = ''")
            sbSQL.AppendLine("   ,OPTION_K_RESULT_5 = ''")
            sbSQL.AppendLine("   ,OPTION_K_RESULT_6 = ''")
            sbSQL.AppendLine("   ,OPTION_H_RESULT_1 = ''")
            sbSQL.AppendLine("   ,OPTION_H_RESULT_2 = ''")
            sbSQL.AppendLine("   ,OPTION_H_RESULT_3 = ''")
            sbSQL.AppendLine("   ,OPTION_H_RESULT_4 = ''")
            sbSQL.AppendLine("   ,OPTION_H_RESULT_5 = ''")
            sbSQL.AppendLine("   ,OPTION_H_RESULT_6 = ''")
            sbSQL.AppendLine("   ,LASTUPDATE = SYSDATE")
            sbSQL.AppendLine(" WHERE JIMUSHO_CODE = " + Utility.AddSQuot(JimushoCode))
            sbSQL.AppendLine("   AND SHAKEN_ID = " + Utility.AddSQuot(lngShakenID.ToString()))

            log4.Info("UPDATE")
            ' Keys are logged with the same quoting used in the WHERE clause.
            log4.Debug(Replace("キー項目={0}" _
                 , "{0}", Utility.AddSQuot(JimushoCode).ToString))
            log4.Debug(Replace("キー項目={0}" _
                 , "{0}", Utility.AddSQuot(lngShakenID.ToString()).ToString))

            dba.ExecCUD(sbSQL.ToString())


        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally
            log4.Info("終了")

        End Try

    End Sub


    '審査リセット更新メソッド
    '2009.08.05追加
    Public Sub UpdateShakenReset(ByRef dba As DBAccess _
                                , ByVal lngShakenID As Long _
                                , ByVal IsHoan As Long)

        ' Sets one flag to '1' and leaves the other untouched, unlike GenShinsaReset, which sets
        ' both. It also leaves PAY_COUNT alone. There is no insert branch, so if no row exists for
        ' the SHAKEN_ID the update affects nothing.
        Try
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}" _
                    , "{0}", "lngShakenID") _
                    , "{1}", lngShakenID.ToString()))

            log4.Debug(Replace(Replace("パラメータ {0}={1}" _
                    , "{0}", "IsHoan") _
                    , "{1}", IsHoan.ToString()))

            '----------------------------------------------------------------------
            'UPDATE T_SHINSA_RESET
            '----------------------------------------------------------------------

            Dim sbSQL As New StringBuilder()

            sbSQL.AppendLine("UPDATE T_SHINSA_RESET")
            sbSQL.AppendLine("SET")
            ' IsHoan = 1 sets RESET_HOAN; any other value, e.g. 0, sets RESET_KEISOKU.
            If IsHoan = 1 Then
                sbSQL.AppendLine("       RESET_HOAN = '1'")
            Else
                sbSQL.AppendLine("       RESET_KEISOKU = '1'")
            End If
            ' The leading comma is valid because exactly one column assignment always precedes it.
            sbSQL.AppendLine("      ,LASTUPDATE = SYSDATE")
            sbSQL.AppendLine(" WHERE SHAKEN_ID = " + Utility.AddSQuot(lngShakenID.ToString()))

            log4.Info("UPDATE")
            log4.Debug(Replace("キー項目={0}" _
                 , "{0}", Utility.AddSQuot(lngShakenID.ToString)))

            ' The statement runs through the caller's DBAccess.
            dba.ExecCUD(sbSQL.ToString())


        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally
            log4.Info("終了")

        End Try

    End Sub

End Class
