' Reads follow-up message rows from T_UKEOKURI_MESSAGE for one record key (office code, shaken id
' and pay count) and returns them as display strings. The key is set through the write-only
' properties before any Select call. It stays in the instance across calls, so one object can
' serve several queries for the same record. Each Select method builds its SQL by concatenation,
' runs it through the DBAccess passed in, and logs the start, parameters, result and end. Any
' exception is logged as fatal and rethrown. SelectHojinUkeList joins staff and code-list names
' into a multi-line list; the other three return the single MESSAGE of the row with the highest
' LIST_ID for a given MESSAGE_KIND and ENTRY_FUNCTION filter.
Imports Oracle.DataAccess.Client


Public Class TblTUkeokuriMessage

#Region "変数群"

  ' ログ用オブジェクト
  Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)


#Region "検索条件"
  ''' <summary>
  ''' 事務所コード
  ''' </summary>
  ''' <remarks></remarks>
  Private m_strJimusho_code As String
  ''' <summary>
  ''' 車検基本ＩＤ
  ''' </summary>
  ''' <remarks></remarks>
  Private m_lngShaken_id As Long
  ''' <summary>
  ''' 支払回数
  ''' </summary>
  ''' <remarks></remarks>
  Private m_intPay_count As Integer
#End Region

#Region "Property宣言"

  ''' <summary>
  ''' The three properties can only be written; their values are read back only when the Select
  ''' methods build their WHERE clauses, so all three must be set before a query.
  ''' </summary>
  Public WriteOnly Property Jimusho_code() As String
    Set(ByVal Value As String)
      m_strJimusho_code = Value
    End Set
  End Property
  Public WriteOnly Property Shaken_id() As Long
    Set(ByVal Value As Long)
      m_lngShaken_id = Value
    End Set
  End Property
  Public WriteOnly Property Pay_count() As Integer
    Set(ByVal Value As Integer)
      m_intPay_count = Value
    End Set
  End Property
#End Region

  ''' <summary>
  ''' コンストラクタ
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub New()

    m_strJimusho_code = String.Empty
    ' Shaken_id starts at -99999999 and Pay_count at the Integer default of 0, so a key that was
    ' never set still produces valid SQL that filters on those values.
    m_lngShaken_id = -99999999

  End Sub

#End Region

#Region "メソッド群"

