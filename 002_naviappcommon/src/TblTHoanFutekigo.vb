' Holds key values and row values for T_HOAN_FUTEKIGO and builds Oracle SQL text from them for
' three read queries, each run through a DBAccess the caller passes in. Each query reads the
' private fields directly, so callers must set the office code, Shaken_id and any other filter
' properties before calling it. SelectFutekigoDispList fetches the rows for the highest
' Tsusan_count, then calls makeDispLine once per row. makeDispLine runs a second query on
' M_FUTEKIGO to turn the code into text and adds a mark chosen by LIST_HANTEI. The lines are
' joined with CRLF. Every method logs start and end with log4net, and on any exception it logs a
' fatal entry and rethrows.
Imports Oracle.DataAccess.Client
Imports System.Text
Imports log4net

''' <summary>
''' T_HOAN_FUTEKIGO[当社商品不適合箇所]テーブル
''' </summary>
''' <remarks></remarks>
Public Class TblTHoanFutekigo

    'ログ（log4net）
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

#Region "メンバ変数"

    ''' <summary>
    ''' Of these fields, only the office code, Shaken_id, Tsusan_count, Entry_position and
    ''' List_hantei are read by any query in this class; the others are carried values only.
    ''' </summary>
    Private m_strJimusho_code As String = String.Empty
    ''' <summary>
    ''' Long fields start at -99999999, and if they are never set, that number is concatenated into
    ''' the WHERE clause as is.
    ''' </summary>
    Private m_lngShaken_id As Long = -99999999
    Private m_lngTsusan_count As Long = -99999999
    Private m_lngList_id As Long = -99999999
    Private m_lngCopy_flug As Long = -99999999
    Private m_lngJudge_position As Long = -99999999
    Private m_lngEntry_position As Long = -99999999
    Private m_lngUpdate_position As Long = -99999999
    Private m_strFutekigo_code As String = String.Empty
    Private m_strFutekigo_text As String = String.Empty
    Private m_strMotas_code As String = String.Empty
    Private m_strSokutei As String = String.Empty
    Private m_strEntry_shokuin_id As String = String.Empty
    ''' <summary>
    ''' Assigning Nothing to a DateTime gives DateTime.MinValue, not a null; no date field is used
    ''' by any query here.
    ''' </summary>
    Private m_datEntry_date As DateTime = Nothing
    Private m_lngList_hantei As Long = -99999999
    Private m_strReason As String = String.Empty
    Private m_strUpdate_shokuin_id As String = String.Empty
    Private m_datUpdate_date As DateTime = Nothing
    Private m_lngSend_flag As Long = -99999999
    Private m_datCreate_date As DateTime = Nothing
    Private m_datLastupdate As DateTime = Nothing

#End Region

