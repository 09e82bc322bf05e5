' Wraps one Oracle connection and at most one pending transaction behind a small set of calls,
' logging entry, exit and parameters of each through log4net. The expected order is constructor,
' Open, optionally BeginTransaction, any number of ExecCUD and Exec calls, then Commit or
' Rollback, and finally Close. Reads are layered: ExecRTxt calls ExecRTbl, which calls ExecRDs,
' which fills a DataSet. Oracle errors are turned into DBException with a short stage message.
' Other errors are logged at Fatal level and rethrown.
Option Explicit On 
Option Infer Off
Imports Oracle.DataAccess.Client

''' <summary>
''' DB接続クラス
''' </summary>
Public Class DBAccess
    'ログ出力
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    '接続オブジェクト
    Private m_ocConn As OracleConnection = Nothing
    'トランザクション
    Private m_otTrans As OracleTransaction = Nothing

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="strConnectionString">接続文字列</param>
    Public Sub New(ByVal strConnectionString As String)

        Try
            log4.Info("開始")
            ' The second placeholder is replaced with asterisks, so the connection string itself,
            ' which can carry credentials, never reaches the debug log.
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", _
             "strConnectionString").Replace("{1}", "********"))
            'パラメータ初期化
            If Utility.IsNull(strConnectionString) = True Then
                ' This ArgumentNullException is not an OracleException, so it falls to the general
                ' catch below, where it is logged and rethrown unwrapped rather than as
                ' DBException.
                Throw New ArgumentNullException
            End If

            ' The connection is only created here, not opened; Open must be called before any
            ' transaction or query.
            m_ocConn = New OracleConnection(strConnectionString)
            log4.Info("終了")
        Catch oraE As OracleException
            log4.Fatal("エクセプション", oraE)
            ' The caller receives a DBException whose message names the failing stage, with the
            ' original OracleException kept as its inner exception.
            Throw New DBException("Connection ERROR", oraE)
        Catch ex As System.Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' データベースセッション開始
    ''' </summary>
    Public Sub Open()
        Try
            log4.Info("開始")
            ' Open must come before BeginTransaction and the Exec methods; they all use m_ocConn
            ' and expect a live session.
            m_ocConn.Open()
            log4.Info("終了")
        Catch oraE As OracleException
            log4.Fatal("エクセプション", oraE)
            Throw New DBException("Open ERROR", oraE)
        Catch ex As System.Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' データベースセッション終了
    ''' </summary>
    Public Sub [Close]()
        Try
            log4.Info("開始")

            ' Closing is skipped unless the state is Open. Any failure is logged and then dropped,
            ' so Close does not throw from this block and callers get no signal that closing
            ' failed.
            If (m_ocConn.State = ConnectionState.Open) Then
                m_ocConn.Close()
            End If
            log4.Info("終了")
        Catch oraE As OracleException
            log4.Fatal("エクセプション", oraE)
            'エラー無視
        Catch ex As System.Exception
            log4.Fatal("エクセプション", ex)
            'エラー無視
        End Try
    End Sub

    ''' <summary>
    ''' トランザクション開始
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            log4.Info("開始")
            ' The new transaction is stored in m_otTrans, the only state that Commit and Rollback
            ' share; it requires an open connection.
            m_otTrans = m_ocConn.BeginTransaction

            log4.Info("終了")
        Catch oraE As OracleException
            log4.Fatal("エクセプション", oraE)
            Throw New DBException("BeginTransaction ERROR", oraE)
        Catch ex As System.Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' コミット
    ''' </summary>
    Public Sub Commit()
        Try
            log4.Info("開始")
            ' Commit needs a prior BeginTransaction. If m_otTrans is Nothing, the call raises
            ' NullReferenceException, which the general catch logs and rethrows.
            m_otTrans.Commit()

            ' Clearing the field after a successful commit makes a following Rollback do nothing
            ' instead of acting on a finished transaction.
            m_otTrans = Nothing
            log4.Info("終了")
        Catch oraE As OracleException
            log4.Fatal("エクセプション", oraE)
            Throw New DBException("Commit ERROR", oraE)
        Catch ex As System.Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' ロールバック
    ''' </summary>
    Public Sub Rollback()
        Try
            log4.Info("開始")

            ' With no pending transaction, Rollback only logs, so it can be called in error
            ' handling whether or not BeginTransaction ran.
            If IsNothing(m_otTrans) = False Then
                m_otTrans.Rollback()
                m_otTrans = Nothing
            End If

            log4.Info("終了")
        Catch oraE As OracleException
            log4.Fatal("エクセプション", oraE)
            Throw New DBException("Rollback ERROR", oraE)
        Catch ex As System.Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' ＤＭＬ実行
    ''' </summary>
    ''' <param name="strSql">実行SQL文字列</param>
    ''' <returns>処理件数</returns>
    Public Function ExecCUD(ByVal strSql As String) As Long
        Try
            log4.Info("開始")
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", _
             "strSql").Replace("{1}", strSql))
            ' Empty SQL returns 0 without touching the database; the Finally block still logs the
            ' return value as 0.
            If Utility.IsNull(strSql) = True Then
                Return 0
            End If
            Dim ocm As OracleCommand = Nothing
            ocm = New OracleCommand(strSql, m_ocConn)
            ' ExecuteNonQuery's Integer count is widened to Long and assigned to the function
            ' name, so the Finally block can log it.
            ExecCUD = ocm.ExecuteNonQuery()
        Catch oraE As OracleException
            log4.Fatal("エクセプション", oraE)
            Throw New DBException("EXECUTE ERROR", oraE)
        Catch ex As System.Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' Finally runs on normal return and on exceptions alike; when a call fails, it logs
            ' whatever ExecCUD holds at that point, 0 by default.
            log4.Debug(Replace("戻り値={0}", "{0}", ExecCUD.ToString))
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' データセット抽出
    ''' </summary>
    ''' <param name="strSql">実行SQL文字列</param>
    ''' <returns>該当データ（データがない場合はテーブルが０件）</returns>
    Public Function ExecRDs(ByVal strSql As String) As DataSet
        Try
            log4.Info("開始")
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", _
             "strSql").Replace("{1}", strSql))
            ' Empty SQL gives Nothing rather than an empty DataSet; ExecRTbl passes that Nothing
            ' on, and ExecRTxt turns it into an empty string.
            If Utility.IsNull(strSql) = True Then
                log4.Info("終了")
                Return Nothing
            End If

            Dim ocm As OracleCommand = Nothing
            Dim oda As OracleDataAdapter = Nothing

            Dim ds As DataSet
            ocm = New OracleCommand(strSql, m_ocConn)
            ' The inner Finally disposes the adapter and command even when Fill throws. oda is
            ' checked because its constructor can fail before the variable is assigned. The filled
            ' DataSet is disconnected, so it remains usable after disposal.
            Try
                oda = New OracleDataAdapter(ocm)
                ds = New DataSet
                oda.Fill(ds)
            Finally
                If oda IsNot Nothing Then oda.Dispose()
                ocm.Dispose()
            End Try

            log4.Info("終了")
            Return ds

        Catch oraE As OracleException
            log4.Fatal("エクセプション", oraE)
            Throw New DBException("SELECT ERROR", oraE)
        Catch ex As System.Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' テキスト抽出
    ''' </summary>
    ''' <param name="strSql">実行SQL文字列</param>
    ''' <returns>該当データ１ＲＯＷ１ＣＯＬ目の文字列（データがない場合は空を返却）</returns>
    Public Function ExecRTxt(ByVal strSql As String) As String
        Try
            log4.Info("開始")
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", _
             "strSql").Replace("{1}", strSql))

            ' For an Oracle error, ExecRDs throws DBException "SELECT ERROR". ExecRTbl and then
            ' this method catch it as System.Exception, log it again at Fatal and rethrow it, so
            ' one failure gives three Fatal entries and the caller receives the innermost
            ' DBException.
            Dim dt As DataTable = ExecRTbl(strSql)

            If dt Is Nothing Then
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                log4.Info("終了")
                Return String.Empty
            End If

            ' No rows returns the same empty string as empty SQL, so callers cannot tell "no
            ' match" from "nothing queried".
            If dt.Rows.Count = 0 Then
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                log4.Info("終了")
                Return String.Empty
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", _
                            OracleHelper.ReplaceNullValueAsString(dt.Rows(0).Item(0))))
            log4.Info("終了")
            ' Only the first column of the first row is used; any further rows or columns are
            ' ignored.
            Return OracleHelper.ReplaceNullValueAsString(dt.Rows(0).Item(0))

        Catch oraE As OracleException
            log4.Fatal("エクセプション", oraE)
            Throw New DBException("SELECT ERROR", oraE)
        Catch ex As System.Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' データテーブル抽出
    ''' </summary>
    ''' <param name="strSql">実行SQL文字列</param>
    ''' <returns>該当データの先頭テーブル（SQLがない場合はNothing）</returns>
    Public Function ExecRTbl(ByVal strSql As String) As DataTable
        Try
            log4.Info("開始")
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", _
             "strSql").Replace("{1}", strSql))
            'データセット取得
            Dim ds As DataSet = ExecRDs(strSql)
            'データセットなしは、処理終了
            If ds Is Nothing Then
                log4.Info("終了")
                Return Nothing
            End If

            log4.Info("終了")
            ' Only the first table of the DataSet is returned; any further tables in it are
            ' dropped.
            Return ds.Tables(0)
        Catch oraE As OracleException
            log4.Fatal("エクセプション", oraE)
            Throw New DBException("SELECT ERROR", oraE)
        Catch ex As System.Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

End Class

''' <summary>
''' DB例外クラス
''' </summary>
Public Class DBException
    Inherits ApplicationException
    ''' <summary>
    ''' The inner exception is passed to ApplicationException, so callers can reach the original
    ''' Oracle error through InnerException.
    ''' </summary>
    Public Sub New(ByVal msg As String, ByVal innerException As Exception)
        MyBase.New(msg, innerException)
    End Sub
End Class