#Region "外部からの呼び出し用メソッド"

  ''' <summary>
  ''' 法人受け送り一覧を検索する(WithKuni:国への申し送り含める)
  ''' </summary>
  ''' <param name="typDba">DBアクセスクラス</param>
  ''' <remarks></remarks>
  Public Function SelectHojinUkeList(ByRef typDba As DBAccess, Optional ByVal WithKuni As Boolean = False) As String

    Dim strSQL As New System.Text.StringBuilder
    Dim strText As String = String.Empty
    Dim strName As String = String.Empty
    Dim strKoushinName As String = String.Empty
    Dim strMessage As String = String.Empty
    Dim strSendMessage As String = String.Empty
    Dim intI As Integer = 0
    Dim dtbMessage As DataTable
    Dim dtbUkeMessage As DataTable

    ' エラーチェック用変数
    Dim objDBException As DBException
    Dim objException As Exception

    Try

      log4.Info("開始")
      log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "WithKuni"), "{1}", WithKuni.ToString))

      If typDba Is Nothing Then
        ' nullの場合（初期化されていない）
        Throw New System.ArgumentNullException
      End If

      ' The optional first block reads MESSAGE_KIND 1 rows, excluding ENTRY_FUNCTION 12, in
      ' LIST_ID descending order. Only row 0, the highest LIST_ID, is used below.
      If WithKuni = True Then

        ' 国からの申し送り取得
        strSQL.Append(" SELECT")
        strSQL.Append("   M1.SHOKUIN_NAME")
        strSQL.Append("  ,M2.LIST_TEXT")
        strSQL.Append("  ,T1.MESSAGE")
        strSQL.Append("  ,T1.MESSAGE_KIND")
        strSQL.Append(" FROM")
        strSQL.Append("   T_UKEOKURI_MESSAGE T1")
        strSQL.Append("   LEFT JOIN")
        strSQL.Append("   M_SHOKUIN M1")
        ' NVL takes the updating staff ID and falls back to the creating one. Because of the LEFT
        ' JOIN, a message with no matching staff still returns, with a null name that later
        ' becomes an empty string.
        strSQL.Append("   ON M1.SHOKUIN_ID = NVL(T1.UPDATE_SHOKUIN_ID, T1.CREATE_SHOKUIN_ID)")
        strSQL.Append("   LEFT JOIN")
        strSQL.Append("   M_CODE M2")
        ' Code group C010 maps ENTRY_FUNCTION to LIST_TEXT. The second query uses that text as the
        ' label between the name and the message.
        strSQL.Append("   ON M2.GROUP_ID = " & Utility.AddSQuot("C010"))
        strSQL.Append("   AND M2.LIST_CODE = T1.ENTRY_FUNCTION")
        strSQL.Append(" WHERE 1 = 1")
        ' Text values are wrapped by Utility.AddSQuot, while the numeric key fields are appended
        ' as their plain string form.
        strSQL.Append("  AND T1.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
        strSQL.Append("  AND T1.SHAKEN_ID = " & m_lngShaken_id)
        strSQL.Append("  AND T1.PAY_COUNT = " & m_intPay_count)
        strSQL.Append("  AND T1.MESSAGE_KIND = " & 1L)
        strSQL.Append("  AND T1.ENTRY_FUNCTION <> " & 12L)
        strSQL.Append(" ORDER BY")
        strSQL.Append("  T1.LIST_ID DESC")

        dtbMessage = typDba.ExecRTbl(strSQL.ToString)

        ' With no rows, or an empty message in row 0, strSendMessage stays empty and the list
        ' below starts without this leading line.
        If dtbMessage.Rows.Count > 0 Then

          strName = OracleHelper.ReplaceNullValueAsString(dtbMessage.Rows(0).Item(0))
          strMessage = OracleHelper.ReplaceNullValueAsString(dtbMessage.Rows(0).Item(2))


          If strMessage.Equals(String.Empty) = False Then

            strText = strName + ":国への申し送り[" + strMessage + "]"
            strSendMessage = strText

          End If

        End If

      End If

      ' 法人受付、変更、再発行一覧取得
      strSQL.Remove(0, strSQL.Length)

      ' The builder was cleared just above, so this second query replaces the first instead of
      ' being appended to it.
      strSQL.Append(" SELECT")
      strSQL.Append("   M1.SHOKUIN_NAME")
      strSQL.Append("  ,M2.LIST_TEXT")
      strSQL.Append("  ,T1.MESSAGE")
      strSQL.Append("  ,T1.MESSAGE_KIND")
      strSQL.Append(" FROM")
      strSQL.Append("   T_UKEOKURI_MESSAGE T1")
      strSQL.Append("   LEFT JOIN")
      strSQL.Append("   M_SHOKUIN M1")
      strSQL.Append("   ON M1.SHOKUIN_ID = NVL(T1.UPDATE_SHOKUIN_ID, T1.CREATE_SHOKUIN_ID)")
      strSQL.Append("   LEFT JOIN")
      strSQL.Append("   M_CODE M2")
      strSQL.Append("   ON M2.GROUP_ID = " & Utility.AddSQuot("C010"))
      strSQL.Append("   AND M2.LIST_CODE = T1.ENTRY_FUNCTION")
      strSQL.Append(" WHERE 1 = 1")
      strSQL.Append("  AND T1.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
      strSQL.Append("  AND T1.SHAKEN_ID = " & m_lngShaken_id)
      strSQL.Append("  AND T1.PAY_COUNT = " & m_intPay_count)
      ' MESSAGE_KIND 2 only. Since every row has the same kind, the ORDER BY effectively sorts by
      ' LIST_ID ascending, oldest entry first.
      strSQL.Append("  AND T1.MESSAGE_KIND = " & 2L)
      strSQL.Append("  AND T1.ENTRY_FUNCTION <> " & 12L)
      strSQL.Append(" ORDER BY")
      strSQL.Append("  T1.MESSAGE_KIND")
      strSQL.Append(" ,T1.LIST_ID")

      dtbUkeMessage = typDba.ExecRTbl(strSQL.ToString)

      ' Each row with a non-empty message becomes "name:label[message]", and rows with an empty
      ' message are skipped. For example, rows (A, L1, "x"), (B, L2, "") and (C, L3, "y") give
      ' "A:L1[x]" and "C:L3[y]" joined by vbCrLf.
      For intI = 0 To dtbUkeMessage.Rows.Count - 1

        strName = OracleHelper.ReplaceNullValueAsString(dtbUkeMessage.Rows(intI).Item(0))
        strKoushinName = OracleHelper.ReplaceNullValueAsString(dtbUkeMessage.Rows(intI).Item(1))
        strMessage = OracleHelper.ReplaceNullValueAsString(dtbUkeMessage.Rows(intI).Item(2))

        If strMessage.Equals(String.Empty) = False Then

          strText = strName + ":" + strKoushinName + "[" + strMessage + "]"

          ' The first line needs no separator. If the leading line from the WithKuni block is
          ' present, every list line is appended after a vbCrLf.
          If strSendMessage.Equals(String.Empty) = True Then
            strSendMessage = strText
          Else
            strSendMessage = strSendMessage + vbCrLf + strText
          End If

        End If

      Next

      log4.Debug(Replace("戻り値={0}", "{0}", strSendMessage))

      ' Returns an empty string when neither query produced a non-empty message.
      Return strSendMessage

    Catch objDBException_p As DBException
      log4.Fatal("エクセプション", objDBException_p)
      Throw objDBException_p

    Catch objException_p As Exception
      log4.Fatal("エクセプション", objException_p)
      Throw objException_p

    Finally

      ' Both catch blocks rethrow after logging, so the caller receives the exception while the
      ' end log is still written on every path.
      log4.Info("終了")

    End Try

  End Function

  ''' <summary>
  ''' 法人送り検索する
  ''' </summary>
  ''' <param name="typDba">DBアクセスクラス</param>
  ''' <remarks></remarks>
  Public Function SelectHojinOkuri(ByRef typDba As DBAccess) As String

    Dim strMsg As String = String.Empty

    ' エラーチェック用変数
    Dim objDBException As DBException
    Dim objException As Exception

    Try

      log4.Info("開始")

      If typDba Is Nothing Then
        ' nullの場合（初期化されていない）
        Throw New System.ArgumentNullException
      End If

      '■■■最新の法人へのメッセージを返す■■■

      Dim strSQL As New System.Text.StringBuilder
      ' Subquery T3 finds the highest LIST_ID among MESSAGE_KIND 2 rows with ENTRY_FUNCTION 12 for
      ' this key. The outer query then returns that row's MESSAGE. When no row matches, the
      ' maximum is null, the equality never holds and the result set is empty.
      strSQL.Append(" SELECT")
      strSQL.Append("  T1.MESSAGE")
      strSQL.Append(" FROM")
      strSQL.Append("   T_UKEOKURI_MESSAGE T1")
      strSQL.Append("  ,(")
      strSQL.Append("    SELECT")
      strSQL.Append("     MAX(T2.LIST_ID) LIST_ID_MAX")
      strSQL.Append("    FROM")
      strSQL.Append("     T_UKEOKURI_MESSAGE T2")
      strSQL.Append("    WHERE 1 = 1")
      strSQL.Append("      AND T2.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
      strSQL.Append("      AND T2.SHAKEN_ID = " & m_lngShaken_id)
      strSQL.Append("      AND T2.PAY_COUNT = " & m_intPay_count)
      strSQL.Append("      AND T2.MESSAGE_KIND = " & 2L)
      strSQL.Append("      AND T2.ENTRY_FUNCTION = " & 12L)
      strSQL.Append("   ) T3")
      strSQL.Append(" WHERE 1 = 1")
      strSQL.Append("  AND T1.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
      strSQL.Append("  AND T1.SHAKEN_ID = " & m_lngShaken_id)
      strSQL.Append("  AND T1.PAY_COUNT = " & m_intPay_count)
      strSQL.Append("  AND T1.LIST_ID = T3.LIST_ID_MAX")
      strSQL.Append("  AND T1.ENTRY_FUNCTION = " & 12L)
      strSQL.Append("  AND T1.MESSAGE_KIND = " & 2L)

      strMsg = typDba.ExecRTxt(strSQL.ToString)

      log4.Debug(Replace("戻り値={0}", "{0}", strMsg.ToString))

      Return strMsg

    Catch objDBException_p As DBException
      log4.Fatal("エクセプション", objDBException_p)
      Throw objDBException_p

    Catch objException_p As Exception
      log4.Fatal("エクセプション", objException_p)
      Throw objException_p

    Finally

      log4.Info("終了")

    End Try

  End Function

  ''' <summary>
  ''' 検索する
  ''' </summary>
  ''' <param name="typDba">DBアクセスクラス</param>
  ''' <remarks></remarks>
  Public Function SelectCountryUke(ByRef typDba As DBAccess, Optional ByVal lngEntryFunction As Long = 0) As String

    Dim strMsg As String

    ' エラーチェック用変数
    Dim objDBException As DBException
    Dim objException As Exception

    Try

      log4.Info("開始")
      log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngEntryFunction"), "{1}", lngEntryFunction.ToString))

      If typDba Is Nothing Then
        ' nullの場合（初期化されていない）
        Throw New System.ArgumentNullException
      End If

      '国受けあるのかとりあえず最新の国へのメッセージ返す

      Dim strSQL As New System.Text.StringBuilder
      strSQL.Append(" SELECT")
      strSQL.Append("  T1.MESSAGE")
      strSQL.Append(" FROM")
      strSQL.Append("  T_UKEOKURI_MESSAGE T1")
      strSQL.Append("  ,(")
      strSQL.Append("    SELECT")
      strSQL.Append("     MAX(T2.LIST_ID) LIST_ID_MAX")
      strSQL.Append("    FROM")
      strSQL.Append("     T_UKEOKURI_MESSAGE T2")
      strSQL.Append("    WHERE 1 = 1")
      strSQL.Append("      AND T2.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
      strSQL.Append("      AND T2.SHAKEN_ID = " & m_lngShaken_id)
      strSQL.Append("      AND T2.PAY_COUNT = " & m_intPay_count)
      strSQL.Append("      AND T2.MESSAGE_KIND = " & 1L)

      '取消の場合、画面遷移の都合上、取消以外のMAXを取得するため、それ以外の場合で分岐する。
      If lngEntryFunction = 12L Then
        strSQL.Append("  AND T2.ENTRY_FUNCTION = " & 12L)
      Else
        strSQL.Append("  AND T2.ENTRY_FUNCTION <> " & 12L)
      End If

      strSQL.Append("   ) T3")
      strSQL.Append(" WHERE 1 = 1")
      strSQL.Append("  AND T1.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
      strSQL.Append("  AND T1.SHAKEN_ID = " & m_lngShaken_id)
      strSQL.Append("  AND T1.PAY_COUNT = " & m_intPay_count)
      strSQL.Append("  AND T1.MESSAGE_KIND = " & 1L)
      strSQL.Append("  AND T1.LIST_ID = T3.LIST_ID_MAX")

      ' This mirrors the condition applied inside the subquery above.
      If lngEntryFunction = 12L Then
        strSQL.Append("  AND T1.ENTRY_FUNCTION = " & 12L)
      Else
        strSQL.Append("  AND T1.ENTRY_FUNCTION <> " & 12L)
      End If

      strMsg = typDba.ExecRTxt(strSQL.ToString)

      log4.Debug(Replace("戻り値={0}", "{0}", strMsg))

      Return strMsg

    Catch objDBException_p As DBException
      log4.Fatal("エクセプション", objDBException_p)
      Throw objDBException_p

    Catch objException_p As Exception
      log4.Fatal("エクセプション", objException_p)
      Throw objException_p

    Finally

      log4.Info("終了")

    End Try

  End Function

  ''' <summary>
  ''' 受験連絡検索する
  ''' </summary>
  ''' <param name="typDba">DBアクセスクラス</param>
  ''' <remarks></remarks>
  Public Function SelectJukenRenraku(ByRef typDba As DBAccess) As String

    Dim strMsg As String

    ' エラーチェック用変数
    Dim objDBException As DBException
    Dim objException As Exception

    Try

      log4.Info("開始")

      If typDba Is Nothing Then
        ' nullの場合（初期化されていない）
        Throw New System.ArgumentNullException
      End If

      Dim strSQL As New System.Text.StringBuilder
      ' MESSAGE_KIND 3 with no ENTRY_FUNCTION filter, so the row with the highest LIST_ID of that
      ' kind is chosen whatever function created it.
      strSQL.Append(" SELECT")
      strSQL.Append("  T1.MESSAGE")
      strSQL.Append(" FROM")
      strSQL.Append("  T_UKEOKURI_MESSAGE T1")
      strSQL.Append("  ,(")
      strSQL.Append("    SELECT")
      strSQL.Append("     MAX(T2.LIST_ID) LIST_ID_MAX")
      strSQL.Append("    FROM")
      strSQL.Append("     T_UKEOKURI_MESSAGE T2")
      strSQL.Append("    WHERE 1 = 1")
      strSQL.Append("      AND T2.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
      strSQL.Append("      AND T2.SHAKEN_ID = " & m_lngShaken_id)
      strSQL.Append("      AND T2.PAY_COUNT = " & m_intPay_count)
      strSQL.Append("      AND T2.MESSAGE_KIND = " & 3L)
      strSQL.Append("   ) T3")
      strSQL.Append(" WHERE 1 = 1")
      strSQL.Append("  AND T1.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
      strSQL.Append("  AND T1.SHAKEN_ID =  " & m_lngShaken_id)
      strSQL.Append("  AND T1.PAY_COUNT = " & m_intPay_count)
      strSQL.Append("  AND T1.MESSAGE_KIND = " & 3L)
      strSQL.Append("  AND T1.LIST_ID = T3.LIST_ID_MAX")

      ' The query runs here once only for the debug log and again below for the returned value, so
      ' the database is queried twice per call.
      log4.Debug(Replace("戻り値={0}", "{0}", typDba.ExecRTxt(strSQL.ToString)))

      strMsg = typDba.ExecRTxt(strSQL.ToString)

      log4.Debug(Replace("戻り値={0}", "{0}", strMsg))

      Return strMsg

    Catch objDBException_p As DBException
      log4.Fatal("エクセプション", objDBException_p)
      Throw objDBException_p

    Catch objException_p As Exception
      log4.Fatal("エクセプション", objException_p)
      Throw objException_p

    Finally

      log4.Info("終了")

    End Try

  End Function

#End Region

#End Region

End Class