#Region "プロパティ"

    ''' <summary>事業所コード プロパティ</summary>
    Public WriteOnly Property Jimusho_code() As String
        Set(ByVal Value As String)
            ' Write-only, so callers cannot read the value back; every query filters on it.
            Me.m_strJimusho_code = Value
        End Set
    End Property

    ''' <summary>車検ID プロパティ</summary>
    Public WriteOnly Property Shaken_id() As Long
        Set(ByVal Value As Long)
            Me.m_lngShaken_id = Value
        End Set
    End Property

    ''' <summary>通算回数 プロパティ</summary>
    Public WriteOnly Property Tsusan_count() As Long
        Set(ByVal Value As Long)
            ' Used by SelectJudgePositionFutekigoList and SelectMotasCodeList;
            ' SelectFutekigoDispList ignores it and picks the maximum count itself.
            Me.m_lngTsusan_count = Value
        End Set
    End Property

    ''' <summary>通番 プロパティ</summary>
    Public Property List_id() As Long
        Set(ByVal Value As Long)
            Me.m_lngList_id = Value
        End Set
        Get
            Return Me.m_lngList_id
        End Get
    End Property

    ''' <summary>コピーフラグ プロパティ</summary>
    Public Property Copy_flug() As Long
        Set(ByVal Value As Long)
            Me.m_lngCopy_flug = Value
        End Set
        Get
            Return Me.m_lngCopy_flug
        End Get
    End Property

    ''' <summary>判定位置 プロパティ</summary>
    Public Property Judge_position() As Long
        Set(ByVal Value As Long)
            Me.m_lngJudge_position = Value
        End Set
        Get
            Return Me.m_lngJudge_position
        End Get
    End Property

    ''' <summary>登録位置 プロパティ</summary>
    Public Property Entry_position() As Long
        Set(ByVal Value As Long)
            ' Read only as a filter in SelectJudgePositionFutekigoList.
            Me.m_lngEntry_position = Value
        End Set
        Get
            Return Me.m_lngEntry_position
        End Get
    End Property

    ''' <summary>修正前位置 プロパティ</summary>
    Public Property Update_position() As Long
        Set(ByVal Value As Long)
            Me.m_lngUpdate_position = Value
        End Set
        Get
            Return Me.m_lngUpdate_position
        End Get
    End Property

    ''' <summary>不適合コード プロパティ</summary>
    Public Property Futekigo_code() As String
        Set(ByVal Value As String)
            Me.m_strFutekigo_code = Value
        End Set
        Get
            Return Me.m_strFutekigo_code
        End Get
    End Property

    ''' <summary>不適合欄テキスト プロパティ</summary>
    Public Property Futekigo_text() As String
        Set(ByVal Value As String)
            Me.m_strFutekigo_text = Value
        End Set
        Get
            Return Me.m_strFutekigo_text
        End Get
    End Property

    ''' <summary>単品部品コード プロパティ</summary>
    Public Property Motas_code() As String
        Set(ByVal Value As String)
            Me.m_strMotas_code = Value
        End Set
        Get
            Return Me.m_strMotas_code
        End Get
    End Property

    ''' <summary>測定値 プロパティ(ADD@09/26)</summary>
    Public Property Sokutei() As String
        Set(ByVal Value As String)
            ' The display line in makeDispLine takes the SOKUTEI column from the fetched row, not
            ' this property.
            Me.m_strSokutei = Value
        End Set
        Get
            Return Me.m_strSokutei
        End Get
    End Property

    ''' <summary>登録者ID プロパティ</summary>
    Public Property Entry_shokuin_id() As String
        Set(ByVal Value As String)
            Me.m_strEntry_shokuin_id = Value
        End Set
        Get
            Return Me.m_strEntry_shokuin_id
        End Get
    End Property

    ''' <summary>登録日 プロパティ</summary>
    Public Property Entry_date() As DateTime
        Set(ByVal Value As DateTime)
            Me.m_datEntry_date = Value
        End Set
        Get
            Return Me.m_datEntry_date
        End Get
    End Property

    ''' <summary>リスト判定 プロパティ</summary>
    Public Property List_hantei() As Long
        Set(ByVal Value As Long)
            ' Read only as a filter in SelectJudgePositionFutekigoList; SelectFutekigoDispList
            ' uses a fixed list of values instead.
            Me.m_lngList_hantei = Value
        End Set
        Get
            Return Me.m_lngList_hantei
        End Get
    End Property

    ''' <summary>不適合理由 プロパティ</summary>
    Public Property Reason() As String
        Set(ByVal Value As String)
            Me.m_strReason = Value
        End Set
        Get
            Return Me.m_strReason
        End Get
    End Property

    ''' <summary>修正者ID プロパティ</summary>
    Public Property Update_shokuin_id() As String
        Set(ByVal Value As String)
            Me.m_strUpdate_shokuin_id = Value
        End Set
        Get
            Return Me.m_strUpdate_shokuin_id
        End Get
    End Property

    ''' <summary>修正日 プロパティ</summary>
    Public Property Update_date() As DateTime
        Set(ByVal Value As DateTime)
            Me.m_datUpdate_date = Value
        End Set
        Get
            Return Me.m_datUpdate_date
        End Get
    End Property

    ''' <summary>送信フラグ プロパティ</summary>
    Public Property Send_flag() As Long
        Set(ByVal Value As Long)
            Me.m_lngSend_flag = Value
        End Set
        Get
            Return Me.m_lngSend_flag
        End Get
    End Property

    ''' <summary>作成日時 プロパティ</summary>
    Public Property Create_date() As DateTime
        Set(ByVal Value As DateTime)
            Me.m_datCreate_date = Value
        End Set
        Get
            Return Me.m_datCreate_date
        End Get
    End Property

    ''' <summary>最終更新日時 プロパティ</summary>
    Public Property Lastupdate() As DateTime
        Set(ByVal Value As DateTime)
            Me.m_datLastupdate = Value
        End Set
        Get
            Return Me.m_datLastupdate
        End Get
    End Property

#End Region

#Region "検索処理"

    ''' <summary>判定位置別不適合一覧取得</summary>
    ''' <returns>判定位置別不適合一覧</returns>
    ''' <remarks>判定位置別不適合一覧を取得する</remarks>
    Public Function SelectJudgePositionFutekigoList(ByRef typDba As DBAccess) As DataTable

        Try
            log4.Info("開始")

            'パラメータ未設定チェック(必須チェック)
            If typDba Is Nothing Then
                ' Raised inside the Try, so the Catch below also logs it as fatal before
                ' rethrowing.
                Throw New ArgumentNullException
            End If

            'SQL生成
            Dim sbSql As StringBuilder = New StringBuilder

            ' Append adds no line break, so each fragment begins with a space to keep SQL tokens
            ' apart.
            sbSql.Append(" SELECT")
            sbSql.Append("   FUTEKIGO_TEXT")
            sbSql.Append("  ,SOKUTEI")
            sbSql.Append(" FROM")
            sbSql.Append("  T_HOAN_FUTEKIGO")
            ' 1 = 1 lets every real condition be appended uniformly with a leading AND.
            sbSql.Append(" WHERE 1 = 1")
            sbSql.Append("  AND JIMUSHO_CODE = " & Utility.AddSQuot(Me.m_strJimusho_code))
            sbSql.Append("  AND SHAKEN_ID = " & Me.m_lngShaken_id)
            sbSql.Append("  AND TSUSAN_COUNT = " & Me.m_lngTsusan_count)
            sbSql.Append("  AND ENTRY_POSITION = " & Me.m_lngEntry_position)
            sbSql.Append("  AND LIST_HANTEI = " & Me.m_lngList_hantei)

            ' The end message is logged before the query runs, so a failure in ExecRTbl is logged
            ' as fatal after it.
            log4.Info("終了")

            ' Returns FUTEKIGO_TEXT and SOKUTEI with no ORDER BY, so row order is whatever Oracle
            ' returns.
            Return typDba.ExecRTbl(sbSql.ToString)


        Catch Cex As Exception

            log4.Fatal("エクセプション", Cex)
            Throw Cex

        End Try

    End Function

    ''' <summary>指定した車検データ・通算回数の単品部品（部品）コードの一覧を取得する</summary>
    ''' <returns>単品部品（部品）コードの一覧</returns>
    ''' <remarks>単品部品（部品）コードの一覧を取得する</remarks>
    Public Function SelectMotasCodeList(ByRef typDba As DBAccess) As DataTable

        Try
            log4.Info("開始")

            'パラメータ未設定チェック(必須チェック)
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            'SQL生成
            Dim sbSql As StringBuilder = New StringBuilder

            ' Same office and Shaken_id filters as above, but with no position or LIST_HANTEI
            ' filter, so all positions for the count are returned.
            sbSql.Append(" SELECT")
            sbSql.Append("   MOTAS_CODE")
            sbSql.Append("  ,JUDGE_POSITION")
            sbSql.Append(" FROM")
            sbSql.Append("  T_HOAN_FUTEKIGO")
            sbSql.Append(" WHERE 1 = 1")
            sbSql.Append("  AND JIMUSHO_CODE = " & Utility.AddSQuot(Me.m_strJimusho_code))
            sbSql.Append("  AND SHAKEN_ID = " & Me.m_lngShaken_id)
            sbSql.Append("  AND TSUSAN_COUNT = " & Me.m_lngTsusan_count)
            ' Sorting by JUDGE_POSITION first keeps each position's MOTAS_CODE values together and
            ' in order.
            sbSql.Append(" ORDER BY")
            sbSql.Append("   JUDGE_POSITION")
            sbSql.Append("  ,MOTAS_CODE")

            log4.Info("終了")

            Return typDba.ExecRTbl(sbSql.ToString)

        Catch Cex As Exception

            log4.Fatal("エクセプション", Cex)
            Throw Cex

        End Try

    End Function

    ''' <summary>指定した車検データ・通算回数の不適合表示一覧を取得する</summary>
    ''' <returns>不適合表示一覧</returns>
    ''' <remarks>不適合表示一覧を取得する</remarks>
    ''' <history>
    ''' 09/26 Add
    ''' </history>
    Public Function SelectFutekigoDispList(ByRef typDba As DBAccess) As String

        Try
            log4.Info("開始")

            'パラメータ未設定チェック(必須チェック)
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            'SQL生成
            Dim sbSql As StringBuilder = New StringBuilder

            ' AppendLine puts each fragment on its own line, so the SQL sent and logged by
            ' DBAccess is multi-line.
            sbSql.AppendLine(" SELECT")
            sbSql.AppendLine("  T1.FUTEKIGO_CODE")
            sbSql.AppendLine(" ,T1.FUTEKIGO_TEXT")
            sbSql.AppendLine(" ,T1.LIST_HANTEI")
            sbSql.AppendLine(" ,T1.SOKUTEI")
            sbSql.AppendLine(" FROM")
            sbSql.AppendLine("   T_HOAN_FUTEKIGO T1")
            ' T3 is a one-row derived table holding the highest TSUSAN_COUNT for this office and
            ' Shaken_id; the comma join with T1 then keeps only rows of that count. For example,
            ' if counts 1, 2 and 3 exist, only count-3 rows are returned; if there are no rows,
            ' MAX is NULL and nothing matches.
            sbSql.AppendLine("  ,(")
            sbSql.AppendLine("    SELECT")
            sbSql.AppendLine("     MAX(T2.TSUSAN_COUNT) TSUSAN_COUNT_MAX")
            sbSql.AppendLine("    FROM")
            sbSql.AppendLine("     T_HOAN_FUTEKIGO T2")
            sbSql.AppendLine("    WHERE 1 = 1")
            sbSql.AppendLine("     AND T2.JIMUSHO_CODE = " & Utility.AddSQuot(Me.m_strJimusho_code))
            sbSql.AppendLine("     AND T2.SHAKEN_ID = " & Me.m_lngShaken_id)
            sbSql.AppendLine("   ) T3")
            sbSql.AppendLine(" WHERE 1 = 1")
            sbSql.AppendLine("  AND T1.JIMUSHO_CODE = " & Utility.AddSQuot(Me.m_strJimusho_code))
            sbSql.AppendLine("  AND T1.SHAKEN_ID = " & Me.m_lngShaken_id)
            ' Only these LIST_HANTEI values reach makeDispLine, so its Case Else handles 20 to 24.
            sbSql.AppendLine("  AND T1.LIST_HANTEI IN (10,12,20,21,22,23,24)")
            sbSql.AppendLine("  AND T1.TSUSAN_COUNT = T3.TSUSAN_COUNT_MAX")
            sbSql.AppendLine(" ORDER BY")
            ' LIST_ID order sets the order of lines in the returned text.
            sbSql.AppendLine("  LIST_ID")

            'SQL実行
            Dim dtblData As DataTable
            ' Each returned row makes makeDispLine run one more query, so N rows cost N + 1 round
            ' trips.
            dtblData = typDba.ExecRTbl(sbSql.ToString)

            Dim strENCHU As String = String.Empty
            Dim i As Integer

            ' Lines are joined with CRLF and have no trailing break. Two rows give "line1" & CRLF
            ' & "line2"; zero rows give an empty string.
            For i = 0 To dtblData.Rows.Count() - 1

                If i = 0 Then
                    strENCHU = makeDispLine(typDba, dtblData.Rows(i))
                Else
                    strENCHU = strENCHU & vbCrLf
                    strENCHU = strENCHU & makeDispLine(typDba, dtblData.Rows(i))
                End If

            Next

            ' The full joined text is written to the debug log.
            log4.Debug(Replace("戻り値={0}", "{0}", strENCHU))

            log4.Info("終了")

            Return strENCHU

        Catch Cex As Exception
            log4.Fatal("エクセプション", Cex)
            Throw Cex
        End Try
    End Function

    ''' <summary>
    ''' Builds one display line from a row of SelectFutekigoDispList, which must contain
    ''' FUTEKIGO_CODE, FUTEKIGO_TEXT, LIST_HANTEI and SOKUTEI.
    ''' </summary>
    Private Function makeDispLine(ByRef typDba As DBAccess, ByVal drLine As System.Data.DataRow) As String

        Dim strENCHU As String = String.Empty

        makeDispLine = strENCHU

        Try

            log4.Info("開始")

            'データセットより値を取得
            Dim strFutekigoCode As String = OracleHelper.ReplaceNullValueAsString(drLine.Item("FUTEKIGO_CODE"))


            Dim sbSql As StringBuilder
            Dim strListText As String

            '不適合コード→文字列変換
            sbSql = New StringBuilder()
            ' The code is read by fixed positions. With a code written as AABBBCCCDDD, level 0
            ' matches LIST_ID AA, level 1 matches BBB, level 2 matches CCC with NAIYO_GROUP AA,
            ' and level 3 matches DDD with NAIYO_GROUP BBB. The four texts are joined with '-'.
            sbSql.AppendLine(" SELECT DISTINCT")
            sbSql.AppendLine("     A.LIST_TEXT || '-' ||")
            sbSql.AppendLine("     B.LIST_TEXT || '-' ||")
            ' A level text of '－' or '→' becomes an empty segment, but its '-' separators stay, so
            ' the result can look like X-Y--.
            sbSql.AppendLine("     DECODE(C.LIST_TEXT, '－', '', '→', '', C.LIST_TEXT) || '-' ||")
            sbSql.AppendLine("     DECODE(D.LIST_TEXT, '－', '', '→', '', D.LIST_TEXT) AS LIST_TEXT")
            sbSql.AppendLine(" FROM")
            sbSql.AppendLine("     M_FUTEKIGO   A")
            ' LEFT JOINs keep the level-0 text even when deeper levels find no match. Oracle
            ' treats the NULL from a missed join as empty in ||, so that segment is left blank.
            sbSql.AppendLine(" LEFT JOIN")
            sbSql.AppendLine("     M_FUTEKIGO   B")
            sbSql.AppendLine("     ON  B.PARENT_ID  = A.LIST_ID")
            sbSql.AppendLine("     AND B.LIST_LEVEL = 1")
            sbSql.AppendLine("     AND B.LIST_ID    = SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ",3,3)")
            sbSql.AppendLine("     AND B.TYPE_CODE  = A.TYPE_CODE")
            sbSql.AppendLine(" LEFT JOIN")
            sbSql.AppendLine("     M_FUTEKIGO   C")
            sbSql.AppendLine("     ON  C.PARENT_ID  = B.LIST_ID")
            sbSql.AppendLine("     AND C.LIST_LEVEL = 2")
            sbSql.AppendLine("     AND C.LIST_ID    = SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ",6,3)")
            sbSql.AppendLine("     AND C.NAIYO_GROUP = SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ",1,2)")
            sbSql.AppendLine("     AND C.TYPE_CODE  = A.TYPE_CODE")
            sbSql.AppendLine(" LEFT JOIN")
            sbSql.AppendLine("     M_FUTEKIGO   D")
            sbSql.AppendLine("     ON D.PARENT_ID   = C.LIST_ID")
            sbSql.AppendLine("     AND D.LIST_LEVEL = 3")
            sbSql.AppendLine("     AND D.LIST_ID    = SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ",9,3)")
            sbSql.AppendLine("     AND D.NAIYO_GROUP = SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ",3,3)")
            sbSql.AppendLine("     AND D.TYPE_CODE   = A.TYPE_CODE")
            sbSql.AppendLine(" WHERE 1 = 1")
            ' The root row must be a top-level entry, with PARENT_ID 0 and LIST_LEVEL 0, whose
            ' LIST_ID is the code's first two characters.
            sbSql.AppendLine("  AND A.PARENT_ID  = 0")
            sbSql.AppendLine("  AND A.LIST_LEVEL = 0")
            sbSql.AppendLine("  AND A.LIST_ID    = SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ",1,2)")

            'ヘッド整備はTYPE_CODEが異なるため判定条件を分岐
            sbSql.AppendLine("  AND A.TYPE_CODE  = ")
            ' TYPE_CODE follows the code: '01' gives 22, 90101..90106 give 28, 29, 30, 31, 32, 27 and
            ' anything else gives 99.
            sbSql.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ", 1, 2), '01', 22,")
            ' The nested DECODEs test in order, so the two-character '01' prefix wins before any
            ' five-character prefix is checked.
            sbSql.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ", 1, 5), '90101', 28,")
            sbSql.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ", 1, 5), '90102', 29,")
            sbSql.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ", 1, 5), '90103', 30,")
            sbSql.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ", 1, 5), '90104', 31,")
            sbSql.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ", 1, 5), '90105', 32,")
            sbSql.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strFutekigoCode) & ", 1, 5), '90106', 27,")
            sbSql.AppendLine("                      99)))))))")

            ' DISTINCT collapses duplicate join results into one text for ExecRTxt to return.
            strListText = typDba.ExecRTxt(sbSql.ToString)

            Dim strListHantei As String = OracleHelper.ReplaceNullValueAsString(drLine.Item("LIST_HANTEI"))
            Dim strFutekigoText As String = OracleHelper.ReplaceNullValueAsString(drLine.Item("FUTEKIGO_TEXT"))
            Dim strSokutei As String = OracleHelper.ReplaceNullValueAsString(drLine.Item("SOKUTEI"))

            Dim strList As String = String.Empty

            '空チェック
            If Utility.IsNull(strFutekigoText) Then
                ' The row's own FUTEKIGO_TEXT takes precedence. The text built from the master is
                ' used only when Utility.IsNull reports the stored text as empty. The master query
                ' above still runs in both cases.
                strList = strListText
            Else
                strList = strFutekigoText
            End If


            ' LIST_HANTEI is compared as the string from ReplaceNullValueAsString. "10" gives ○
            ' plus the measurement, "12" gives ×→○, and any other value gives ×. For example, a
            ' row with 12 and text X gives "×→○ X". The prefixes are padded with full-width spaces
            ' so the texts line up.
            Select Case strListHantei

                Case "10"
                    ' Only this branch appends SOKUTEI; when it is empty, the line ends in a
                    ' single space.
                    strENCHU = "○　　 " & strList & " " & strSokutei

                Case "12"
                    strENCHU = "×→○ " & strList

                Case Else
                    strENCHU = "×　　 " & strList

            End Select

            log4.Debug(Replace("戻り値={0}", "{0}", strENCHU))

            log4.Info("終了")

            Return strENCHU

        Catch Cex As Exception
            ' The rethrown exception also passes through SelectFutekigoDispList's Catch, so one
            ' failure produces two fatal log entries.
            log4.Fatal("エクセプション", Cex)
            Throw Cex
        End Try
    End Function

#End Region

End Class
