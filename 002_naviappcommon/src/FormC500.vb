' Shows the appearance-check results for one vehicle record as a grid, plus a detail panel for the
' row the user picks. The constructor stores the caption, mode, terminal kind and DBAccess, and
' derives the error-screen titles from the caption. The caller then sets the write-only key
' properties, or supplies a ready table, before the form loads. On Load the form either binds the
' supplied table or runs eight queries. It merges their rows into one table sorted newest first
' and closes the connection. Clicking the first cell of a row marks that row and fills the
' matching one of eight hidden panels from the row's cells, and errors in every handler are
' reported through FormC901.
Option Strict On
''' <summary>
''' Expected order of use: New, then JiMuSyoCode, ShaKenID, PayCount and OptionNo (or SanSyoJouHou
''' when the mode is "YES"), then show the form. The setters only store values, and nothing is read
''' until Load.
''' </summary>
Public Class FormC500
    Inherits System.Windows.Forms.Form

    'Log4netの呼び出し
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private Const cstTITLE_ERROR As String = "障害発生"

    ''' <summary>
    ''' Passed to FormC901 when a DBException is caught; every other exception is reported with
    ''' cstOTHER_ERROR_CODE instead.
    ''' </summary>
    Private Const cstORACLE_ERROR_CODE As String = "C999-E001"
    Private Const cstOTHER_ERROR_CODE As String = "C999-E002"

    ''' <summary>
    ''' Wheel-position labels for the detail text of kinds 2, 6 and 7. The order in which they are
    ''' appended follows each query's column order, not the order of these declarations.
    ''' </summary>
    Private Const cstBEFORELEFT As String = "前輪左"
    Private Const cstBEFORERIGHT As String = "前輪右"
    Private Const cstAFTERRIGHT As String = "後輪右"
    Private Const cstAFTERLEFT As String = "後輪左"
    ''' <summary>
    ''' Unit suffixes for detail values: dB for the first three readings of kind 3, % for kind 5 and
    ''' cm for kind 1.
    ''' </summary>
    Private Const cstDBSTRING As String = " dB"
    Private Const cstPASENTO As String = " %"
    Private Const cstNODE As String = "・"
    Private Const cstCMILTER As String = " cm"
    ''' <summary>
    ''' Text of the column-0 button cell that opens a detail panel; rows whose first cell holds
    ''' anything else only get the gold highlight.
    ''' </summary>
    Private Const cstSYOUSAIHYOJU As String = "詳細"
    ''' <summary>
    ''' Names joined for the kind 8 detail, in the order length, width, height, weight, special
    ''' requirement.
    ''' </summary>
    Private Const cstLENGTH As String = "長さ"
    Private Const cstWIDTH As String = "幅"
    Private Const cstHEIGHT As String = "高さ"
    Private Const cstWEIGHT As String = "重量"
    Private Const cstTOKUDANE As String = "特種要件"
    ''' <summary>
    ''' When the mode passed to New equals this value, Load binds the table given through
    ''' SanSyoJouHou and runs no query; the default mode "NO" takes the query path.
    ''' </summary>
    Private Const cstLogTrace As String = "YES"

    ''' <summary>
    ''' フォームタイトル
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strFormCaption As String = String.Empty

    ''' <summary>
    ''' 事務所コード
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strJimusyoCode As String = String.Empty

    ''' <summary>
    ''' 車検証ID
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strShakenID As String = String.Empty

    ''' <summary>
    ''' 参照元画面モード
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strSansyoModo As String = String.Empty

    ''' <summary>
    ''' WriteProperty
    ''' 事務所コード
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property JiMuSyoCode() As String
        Set(ByVal Value As String)
            ' Used as the JIMUSHO_CODE filter in all eight queries. It is read only inside
            ' getKaKuninList, so it must be set before the form loads.
            m_strJimusyoCode = Value
        End Set
    End Property

    ''' <summary>
    ''' WriteProperty
    ''' 車検証ID
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property ShaKenID() As String
        Set(ByVal Value As String)
            ' Filters every query on SHAKEN_ID together with the other three keys; set it before
            ' showing the form in query mode.
            m_strShakenID = Value
        End Set
    End Property

    ''' <summary>
    ''' DB接続
    ''' </summary>
    ''' <remarks></remarks>
    Private m_dbAccess As DBAccess

    ''' <summary>
    ''' WriteProperty
    ''' 詳細情報
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Private m_dtSanSyoJyoHou As DataTable
    ''' <summary>
    ''' Consulted only when the mode is "YES". The click handler reads the same cell positions (1, 6
    ''' and 7 to 12) whichever table is bound, so this table needs the same column layout as the
    ''' query results.
    ''' </summary>
    Public WriteOnly Property SanSyoJouHou() As DataTable
        Set(ByVal Value As DataTable)
            m_dtSanSyoJyoHou = Value
        End Set
    End Property

    ''' <summary>
    ''' 取得結果テーブル（検索結果２）
    ''' </summary>
    ''' <remarks></remarks>
    Private m_dtSyutokuKekkaTable As DataTable

    ''' <summary>
    ''' 納車回数
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strPayCount As String = String.Empty
    Public WriteOnly Property PayCount() As String
        Set(ByVal Value As String)
            ' Compared with PAY_COUNT as a quoted string literal in every query.
            m_strPayCount = Value
        End Set
    End Property

    ''' <summary>
    ''' オプション番号
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strOptionNo As String = String.Empty
    Public WriteOnly Property OptionNo() As String
        Set(ByVal Value As String)
            ' Compared with OPTION_NO; a database row appears only when all four keys match.
            m_strOptionNo = Value
        End Set
    End Property

    ''' <summary>
    ''' 端末種別(1:事務所共通、2:実施場所)
    ''' </summary>
    ''' <remarks></remarks>
    Private m_lngTanmatsuKind As Long

    ''' <summary>
    ''' DB_ERR用画面番号
    ''' </summary>
    ''' <remarks></remarks>
    Private m_DB_ErrTitle As String = String.Empty
    ''' <summary>
    ''' EX_ERR用画面番号
    ''' </summary>
    ''' <remarks></remarks>
    Private m_EX_ErrTitle As String = String.Empty

    ''' -------------------------------------------------------------------------
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="dbAccess">db接続インスタンス</param>
    ''' <param name="strDispTitle">画面タイトル</param>
    ''' <param name="strSansyoModo">参照元画面モード</param>
    ''' <param name="strTanmatsuKind">端末種別</param>
    ''' <remarks></remarks>
    ''' -------------------------------------------------------------------------
    Public Sub New(ByVal dbAccess As DBAccess, ByVal strDispTitle As String, Optional ByVal strSansyoModo As String = "NO", Optional ByVal strTanmatsuKind As Long = 1)
        ' Any failure here is logged and rethrown, so the caller sees New fail rather than receive
        ' a half-built form; the Finally block still logs the end.
        Try

            log4.Info("開始")

            ' The inner Replace fills in the parameter name and the outer one the value; start
            ' position 1 keeps the whole template. strTanmatsuKind is a Long, so it is logged
            ' through ToString.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strDispTitle", 1), "{1}", strDispTitle, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strSansyoModo", 1), "{1}", strSansyoModo, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strTanmatsuKind", 1), "{1}", strTanmatsuKind.ToString(), 1))

            '画面を初期化する
            InitializeComponent()

            ''パラメータの退避
            m_strFormCaption = strDispTitle
            ' Compared with cstLogTrace in Load to choose between the supplied table and the
            ' database queries.
            m_strSansyoModo = strSansyoModo
            ' Kept until getKaKuninList, which opens it, closes it and then drops the reference.
            ' The connection handed in is therefore closed by this form once Load has run the
            ' queries.
            m_dbAccess = dbAccess
            ' Only the value 2 changes anything: Load then paints the grid headers and detail
            ' labels PaleGreen. Any other value keeps the designer colours.
            m_lngTanmatsuKind = strTanmatsuKind

            '見出しでDB_ERR用のタイトルを設定する
            Select Case m_strFormCaption.Substring(0, 1)
                ' The first character of the caption picks the error titles: a caption starting
                ' with "H" or "K" gets the fixed 097 and 098 titles for that letter. An empty
                ' caption makes Substring throw, which the generic handler logs and rethrows.
                Case "H"
                    m_DB_ErrTitle = "H097：通信エラー"
                    m_EX_ErrTitle = "H098：処理エラー"
                Case "K"
                    m_DB_ErrTitle = "K097：通信エラー"
                    m_EX_ErrTitle = "K098：処理エラー"
                ' Other captions reuse the caption itself as both titles. The handlers cut the
                ' first four characters of a title for the log line, so such a caption needs at
                ' least four characters.
                Case Else
                    ''その他
                    m_DB_ErrTitle = m_strFormCaption
                    m_EX_ErrTitle = m_strFormCaption
            End Select

        Catch ex As DBException
            ' DBException and other exceptions get the same treatment here; the split only matters
            ' in the event handlers, where it selects the error code and message.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub

    ''' -------------------------------------------------------------------------
    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    ''' -------------------------------------------------------------------------
    Private Sub FormC500_Load(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors during Load show FormC901 and then close the form. The click handlers behave
        ' differently: they return and keep the form open.
        Try
            log4.Info("開始")

            Me.Text = m_strFormCaption
            'データ設定
            If m_strSansyoModo = cstLogTrace Then
                ' In "YES" mode the supplied table is bound as it stands. If SanSyoJouHou was
                ' never set, the grid is bound to Nothing and shows no rows.
                dgvList.DataSource = m_dtSanSyoJyoHou
            Else
                ' Fills m_dtSyutokuKekkaTable from the database, so it must run before the binding
                ' on the next line. It can run only once per form, because it sets m_dbAccess to
                ' Nothing when it finishes.
                getKaKuninList(Nothing)
                ' Binding a DataTable displays its DefaultView, so the EntryDate DESC sort set in
                ' getKaKuninList decides the row order on screen.
                dgvList.DataSource = m_dtSyutokuKekkaTable
            End If


            ' Terminal kind 2 recolours the header style of the grid and every detail-panel header
            ' label. SelectionBackColor is set as well, so a selected header keeps the same green.
            If m_lngTanmatsuKind = 2 Then
                '端末種別 2:実施場所　
                dgvList.ColumnHeadersDefaultCellStyle.BackColor = Color.PaleGreen
                dgvList.ColumnHeadersDefaultCellStyle.SelectionBackColor = Color.PaleGreen

                lblGaikan1Cell1.BackColor = Color.PaleGreen
                lblGaikan1Cell2.BackColor = Color.PaleGreen
                lblGaikan2Cell1.BackColor = Color.PaleGreen
                lblGaikan2Cell2.BackColor = Color.PaleGreen
                lblGaikan3Cell1.BackColor = Color.PaleGreen
                lblGaikan3Cell2.BackColor = Color.PaleGreen
                lblGaikan3Cell3.BackColor = Color.PaleGreen
                lblGaikan3Cell4.BackColor = Color.PaleGreen
                lblGaikan4Cell1.BackColor = Color.PaleGreen
                lblGaikan4Cell2.BackColor = Color.PaleGreen
                lblGaikan4Cell3.BackColor = Color.PaleGreen
                lblGaikan4Cell4.BackColor = Color.PaleGreen
                lblGaikan4Cell5.BackColor = Color.PaleGreen
                lblGaikan5Cell1.BackColor = Color.PaleGreen
                lblGaikan5Cell2.BackColor = Color.PaleGreen
                lblGaikan5Cell3.BackColor = Color.PaleGreen
                lblGaikan6Cell1.BackColor = Color.PaleGreen
                lblGaikan6Cell2.BackColor = Color.PaleGreen
                lblGaikan7Cell1.BackColor = Color.PaleGreen
                lblGaikan7Cell2.BackColor = Color.PaleGreen
                lblGaikan8Cell1.BackColor = Color.PaleGreen
                lblGaikan8Cell2.BackColor = Color.PaleGreen

            End If
            
            '明細行の背景色を変更する
            For i As Integer = 0 To dgvList.Rows.Count - 1
                ' Gives each cell a selection colour equal to its row's background, so selecting a
                ' cell leaves the row looking unchanged. The only visible selection mark is then
                ' the gold button set in dgvList_CellClick.
                With dgvList.Rows(i)
                    'セル毎
                    For j As Integer = 0 To dgvList.ColumnCount - 1

                        ' Even rows take the default background and odd rows the alternating one,
                        ' the same split the grid uses for its alternating style. For example, row
                        ' 3 gives 3 Mod 2 = 1 and takes the alternating colour.
                        If i Mod 2 = 0 Then
                            .Cells(j).Style.SelectionBackColor = dgvList.DefaultCellStyle.BackColor
                        Else
                            .Cells(j).Style.SelectionBackColor = dgvList.AlternatingRowsDefaultCellStyle.BackColor
                        End If

                    Next
                End With
            Next


            ' All eight detail panels start hidden; one becomes visible only after a click on a 詳細
            ' cell.
            pnlShikidokei.Visible = False
            pnlKaitentoshutsu.Visible = False
            pnlSaiteichijoko.Visible = False
            pnlKinso.Visible = False
            pnlKashikosen.Visible = False
            pnlJWLMark.Visible = False
            pnlClipNut.Visible = False
            pnlSunpoJyuryo.Visible = False

           
        Catch ex As DBException
            ' The first four characters of the error title serve as the screen ID in the log, for
            ' example "H097" for a caption starting with H.
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            navi_app.common.FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            ' Closing here means a failed query leaves no empty list on screen.
            Me.Close()
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            navi_app.common.FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Me.Close()
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' -------------------------------------------------------------------------
    ''' <summary>
    ''' 戻るボタンのクリックイベント
    ''' </summary>
    ''' <param name="sender">オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    ''' -------------------------------------------------------------------------
    Private Sub btnBack_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles btnBack.Click
        ' The only work is closing the form, so the handlers below mainly report failures from
        ' Close or from the closing events.
        Try
            log4.Info("開始")

            log4.Info("ボタン押下")

            '表示処理を終了する
            Me.DialogResult = DialogResult.OK
            ' DialogResult is set before Close, so a caller that used ShowDialog gets OK back.
            Me.Close()

        Catch ex As DBException
            ' Errors here show FormC901 and return, leaving the form open.
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            navi_app.common.FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Return
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            navi_app.common.FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Return
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' -------------------------------------------------------------------------
    ''' <summary>
    ''' SQL文字列リテラル用のエスケープ
    ''' </summary>
    ''' <param name="strValue">値</param>
    ''' <remarks></remarks>
    ''' -------------------------------------------------------------------------
    Private Function EscapeSql(ByVal strValue As String) As String
        ' Nothing becomes the empty string, so the concatenated queries never receive a null. Each
        ' single quote is doubled, so A'B becomes A''B and stays inside the SQL quotes.
        If strValue Is Nothing Then
            Return String.Empty
        End If
        Return strValue.Replace("'", "''")
    End Function

    ''' -------------------------------------------------------------------------
    ''' <summary>
    ''' データセット作成
    ''' </summary>
    ''' <param name="dtSyutokuTable">DB取得結果</param>
    ''' <remarks></remarks>
    ''' -------------------------------------------------------------------------
    Private Sub getKaKuninList(ByVal dtSyutokuTable As DataTable)
        '最低地上高
        Dim sbSql As Text.StringBuilder = New Text.StringBuilder
        '回転部分突出
        Dim sbSql2 As Text.StringBuilder = New Text.StringBuilder
        '近接排気騒音
        Dim sbSql3 As Text.StringBuilder = New Text.StringBuilder
        '可視光線透過率
        Dim sbSql4 As Text.StringBuilder = New Text.StringBuilder
        'JWLマーク
        Dim sbSql5 As Text.StringBuilder = New Text.StringBuilder
        '最低地上高      
        Dim dtSyutokuTable1 As DataTable = New DataTable
        '回転部分突出   
        Dim dtSyutokuTable2 As DataTable = New DataTable
        '近接排気騒音    
        Dim dtSyutokuTable3 As DataTable = New DataTable
        '可視光線透過率  
        Dim dtSyutokuTable4 As DataTable = New DataTable
        'JWLマーク
        Dim dtSyutokuTable5 As DataTable = New DataTable
        '色度計
        Dim sbSql6 As Text.StringBuilder = New Text.StringBuilder
        'クリップナット 
        Dim sbSql7 As Text.StringBuilder = New Text.StringBuilder
        ' Receives the クリップナット result from sbSql7; the 色度計 result goes into dtSyutokuTable7
        ' instead.
        Dim dtSyutokuTable6 As DataTable = New DataTable
        '寸法重量等調査
        Dim sbSql8 As Text.StringBuilder = New Text.StringBuilder

        ' Holds the 色度計 result and then becomes the merged table: every other result is imported
        ' into it, and it is kept as m_dtSyutokuKekkaTable.
        Dim dtSyutokuTable7 As DataTable = New DataTable

        ' Receives the 寸法重量等調査 result from sbSql8.
        Dim dtSyutokuTable8 As DataTable = New DataTable
   
        ' Each query below returns the same twelve columns in the same order: Gaikanmei,
        ' EntryDate, EntryShokuninmei, KakuninDate, KakuninShokuninmei, GaikanShubetsuCode and
        ' Hyojichi1 to Hyojichi6. Values a check lacks are padded with NULL. Both the merge and
        ' the click handler rely on this shape.
        Try
            log4.Info("開始")
            '【SQL】色度計・最低地上高・寸法重量等調査
            '最低地上高
            sbSql.AppendLine(" SELECT")
            ' The literal label column lets the merged list show which check each row came from.
            sbSql.AppendLine(" '最低地上高' AS Gaikanmei,")
            ' Dates become fixed-width text with the year first, so the text sort on EntryDate
            ' later still runs in time order.
            sbSql.AppendLine(" TO_CHAR(A.ENTRY_DATE, 'YYYY/MM/DD HH24:MI:SS') AS EntryDate,")
            ' With the LEFT JOIN and NVL, the row shows the staff name when M_SHOKUIN has one and
            ' the raw ID otherwise. SUBSTR then caps the result at 12 characters.
            sbSql.AppendLine(" SUBSTR(NVL(B.SHOKUIN_NAME,A.ENTRY_SHOKUIN_ID),1,12) AS EntryShokuninmei,")
            sbSql.AppendLine(" TO_CHAR(A.CHECKDATE, 'YYYY/MM/DD HH24:MI:SS') AS KakuninDate,")
            sbSql.AppendLine(" SUBSTR(NVL(C.SHOKUIN_NAME,A.SHOKUIN_ID),1,12) AS KakuninShokuninmei,")
            ' The kind code, '1' to '8' across the eight queries, is what dgvList_CellClick
            ' converts with CInt to pick the detail panel.
            sbSql.AppendLine(" '1' AS GaikanShubetsuCode,")
            ' This check has one reading, so Hyojichi2 to Hyojichi6 are NULL and show as empty.
            sbSql.AppendLine(" A.MEASURE_VALUE AS Hyojichi1,")
            sbSql.AppendLine(" NULL AS Hyojichi2,")
            sbSql.AppendLine(" NULL AS Hyojichi3,")
            sbSql.AppendLine(" NULL AS Hyojichi4,")
            sbSql.AppendLine(" NULL AS Hyojichi5,")
            sbSql.AppendLine(" NULL AS Hyojichi6 ")
            sbSql.AppendLine(" FROM ")
            sbSql.AppendLine(" T_CHECK_SAITEICHIJOKO A")
            sbSql.AppendLine(" LEFT JOIN M_SHOKUIN B")
            sbSql.AppendLine(" ON B.SHOKUIN_ID = A.ENTRY_SHOKUIN_ID")
            sbSql.AppendLine(" LEFT JOIN M_SHOKUIN C")
            sbSql.AppendLine(" ON C.SHOKUIN_ID = A.SHOKUIN_ID")
            ' WHERE 1 = 1 lets every filter below start with AND.
            sbSql.AppendLine(" WHERE 1 = 1")
            ' The four keys are inlined as quoted literals after EscapeSql has doubled any quotes
            ' in them.
            sbSql.AppendLine(" AND A.JIMUSHO_CODE = '" & EscapeSql(m_strJimusyoCode) & "'")
            sbSql.AppendLine(" AND A.SHAKEN_ID = '" & EscapeSql(m_strShakenID) & "' ")
            sbSql.AppendLine(" AND A.PAY_COUNT = '" & EscapeSql(m_strPayCount) & "' ")
            sbSql.AppendLine(" AND A.OPTION_NO = '" & EscapeSql(m_strOptionNo) & "' ")

            'SQL実行
            m_dbAccess.Open()
            ' The connection is opened once here and serves all eight queries. The Finally block
            ' closes it even if Open or a later query throws.
            dtSyutokuTable1 = m_dbAccess.ExecRTbl(sbSql.ToString)

            '回転部分突出
            sbSql2.AppendLine(" SELECT")
            sbSql2.AppendLine(" '回転部分突出' AS Gaikanmei,")
            sbSql2.AppendLine(" TO_CHAR(A.ENTRY_DATE, 'YYYY/MM/DD HH24:MI:SS') AS EntryDate,")
            sbSql2.AppendLine(" SUBSTR(NVL(B.SHOKUIN_NAME,A.ENTRY_SHOKUIN_ID),1,12) AS EntryShokuninmei,")
            sbSql2.AppendLine(" TO_CHAR(A.CHECKDATE, 'YYYY/MM/DD HH24:MI:SS') AS KakuninDate,")
            sbSql2.AppendLine(" SUBSTR(NVL(C.SHOKUIN_NAME,A.SHOKUIN_ID),1,12) AS KakuninShokuninmei,")
            sbSql2.AppendLine(" '2' AS GaikanShubetsuCode,")
            ' Wheel flags in the order front-left, front-right, rear-right, rear-left; the kind 2
            ' branch of dgvList_CellClick labels them in that same order.
            sbSql2.AppendLine(" A.FRONT_LEFT AS Hyojichi1,")
            sbSql2.AppendLine(" A.FRONT_RIGHT AS Hyojichi2,")
            sbSql2.AppendLine(" A.REAR_RIGHT AS Hyojichi3,")
            sbSql2.AppendLine(" A.REAR_LEFT AS Hyojichi4,")
            sbSql2.AppendLine(" NULL AS Hyojichi5, ")
            sbSql2.AppendLine(" NULL AS Hyojichi6 ")
            sbSql2.AppendLine(" FROM ")
            sbSql2.AppendLine(" T_CHECK_KAITENTOSHUTSU  A")
            sbSql2.AppendLine(" LEFT JOIN M_SHOKUIN B")
            sbSql2.AppendLine(" ON B.SHOKUIN_ID = A.ENTRY_SHOKUIN_ID")
            sbSql2.AppendLine(" LEFT JOIN M_SHOKUIN C")
            sbSql2.AppendLine(" ON C.SHOKUIN_ID = A.SHOKUIN_ID")
            sbSql2.AppendLine(" WHERE 1 = 1")
            sbSql2.AppendLine(" AND A.JIMUSHO_CODE = '" & EscapeSql(m_strJimusyoCode) & "'")
            sbSql2.AppendLine(" AND A.SHAKEN_ID = '" & EscapeSql(m_strShakenID) & "' ")
            sbSql2.AppendLine(" AND A.PAY_COUNT = '" & EscapeSql(m_strPayCount) & "' ")
            sbSql2.AppendLine(" AND A.OPTION_NO = '" & EscapeSql(m_strOptionNo) & "' ")

            'SQL実行
            dtSyutokuTable2 = m_dbAccess.ExecRTbl(sbSql2.ToString)

            '近接排気騒音
            sbSql3.AppendLine(" SELECT")
            sbSql3.AppendLine(" '近接排気騒音' AS Gaikanmei,")
            sbSql3.AppendLine(" TO_CHAR(A.ENTRY_DATE, 'YYYY/MM/DD HH24:MI:SS') AS EntryDate,")
            sbSql3.AppendLine(" SUBSTR(NVL(B.SHOKUIN_NAME,A.ENTRY_SHOKUIN_ID),1,12) AS EntryShokuninmei,")
            sbSql3.AppendLine(" TO_CHAR(A.CHECKDATE, 'YYYY/MM/DD HH24:MI:SS') AS KakuninDate,")
            sbSql3.AppendLine(" SUBSTR(NVL(C.SHOKUIN_NAME,A.SHOKUIN_ID),1,12) AS KakuninShokuninmei,")
            sbSql3.AppendLine(" '3' AS GaikanShubetsuCode,")
            ' Two measurements, their average and REV_COUNT. The click handler adds dB to the
            ' first three and shows the fourth without a unit.
            sbSql3.AppendLine(" A.MEASURE_VALUE1 AS Hyojichi1,")
            sbSql3.AppendLine(" A.MEASURE_VALUE2 AS Hyojichi2,")
            sbSql3.AppendLine(" A.AVERAGE_VALUE AS Hyojichi3,")
            sbSql3.AppendLine(" A.REV_COUNT AS Hyojichi4,")
            sbSql3.AppendLine(" NULL AS Hyojichi5, ")
            sbSql3.AppendLine(" NULL AS Hyojichi6 ")
            sbSql3.AppendLine(" FROM ")
            sbSql3.AppendLine(" T_CHECK_KINSO   A")
            sbSql3.AppendLine(" LEFT JOIN M_SHOKUIN B")
            sbSql3.AppendLine(" ON B.SHOKUIN_ID = A.ENTRY_SHOKUIN_ID")
            sbSql3.AppendLine(" LEFT JOIN M_SHOKUIN C")
            sbSql3.AppendLine(" ON C.SHOKUIN_ID = A.SHOKUIN_ID")
            sbSql3.AppendLine(" WHERE 1 = 1")
            sbSql3.AppendLine(" AND A.JIMUSHO_CODE = '" & EscapeSql(m_strJimusyoCode) & "'")
            sbSql3.AppendLine(" AND A.SHAKEN_ID = '" & EscapeSql(m_strShakenID) & "' ")
            sbSql3.AppendLine(" AND A.PAY_COUNT = '" & EscapeSql(m_strPayCount) & "' ")
            sbSql3.AppendLine(" AND A.OPTION_NO = '" & EscapeSql(m_strOptionNo) & "' ")

            'SQL実行
            dtSyutokuTable3 = m_dbAccess.ExecRTbl(sbSql3.ToString)

            '色度計
            sbSql6.AppendLine(" SELECT")
            sbSql6.AppendLine(" '色度計' AS Gaikanmei,")
            sbSql6.AppendLine(" TO_CHAR(T1.ENTRY_DATE, 'YYYY/MM/DD HH24:MI:SS') AS EntryDate,")
            sbSql6.AppendLine(" SUBSTR(NVL(T2.SHOKUIN_NAME,T1.ENTRY_SHOKUIN_ID),1,12) AS EntryShokuninmei,")
            sbSql6.AppendLine(" TO_CHAR(T1.CHECKDATE, 'YYYY/MM/DD HH24:MI:SS') AS KakuninDate,")
            sbSql6.AppendLine(" SUBSTR(NVL(T3.SHOKUIN_NAME,T1.SHOKUIN_ID),1,12) AS KakuninShokuninmei,")
            ' Kind 4 is the only query that also joins M_CODE, twice, to turn MEASURE_POSITION1
            ' and MEASURE_POSITION2 into display text for Hyojichi1 and Hyojichi4.
            sbSql6.AppendLine(" '4' AS GaikanShubetsuCode,")
            sbSql6.AppendLine(" A.LIST_TEXT AS Hyojichi1,")
            sbSql6.AppendLine(" T1.MEASURE_VALUE_X1 AS Hyojichi2,")
            sbSql6.AppendLine(" T1.MEASURE_VALUE_Y1 AS Hyojichi3,")
            sbSql6.AppendLine(" B.LIST_TEXT AS Hyojichi4,")
            sbSql6.AppendLine(" T1.MEASURE_VALUE_X2 AS Hyojichi5, ")
            sbSql6.AppendLine(" T1.MEASURE_VALUE_Y2 AS Hyojichi6 ")
            sbSql6.AppendLine(" FROM ")
            sbSql6.AppendLine(" T_CHECK_SHIKIDOKEI T1 ")
            sbSql6.AppendLine("  LEFT JOIN M_SHOKUIN T2 ")
            sbSql6.AppendLine(" ON T2.SHOKUIN_ID = T1.ENTRY_SHOKUIN_ID")
            sbSql6.AppendLine("  LEFT JOIN M_SHOKUIN T3 ")
            sbSql6.AppendLine(" ON T3.SHOKUIN_ID = T1.SHOKUIN_ID")
            sbSql6.AppendLine(" LEFT JOIN M_CODE A ")
            sbSql6.AppendLine(" ON T1.MEASURE_POSITION1 = A.LIST_CODE ")
            ' The group filter sits in the ON clause rather than in WHERE. A position without a
            ' matching code row therefore keeps the measurement row and just shows an empty
            ' position name.
            sbSql6.AppendLine(" AND  A.GROUP_ID = 'C025'")
            sbSql6.AppendLine("  LEFT JOIN M_CODE B  ")
            sbSql6.AppendLine(" ON T1.MEASURE_POSITION2 = B.LIST_CODE ")
            sbSql6.AppendLine(" AND  B.GROUP_ID = 'C025'")
            sbSql6.AppendLine(" WHERE 1 = 1")
            sbSql6.AppendLine(" AND T1.JIMUSHO_CODE = '" & EscapeSql(m_strJimusyoCode) & "'")
            sbSql6.AppendLine(" AND T1.SHAKEN_ID = '" & EscapeSql(m_strShakenID) & "' ")
            sbSql6.AppendLine(" AND T1.PAY_COUNT = '" & EscapeSql(m_strPayCount) & "' ")
            sbSql6.AppendLine(" AND T1.OPTION_NO = '" & EscapeSql(m_strOptionNo) & "' ")

            'SQL実行
            dtSyutokuTable7 = m_dbAccess.ExecRTbl(sbSql6.ToString)


            '可視光線透過率
            sbSql4.AppendLine(" SELECT")
            sbSql4.AppendLine(" '可視光線透過率' AS Gaikanmei,")
            sbSql4.AppendLine(" TO_CHAR(A.ENTRY_DATE, 'YYYY/MM/DD HH24:MI:SS') AS EntryDate,")
            sbSql4.AppendLine(" SUBSTR(NVL(B.SHOKUIN_NAME,A.ENTRY_SHOKUIN_ID),1,12) AS EntryShokuninmei,")
            sbSql4.AppendLine(" TO_CHAR(A.CHECKDATE, 'YYYY/MM/DD HH24:MI:SS') AS KakuninDate,")
            sbSql4.AppendLine(" SUBSTR(NVL(C.SHOKUIN_NAME,A.SHOKUIN_ID),1,12) AS KakuninShokuninmei,")
            sbSql4.AppendLine(" '5' AS GaikanShubetsuCode,")
            ' Readings arrive as front, left and right in Hyojichi1 to Hyojichi3; Hyojichi4 to
            ' Hyojichi6 stay NULL.
            sbSql4.AppendLine(" A.FRONT_SIDE AS Hyojichi1,")
            sbSql4.AppendLine(" A.LEFT_SIDE AS Hyojichi2,")
            sbSql4.AppendLine(" A.RIGHT_SIDE AS Hyojichi3,")
            sbSql4.AppendLine(" NULL AS Hyojichi4,")
            sbSql4.AppendLine(" NULL AS Hyojichi5, ")
            sbSql4.AppendLine(" NULL AS Hyojichi6 ")
            sbSql4.AppendLine(" FROM ")
            sbSql4.AppendLine(" T_CHECK_KASHIKOSEN   A")
            sbSql4.AppendLine(" LEFT JOIN M_SHOKUIN B")
            sbSql4.AppendLine(" ON B.SHOKUIN_ID = A.ENTRY_SHOKUIN_ID")
            sbSql4.AppendLine(" LEFT JOIN M_SHOKUIN C")
            sbSql4.AppendLine(" ON C.SHOKUIN_ID = A.SHOKUIN_ID")
            sbSql4.AppendLine(" WHERE 1 = 1")
            sbSql4.AppendLine(" AND A.JIMUSHO_CODE = '" & EscapeSql(m_strJimusyoCode) & "'")
            sbSql4.AppendLine(" AND A.SHAKEN_ID = '" & EscapeSql(m_strShakenID) & "' ")
            sbSql4.AppendLine(" AND A.PAY_COUNT = '" & EscapeSql(m_strPayCount) & "' ")
            sbSql4.AppendLine(" AND A.OPTION_NO = '" & EscapeSql(m_strOptionNo) & "' ")

            'SQL実行
            dtSyutokuTable4 = m_dbAccess.ExecRTbl(sbSql4.ToString)

            'JWLマーク      
            sbSql5.AppendLine(" SELECT")
            sbSql5.AppendLine(" 'JWLマーク' AS Gaikanmei,")
            sbSql5.AppendLine(" TO_CHAR(A.ENTRY_DATE, 'YYYY/MM/DD HH24:MI:SS') AS EntryDate,")
            sbSql5.AppendLine(" SUBSTR(NVL(B.SHOKUIN_NAME,A.ENTRY_SHOKUIN_ID),1,12) AS EntryShokuninmei,")
            sbSql5.AppendLine(" TO_CHAR(A.CHECKDATE, 'YYYY/MM/DD HH24:MI:SS') AS KakuninDate,")
            sbSql5.AppendLine(" SUBSTR(NVL(C.SHOKUIN_NAME,A.SHOKUIN_ID),1,12) AS KakuninShokuninmei,")
            sbSql5.AppendLine(" '6' AS GaikanShubetsuCode,")
            ' Here the rear flags run left then right, the reverse of kind 2; the kind 6 branch
            ' labels them in this order.
            sbSql5.AppendLine(" A.FRONT_LEFT AS Hyojichi1,")
            sbSql5.AppendLine(" A.FRONT_RIGHT AS Hyojichi2,")
            sbSql5.AppendLine(" A.REAR_LEFT AS Hyojichi3,")
            sbSql5.AppendLine(" A.REAR_RIGHT AS Hyojichi4,")
            sbSql5.AppendLine(" NULL AS Hyojichi5,")
            sbSql5.AppendLine(" NULL AS Hyojichi6 ")
            sbSql5.AppendLine(" FROM ")
            sbSql5.AppendLine(" T_CHECK_JWL_MARK   A")
            sbSql5.AppendLine(" LEFT JOIN M_SHOKUIN B")
            sbSql5.AppendLine(" ON B.SHOKUIN_ID = A.ENTRY_SHOKUIN_ID")
            sbSql5.AppendLine(" LEFT JOIN M_SHOKUIN C")
            sbSql5.AppendLine(" ON C.SHOKUIN_ID = A.SHOKUIN_ID")
            sbSql5.AppendLine(" WHERE 1 = 1")
            sbSql5.AppendLine(" AND A.JIMUSHO_CODE = '" & EscapeSql(m_strJimusyoCode) & "'")
            sbSql5.AppendLine(" AND A.SHAKEN_ID = '" & EscapeSql(m_strShakenID) & "' ")
            sbSql5.AppendLine(" AND A.PAY_COUNT = '" & EscapeSql(m_strPayCount) & "' ")
            sbSql5.AppendLine(" AND A.OPTION_NO = '" & EscapeSql(m_strOptionNo) & "' ")

            'SQL実行
            dtSyutokuTable5 = m_dbAccess.ExecRTbl(sbSql5.ToString)

            'クリップナット
            sbSql7.AppendLine(" SELECT")
            sbSql7.AppendLine(" 'クリップナット' AS Gaikanmei,")
            sbSql7.AppendLine(" TO_CHAR(A.ENTRY_DATE, 'YYYY/MM/DD HH24:MI:SS') AS EntryDate,")
            sbSql7.AppendLine(" SUBSTR(NVL(B.SHOKUIN_NAME,A.ENTRY_SHOKUIN_ID),1,12) AS EntryShokuninmei,")
            sbSql7.AppendLine(" TO_CHAR(A.CHECKDATE, 'YYYY/MM/DD HH24:MI:SS') AS KakuninDate,")
            sbSql7.AppendLine(" SUBSTR(NVL(C.SHOKUIN_NAME,A.SHOKUIN_ID),1,12) AS KakuninShokuninmei,")
            sbSql7.AppendLine(" '7' AS GaikanShubetsuCode,")
            ' Same flag order as the JWL query, and the kind 7 branch labels them the same way.
            sbSql7.AppendLine(" A.FRONT_LEFT AS Hyojichi1,")
            sbSql7.AppendLine(" A.FRONT_RIGHT AS Hyojichi2,")
            sbSql7.AppendLine(" A.REAR_LEFT AS Hyojichi3,")
            sbSql7.AppendLine(" A.REAR_RIGHT AS Hyojichi4,")
            sbSql7.AppendLine(" NULL AS Hyojichi5,")
            sbSql7.AppendLine(" NULL AS Hyojichi6 ")
            sbSql7.AppendLine(" FROM ")
            sbSql7.AppendLine(" T_CHECK_CLIPNUT   A")
            sbSql7.AppendLine(" LEFT JOIN M_SHOKUIN B")
            sbSql7.AppendLine(" ON B.SHOKUIN_ID = A.ENTRY_SHOKUIN_ID")
            sbSql7.AppendLine(" LEFT JOIN M_SHOKUIN C")
            sbSql7.AppendLine(" ON C.SHOKUIN_ID = A.SHOKUIN_ID")
            sbSql7.AppendLine(" WHERE 1 = 1")
            sbSql7.AppendLine(" AND A.JIMUSHO_CODE = '" & EscapeSql(m_strJimusyoCode) & "'")
            sbSql7.AppendLine(" AND A.SHAKEN_ID = '" & EscapeSql(m_strShakenID) & "' ")
            sbSql7.AppendLine(" AND A.PAY_COUNT = '" & EscapeSql(m_strPayCount) & "' ")
            sbSql7.AppendLine(" AND A.OPTION_NO = '" & EscapeSql(m_strOptionNo) & "' ")

            'SQL実行
            dtSyutokuTable6 = m_dbAccess.ExecRTbl(sbSql7.ToString)

            '寸法重量等調査
            sbSql8.AppendLine(" SELECT")
            sbSql8.AppendLine(" '寸法重量等調査' AS Gaikanmei,")
            sbSql8.AppendLine(" TO_CHAR(A.ENTRY_DATE, 'YYYY/MM/DD HH24:MI:SS') AS EntryDate,")
            sbSql8.AppendLine(" SUBSTR(NVL(B.SHOKUIN_NAME,A.ENTRY_SHOKUIN_ID),1,12) AS EntryShokuninmei,")
            sbSql8.AppendLine(" TO_CHAR(A.CHECKDATE, 'YYYY/MM/DD HH24:MI:SS') AS KakuninDate,")
            sbSql8.AppendLine(" SUBSTR(NVL(C.SHOKUIN_NAME,A.SHOKUIN_ID),1,12) AS KakuninShokuninmei,")
            sbSql8.AppendLine(" '8' AS GaikanShubetsuCode,")
            ' Hyojichi1 to Hyojichi5 are five flags: length, width, height, weight and special
            ' requirement. Only Hyojichi6 is padded with NULL.
            sbSql8.AppendLine(" A.LENGTH AS Hyojichi1,")
            sbSql8.AppendLine(" A.WIDTH AS Hyojichi2,")
            sbSql8.AppendLine(" A.HEIGHT AS Hyojichi3,")
            sbSql8.AppendLine(" A.WEIGHT AS Hyojichi4,")
            sbSql8.AppendLine(" A.TOKUDANE_YOKEN AS Hyojichi5,")
            sbSql8.AppendLine(" NULL AS Hyojichi6 ")
            sbSql8.AppendLine(" FROM ")
            sbSql8.AppendLine(" T_CHECK_DIMENSION_WEIGHT   A")
            sbSql8.AppendLine(" LEFT JOIN M_SHOKUIN B")
            sbSql8.AppendLine(" ON B.SHOKUIN_ID = A.ENTRY_SHOKUIN_ID")
            sbSql8.AppendLine(" LEFT JOIN M_SHOKUIN C")
            sbSql8.AppendLine(" ON C.SHOKUIN_ID = A.SHOKUIN_ID")
            sbSql8.AppendLine(" WHERE 1 = 1")
            sbSql8.AppendLine(" AND A.JIMUSHO_CODE = '" & EscapeSql(m_strJimusyoCode) & "'")
            sbSql8.AppendLine(" AND A.SHAKEN_ID = '" & EscapeSql(m_strShakenID) & "' ")
            sbSql8.AppendLine(" AND A.PAY_COUNT = '" & EscapeSql(m_strPayCount) & "' ")
            sbSql8.AppendLine(" AND A.OPTION_NO = '" & EscapeSql(m_strOptionNo) & "' ")

            'SQL実行
            dtSyutokuTable8 = m_dbAccess.ExecRTbl(sbSql8.ToString)

            ' ImportRow adds a copy of each row to the 色度計 table. The other results share its
            ' column names, so the values line up. Rows arrive grouped by query, and the sort set
            ' afterwards reorders them for display.
            For Each row As DataRow In dtSyutokuTable1.Rows
                dtSyutokuTable7.ImportRow(row)
            Next
            For Each row As DataRow In dtSyutokuTable2.Rows
                dtSyutokuTable7.ImportRow(row)
            Next
            For Each row As DataRow In dtSyutokuTable3.Rows
                dtSyutokuTable7.ImportRow(row)
            Next
            For Each row As DataRow In dtSyutokuTable4.Rows
                dtSyutokuTable7.ImportRow(row)
            Next
            For Each row As DataRow In dtSyutokuTable5.Rows
                dtSyutokuTable7.ImportRow(row)
            Next
            For Each row As DataRow In dtSyutokuTable6.Rows
                dtSyutokuTable7.ImportRow(row)
            Next
            For Each row As DataRow In dtSyutokuTable8.Rows
                dtSyutokuTable7.ImportRow(row)
            Next
            ' The sort applies to the view only; the rows themselves stay in import order.
            dtSyutokuTable7.DefaultView.Sort = "EntryDate DESC"
            m_dtSyutokuKekkaTable = dtSyutokuTable7
       
        Catch ex As DBException
            ' Failures are logged and rethrown to FormC500_Load, which shows the error form and
            ' closes the window.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' The connection is closed and the reference dropped whether the queries succeeded or
            ' not, so a second call to this method would find m_dbAccess set to Nothing.
            If Not (IsNothing(m_dbAccess)) Then
                m_dbAccess.Close()
            End If
            m_dbAccess = Nothing
            log4.Info("終了")
        End Try
    End Sub

    ''' -------------------------------------------------------------------------
    ''' <summary>
    ''' 明細項目セル押下処理
    ''' </summary>
    ''' <param name="sender">発生元オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    ''' -------------------------------------------------------------------------
    Private Sub dgvList_CellClick(ByVal sender As Object, _
                                   ByVal e As DataGridViewCellEventArgs) _
                                   Handles dgvList.CellClick
        ' Reacts only to clicks in the first column: it marks the clicked row and shows the detail
        ' panel for that row's check kind.
        Try
            log4.Info("開始")

            Dim i As Integer
            Dim intGaikan As Integer
            Dim dgvSender As DataGridView

            Dim strGaikan As String
            Dim strGaikan2 As String
            Dim strGaikan3 As String
            Dim strGaikan4 As String
            Dim strGaikan5 As String
            Dim strGaikan6 As String
            Dim strGaikan7 As String
            Dim strGaikan8 As String
            Dim strGaikan9 As String
            Dim strGaikan10 As String
            Dim strGaikan11 As String
            Dim strGaikan12 As String
            Dim strGaikan13 As String
            Dim strGaikan14 As String
            Dim strGaikan15 As String
            Dim strGaikan16 As String
            Dim strGaikan17 As String
            Dim strGaikan18 As String
            Dim strGaikan19 As String
            Dim strGaikan20 As String
            Dim strGaikan21 As String


            ' Header clicks give RowIndex -1 and are ignored.
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            With dgvList
                ' Clicks on any other column leave the current highlight and panel unchanged.
                If e.ColumnIndex = 0 Then

                    dgvSender = CType(sender, DataGridView)

                    '他の行をクリア
                    For i = 0 To dgvList.RowCount - 1
                        ' Every row's button cell is reset to Standard and Silver first, so
                        ' afterwards at most one row shows the gold mark.
                        CType(dgvSender(0, i), DataGridViewButtonCell).FlatStyle = FlatStyle.Standard
                        .Item(0, i).Style.BackColor = Color.FromName("Silver")
                        .Item(0, i).Style.SelectionBackColor = Color.FromName("Silver")
                    Next
                    ' Flat, not Popup: Mono's button cell refuses Popup; the gold back colour marks the row.
                    CType(dgvSender(0, e.RowIndex), DataGridViewButtonCell).FlatStyle = FlatStyle.Flat
                    .Item(0, e.RowIndex).Style.BackColor = Color.Gold
                    .Item(0, e.RowIndex).Style.SelectionBackColor = Color.Gold

                    ' All panels are hidden before the branch. A row whose first cell is not 詳細,
                    ' or whose code falls outside 1 to 8, therefore ends with no panel shown.
                    pnlSaiteichijoko.Visible = False
                    pnlKaitentoshutsu.Visible = False
                    pnlKinso.Visible = False
                    pnlShikidokei.Visible = False
                    pnlKashikosen.Visible = False
                    pnlJWLMark.Visible = False
                    pnlClipNut.Visible = False
                    pnlSunpoJyuryo.Visible = False


                    ' Only rows whose button cell reads 詳細 open a panel; other rows still get the
                    ' highlight set above.
                    If Utility.GetStrValue(.Item(0, e.RowIndex).Value).Equals(cstSYOUSAIHYOJU) Then
                        '「詳細」の選択処理

                        intGaikan = CInt(.Item(6, e.RowIndex).Value.ToString)

                        ' Cell 6 carries the kind code from the query. A value that is not a
                        ' number makes CInt throw, which ends in the processing-error handler.
                        ' Each case fills its date label from cell 1 and its values from cells 7
                        ' onward.
                        Select Case intGaikan
                            Case 1
                                pnlSaiteichijoko.Visible = True
                                lblGaikan1Cell3.Text = .Item(1, e.RowIndex).Value.ToString
                                ' A NULL reading becomes an empty string through DBNull.ToString,
                                ' so the label then shows only " cm".
                                lblGaikan1Val1.Text = .Item(7, e.RowIndex).Value.ToString & cstCMILTER
                            Case 2
                                pnlKaitentoshutsu.Visible = True

                                ' Builds a list, joined with ・, of the positions whose flag is
                                ' "1". A separator follows a position only when some later flag is
                                ' also "1".
                                strGaikan2 = String.Empty
                                strGaikan3 = .Item(7, e.RowIndex).Value.ToString
                                strGaikan4 = .Item(8, e.RowIndex).Value.ToString
                                strGaikan5 = .Item(9, e.RowIndex).Value.ToString
                                strGaikan6 = .Item(10, e.RowIndex).Value.ToString

                                ' Worked example: flags 1,0,1,0 give 前輪左・ here and nothing for
                                ' front-right. Rear-right then adds 後輪右 with no separator, because
                                ' rear-left is 0, giving 前輪左・後輪右.
                                If strGaikan3.Equals("1") Then
                                    If strGaikan4.Equals("1") Or strGaikan5.Equals("1") Or strGaikan6.Equals("1") Then
                                        strGaikan2 = "前輪左・"
                                    Else
                                        strGaikan2 = cstBEFORELEFT
                                    End If
                                Else
                                    strGaikan2 = String.Empty
                                End If
                                ' Any flag text other than "1", including the empty text of a
                                ' NULL, counts as not set.
                                If strGaikan4.Equals("1") Then
                                    If strGaikan5.Equals("1") Or strGaikan6.Equals("1") Then
                                        strGaikan2 = strGaikan2 & "前輪右・"
                                    Else
                                        strGaikan2 = strGaikan2 & cstBEFORERIGHT
                                    End If
                                Else
                                    strGaikan2 = strGaikan2 & String.Empty
                                End If
                                If strGaikan5.Equals("1") Then
                                    If strGaikan6.Equals("1") Then
                                        strGaikan2 = strGaikan2 & "後輪右・"
                                    Else
                                        strGaikan2 = strGaikan2 & cstAFTERRIGHT
                                    End If
                                Else
                                    strGaikan2 = strGaikan2 & String.Empty
                                End If
                                ' The last position never takes a separator, so the list never
                                ' ends with ・.
                                If strGaikan6.Equals("1") Then
                                    strGaikan2 = strGaikan2 & cstAFTERLEFT
                                Else
                                    strGaikan2 = strGaikan2 & String.Empty
                                End If

                                lblGaikan2Cell3.Text = .Item(1, e.RowIndex).Value.ToString
                                lblGaikan2Val1.Text = strGaikan2
                            Case 3
                                pnlKinso.Visible = True
                                lblGaikan3Cell9.Text = .Item(1, e.RowIndex).Value.ToString
                                ' The first three values get " dB"; cell 10 (REV_COUNT) is shown
                                ' without a unit.
                                lblGaikan3Val1.Text = .Item(7, e.RowIndex).Value.ToString & cstDBSTRING
                                lblGaikan3Val2.Text = .Item(8, e.RowIndex).Value.ToString & cstDBSTRING
                                lblGaikan3Val3.Text = .Item(9, e.RowIndex).Value.ToString & cstDBSTRING
                                lblGaikan3Val4.Text = .Item(10, e.RowIndex).Value.ToString
                            Case 4
                                pnlShikidokei.Visible = True
                                lblGaikan4Cell6.Text = .Item(1, e.RowIndex).Value.ToString
                                ' Cells 7 and 10 hold the position names looked up in M_CODE.
                                ' Cells 8 and 9, and 11 and 12, hold the X and Y values for each
                                ' position; all are shown without units.
                                lblGaikan4Val1.Text = .Item(7, e.RowIndex).Value.ToString
                                lblGaikan4Val2.Text = .Item(8, e.RowIndex).Value.ToString
                                lblGaikan4Val3.Text = .Item(9, e.RowIndex).Value.ToString
                                lblGaikan4Val4.Text = .Item(10, e.RowIndex).Value.ToString
                                lblGaikan4Val5.Text = .Item(11, e.RowIndex).Value.ToString
                                lblGaikan4Val6.Text = .Item(12, e.RowIndex).Value.ToString
                            Case 5
                                pnlKashikosen.Visible = True
                                lblGaikan5Cell4.Text = .Item(1, e.RowIndex).Value.ToString
                                ' All three transmittance readings are shown as percentages. Val2
                                ' stands beside 右 and Val3 beside 左, so they take the right
                                ' (cell 9) and left (cell 8) readings.
                                lblGaikan5Val1.Text = .Item(7, e.RowIndex).Value.ToString & cstPASENTO
                                lblGaikan5Val2.Text = .Item(9, e.RowIndex).Value.ToString & cstPASENTO
                                lblGaikan5Val3.Text = .Item(8, e.RowIndex).Value.ToString & cstPASENTO
                            Case 6
                                pnlJWLMark.Visible = True
                                strGaikan7 = String.Empty
                                strGaikan8 = .Item(7, e.RowIndex).Value.ToString
                                strGaikan9 = .Item(8, e.RowIndex).Value.ToString
                                strGaikan10 = .Item(9, e.RowIndex).Value.ToString
                                strGaikan11 = .Item(10, e.RowIndex).Value.ToString

                                ' Same joining rule as kind 2, but the third and fourth flags are
                                ' rear-left then rear-right, matching the JWL query. Flags 0,1,1,1
                                ' give 前輪右・後輪左・後輪右.
                                If strGaikan8.Equals("1") Then
                                    If strGaikan9.Equals("1") Or strGaikan10.Equals("1") Or strGaikan11.Equals("1") Then
                                        strGaikan7 = "前輪左・"
                                    Else
                                        strGaikan7 = cstBEFORELEFT
                                    End If
                                Else
                                    strGaikan7 = String.Empty
                                End If
                                If strGaikan9.Equals("1") Then
                                    If strGaikan10.Equals("1") Or strGaikan11.Equals("1") Then
                                        strGaikan7 = strGaikan7 & "前輪右・"
                                    Else
                                        strGaikan7 = strGaikan7 & cstBEFORERIGHT
                                    End If
                                Else
                                    strGaikan7 = strGaikan7 & String.Empty
                                End If
                                If strGaikan10.Equals("1") Then
                                    If strGaikan11.Equals("1") Then
                                        strGaikan7 = strGaikan7 & "後輪左・"
                                    Else
                                        strGaikan7 = strGaikan7 & cstAFTERLEFT
                                    End If
                                Else
                                    strGaikan7 = strGaikan7 & String.Empty
                                End If
                                If strGaikan11.Equals("1") Then
                                    strGaikan7 = strGaikan7 & cstAFTERRIGHT
                                Else
                                    strGaikan7 = strGaikan7 & String.Empty
                                End If
                                lblGaikan6Cell3.Text = .Item(1, e.RowIndex).Value.ToString
                                lblGaikan6Val1.Text = strGaikan7

                            Case 7
                                pnlClipNut.Visible = True
                                strGaikan12 = String.Empty
                                strGaikan13 = .Item(7, e.RowIndex).Value.ToString
                                strGaikan14 = .Item(8, e.RowIndex).Value.ToString
                                strGaikan15 = .Item(9, e.RowIndex).Value.ToString
                                strGaikan16 = .Item(10, e.RowIndex).Value.ToString
                                ' Clip-nut flags follow the same order and joining rule as kind 6.
                                If strGaikan13.Equals("1") Then
                                    If strGaikan14.Equals("1") Or strGaikan15.Equals("1") Or strGaikan16.Equals("1") Then
                                        strGaikan12 = "前輪左・"
                                    Else
                                        strGaikan12 = cstBEFORELEFT
                                    End If
                                Else
                                    strGaikan12 = String.Empty
                                End If
                                If strGaikan14.Equals("1") Then
                                    If strGaikan15.Equals("1") Or strGaikan16.Equals("1") Then
                                        strGaikan12 = strGaikan12 & "前輪右・"
                                    Else
                                        strGaikan12 = strGaikan12 & cstBEFORERIGHT
                                    End If
                                Else
                                    strGaikan12 = strGaikan12 & String.Empty
                                End If
                                If strGaikan15.Equals("1") Then
                                    If strGaikan16.Equals("1") Then
                                        strGaikan12 = strGaikan12 & "後輪左・"
                                    Else
                                        strGaikan12 = strGaikan12 & cstAFTERLEFT
                                    End If
                                Else
                                    strGaikan12 = strGaikan12 & String.Empty
                                End If
                                If strGaikan16.Equals("1") Then
                                    strGaikan12 = strGaikan12 & cstAFTERRIGHT
                                Else
                                    strGaikan12 = strGaikan12 & String.Empty
                                End If
                                lblGaikan7Cell3.Text = .Item(1, e.RowIndex).Value.ToString
                                lblGaikan7Val1.Text = strGaikan12

                            Case 8
                                pnlSunpoJyuryo.Visible = True

                                strGaikan17 = String.Empty
                                strGaikan18 = .Item(7, e.RowIndex).Value.ToString
                                strGaikan19 = .Item(8, e.RowIndex).Value.ToString
                                strGaikan20 = .Item(9, e.RowIndex).Value.ToString
                                strGaikan21 = .Item(10, e.RowIndex).Value.ToString
                                ' Cell 11 holds the fifth flag (TOKUDANE_YOKEN), so kind 8 joins
                                ' five items instead of four.
                                strGaikan = .Item(11, e.RowIndex).Value.ToString

                                ' Worked example: flags 1,1,0,0,1 give 長さ・, then 幅・ because the
                                ' special-requirement flag is still to come. Height and weight add
                                ' nothing, and the last flag adds 特種要件, giving 長さ・幅・特種要件.
                                If strGaikan18.Equals("1") Then
                                    If strGaikan19.Equals("1") Or strGaikan20.Equals("1") Or strGaikan21.Equals("1") Or strGaikan.Equals("1") Then
                                        strGaikan17 = "長さ・"
                                    Else
                                        strGaikan17 = cstLENGTH
                                    End If
                                Else
                                    strGaikan17 = String.Empty
                                End If
                                If strGaikan19.Equals("1") Then
                                    If strGaikan20.Equals("1") Or strGaikan21.Equals("1") Or strGaikan.Equals("1") Then
                                        strGaikan17 = strGaikan17 & "幅・"
                                    Else
                                        strGaikan17 = strGaikan17 & "幅"
                                    End If
                                Else
                                    strGaikan17 = strGaikan17 & String.Empty
                                End If
                                If strGaikan20.Equals("1") Then
                                    If strGaikan21.Equals("1") Or strGaikan.Equals("1") Then
                                        strGaikan17 = strGaikan17 & "高さ・"
                                    Else
                                        strGaikan17 = strGaikan17 & cstHEIGHT
                                    End If
                                Else
                                    strGaikan17 = strGaikan17 & String.Empty
                                End If
                                If strGaikan21.Equals("1") Then
                                    If strGaikan.Equals("1") Then
                                        strGaikan17 = strGaikan17 & "重量・"
                                    Else
                                        strGaikan17 = strGaikan17 & cstWEIGHT
                                    End If
                                Else
                                    strGaikan17 = strGaikan17 & String.Empty
                                End If
                                ' The special-requirement item is last, so it never takes a
                                ' separator.
                                If strGaikan.Equals("1") Then
                                    strGaikan17 = strGaikan17 & cstTOKUDANE
                                Else
                                    strGaikan17 = strGaikan17 & String.Empty
                                End If
                                
                                lblGaikan8Cell3.Text = .Item(1, e.RowIndex).Value.ToString
                                lblGaikan8Val1.Text = strGaikan17

                        End Select

                    End If
                End If
            End With
            
        Catch ex As DBException
            ' As in btnBack_Click, errors here show FormC901 and return, leaving the list open for
            ' another click.
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            navi_app.common.FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Return
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            navi_app.common.FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Return
        Finally
            log4.Info("終了")
        End Try


    End Sub

End Class
