Imports log4net

''' <summary>
''' 照会結果（保安審査）画面。ShokaiManager が照会結果XMLを読み込んだ後に開く。
''' 警告理由・照会条件、審査回ごとの判定と各審査の結果、確認項目一覧、申し受けを表示する。
''' StartShokai（WorkType 10）からはモードレス、StartFushinSharyoShokai（WorkType 20）からはモーダルで
''' 表示されるため、DB接続は画面自身が開いて閉じ、閉じた時点で終了する。
''' </summary>
Public Class FormC800

    'ログ出力
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    '定数定義
    Private Const cstFORM_TITLE As String = "H500：照会結果"
    ''' <summary>
    ''' Passed as the title of the FormC500 that btnGaikan opens.
    ''' </summary>
    Private Const cstGAIKAN_TITLE As String = "H500：確認項目一覧"
    ''' <summary>定数：エラーコード（Oracleエラー）</summary>
    Private Const cstORACLE_ERROR_CODE As String = "C999-E001"
    ''' <summary>定数：エラーコード（Other例外）</summary>
    Private Const cstOTHER_ERROR_CODE As String = "C999-E002"
    ''' <summary>
    ''' The first four characters, such as "H097", are logged as the screen ID in showError.
    ''' </summary>
    Private Const cstDB_ERR_TITLE As String = "H097：通信エラー"
    Private Const cstEX_ERR_TITLE As String = "H098：処理エラー"

    ''' <summary>審査回一覧に並べる審査（clsHoanHenshu.changeShinsaNameToID の名称と T_HOAN_SHINSA の列名）</summary>
    Private ReadOnly m_strShinsaName() As String = {"PM/DS", "Ａ", "Ｂ", "Ｓ", "Ｈ", "Ｘ", "同一性", "外観１", "外観２", "外観３", "下回り"}
    ''' <summary>
    ''' The names and column parts are paired by index. The first six names also map to IDs 27 to
    ''' 32, since showShinsa indexes m_strShinsaName by ID - 27. Load puts column index n into grid
    ''' cell 4 + n.
    ''' </summary>
    Private ReadOnly m_strShinsaColumn() As String = {"DSPM", "A", "B", "S", "H", "X", "DOITSU", "GAIKAN1", "GAIKAN2", "GAIKAN3", "SHITA"}

    ''' <summary>審査ID（27～32）と照会結果のテーブル名</summary>
    Private Function getShinsaTableName(ByVal intShinsaID As Integer) As String
        ' Any ID outside 27 to 32 yields an empty name. No table is then found, and showShinsa
        ' fails when it uses the result.
        Select Case intShinsaID
            Case 27
                Return "pmds_shinsa"
            Case 28
                Return "wa_shinsa"
            Case 29
                Return "br_shinsa"
            Case 30
                Return "sp_shinsa"
            Case 31
                Return "hl_shinsa"
            Case 32
                Return "xt_shinsa"
        End Select
        Return String.Empty
    End Function

    'プロパティ
    Private m_strConnection As String = String.Empty
    ''' <summary>
    ''' Must be set through setShokaiData before the form loads, because Load reads hoan_shinsa from
    ''' it.
    ''' </summary>
    Private m_dsShokaiData As DataSet = Nothing
    ''' <summary>
    ''' Both arrays are indexed by OPTION_NO - 1, so OPTION_NO 1 reads element 0.
    ''' </summary>
    Private m_dtGaikanJyoho As DataTable() = Nothing
    Private m_dtKikisinsaJoho As DataTable() = Nothing
    ''' <summary>選択中の審査回（hoan_shinsa の行番号）</summary>
    Private m_intRow As Integer = -1
    ''' <summary>選択中の審査ID（27～32）</summary>
    Private m_intShinsaID As Integer = 28

    ''' <summary>業務種別（10：検査データ照会　20：不審車両照会）。clsFromC800.setShinsa に渡す。</summary>
    Public WorkType As Integer = 99

    ''' <summary>警告理由</summary>
    Public WriteOnly Property Reason() As String
        Set(ByVal value As String)
            ' InitializeComponent runs in the constructor, so this can be set before the form is
            ' shown.
            lblReason.Text = value
        End Set
    End Property

    ''' <summary>照会条件</summary>
    Public WriteOnly Property Condition() As String
        Set(ByVal value As String)
            lblCondition.Text = value
        End Set
    End Property

    ''' <summary>照会結果（判定のない審査回は除かれている）</summary>
    Public WriteOnly Property setShokaiData() As DataSet
        Set(ByVal value As DataSet)
            m_dsShokaiData = value
        End Set
    End Property

    ''' <summary>外観情報（OPTION_NO - 1 ごと）</summary>
    Public WriteOnly Property GaikanJyoho() As DataTable()
        Set(ByVal value As DataTable())
            m_dtGaikanJyoho = value
        End Set
    End Property

    ''' <summary>機器審査申し受け情報（OPTION_NO - 1 ごと）</summary>
    Public WriteOnly Property KikisinsaJoho() As DataTable()
        Set(ByVal value As DataTable())
            m_dtKikisinsaJoho = value
        End Set
    End Property

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="strConnection">DB接続文字列</param>
    Public Sub New(ByVal strConnection As String)
        ' The controls must exist before the WriteOnly properties write to the labels.
        MyBase.New()
        InitializeComponent()
        m_strConnection = strConnection
        Me.Text = cstFORM_TITLE
    End Sub

    ''' <summary>
    ''' ロード処理：審査回一覧を作り、最新の審査回を選択する
    ''' </summary>
    Private Sub FormC800_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objHenshu As clsHoanHenshu
        Dim dtHoan As DataTable
        Dim intIdx As Integer
        Dim intCol As Integer
        Dim objRow As DataGridViewRow

        Try
            log4.Info("開始")
            objHenshu = New clsHoanHenshu
            ' Each row is one 審査回. The grid keeps the table's order, and the last row is the one
            ' selected at load.
            dtHoan = m_dsShokaiData.Tables("hoan_shinsa")

            dgvKaisu.Rows.Clear()
            For intIdx = 0 To dtHoan.Rows.Count - 1
                intCol = dgvKaisu.Rows.Add()
                objRow = dgvKaisu.Rows(intCol)
                ' Cells 0 to 3 are fixed columns. Cells 4 and up hold one mark per entry of
                ' m_strShinsaColumn.
                objRow.Cells(0).Value = dtHoan.Rows(intIdx).Item("TSUSAN_COUNT").ToString
                objRow.Cells(1).Value = dtHoan.Rows(intIdx).Item("OPTION_NO").ToString
                objRow.Cells(2).Value = dtHoan.Rows(intIdx).Item("UKETSUKE_DATE").ToString
                ' 判定は名称と背景色で表示する
                objRow.Cells(3).Value = objHenshu.checkJudgeMarker(dtHoan.Rows(intIdx).Item("HANTEI").ToString)
                ' The selection colors copy the normal style, so a selected row still shows the
                ' judgment color.
                objRow.Cells(3).Style.BackColor = Color.FromArgb(objHenshu.getHanteicolor(dtHoan.Rows(intIdx).Item("HANTEI").ToString))
                objRow.Cells(3).Style.SelectionBackColor = objRow.Cells(3).Style.BackColor
                objRow.Cells(3).Style.SelectionForeColor = Color.Black
                ' 各審査の結果マーク（訂正は「訂」付き）
                For intCol = 0 To m_strShinsaColumn.Length - 1
                    ' A RESULT_ column missing from this result set leaves its cell empty instead
                    ' of failing.
                    If dtHoan.Columns.Contains("RESULT_" & m_strShinsaColumn(intCol)) Then
                        objRow.Cells(4 + intCol).Value = objHenshu.checkShinsaMarker(dtHoan.Rows(intIdx).Item("RESULT_" & m_strShinsaColumn(intCol)).ToString, 1)
                    End If
                Next
            Next

            If dgvKaisu.Rows.Count > 0 Then
                ' Selecting the last row and showing it makes the latest 審査回 appear first. With no
                ' rows, nothing is shown.
                dgvKaisu.CurrentCell = dgvKaisu.Rows(dgvKaisu.Rows.Count - 1).Cells(0)
                showKaisu(dgvKaisu.Rows.Count - 1)
            End If

        Catch ex As DBException
            ' DBException shows the communication error and any other exception the processing
            ' error. Both are logged first.
            showError(ex, True)
        Catch ex As Exception
            showError(ex, False)
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 審査回の選択
    ''' </summary>
    Private Sub dgvKaisu_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvKaisu.CellClick
        Try
            ' Clicks on the header row report -1 and are ignored.
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            showKaisu(e.RowIndex)
        Catch ex As DBException
            showError(ex, True)
        Catch ex As Exception
            showError(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' 審査ボタン押下：選択中の審査回の結果を表示する
    ''' </summary>
    Private Sub btnShinsa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnPMDS.Click, btnA.Click, btnB.Click, btnS.Click, btnH.Click, btnX.Click
        Try
            log4.Info("ボタン押下")
            ' The button's text must be a name that changeShinsaNameToID knows. The ID it returns
            ' picks the table and the label text, and it stays selected when another 審査回 is
            ' chosen.
            m_intShinsaID = New clsHoanHenshu().changeShinsaNameToID(CType(sender, Control).Text)
            showShinsa()
        Catch ex As DBException
            showError(ex, True)
        Catch ex As Exception
            showError(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' 確認項目ボタン押下：選択中の審査回のオプションの確認項目一覧を表示する
    ''' </summary>
    Private Sub btnGaikan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGaikan.Click
        Dim intOption As Integer
        Try
            log4.Info("ボタン押下")
            ' Needs a selected 審査回 and a numeric OPTION_NO, because intOption - 1 indexes
            ' m_dtGaikanJyoho.
            If m_intRow < 0 OrElse Not Integer.TryParse(getOptionNo(), intOption) Then
                Exit Sub
            End If
            ' Each click creates a new FormC500 with its own DBAccess and disposes the form after
            ' the dialog closes.
            Dim objForm500 As New FormC500(New DBAccess(m_strConnection), cstGAIKAN_TITLE, "YES")
            objForm500.SanSyoJouHou = m_dtGaikanJyoho(intOption - 1)
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "C500"))
            objForm500.ShowDialog(Me)
            objForm500.Dispose()
        Catch ex As DBException
            showError(ex, True)
        Catch ex As Exception
            showError(ex, False)
        End Try
    End Sub

    ''' <summary>
    ''' 戻るボタン押下
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        log4.Info("ボタン押下")
        ' When the form was opened modally, ShowDialog returns Cancel.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>選択中の審査回のオプション番号</summary>
    Private Function getOptionNo() As String
        ' Reads the row m_intRow points at, so m_intRow must already be a valid row index.
        Return m_dsShokaiData.Tables("hoan_shinsa").Rows(m_intRow).Item("OPTION_NO").ToString
    End Function

    ''' <summary>
    ''' 審査回を表示：審査結果と申し受けを更新する
    ''' </summary>
    Private Sub showKaisu(ByVal intRow As Integer)
        ' A new DBAccess is used on every call and opened only for the 申し受け lookup.
        Dim objDba As New DBAccess(m_strConnection)
        Dim dtMoshiuke As New DataTable
        Dim lngOption As Long
        Dim strLine As String
        Dim objMoshiuke As New MoshiukeManager

        ' m_intRow is set first because getOptionNo and showShinsa both read it.
        m_intRow = intRow
        lblKaisu.Text = "審査回：" & m_dsShokaiData.Tables("hoan_shinsa").Rows(intRow).Item("TSUSAN_COUNT").ToString & _
                        "　オプション：" & getOptionNo()
        showShinsa()

        ' 申し受け（機器審査・外観・同一性）
        lstMoshiuke.Items.Clear()
        ' Only options 1 to 6 load 申し受け. Otherwise the list stays empty, and the 同一性 lines below
        ' are skipped as well.
        If Not Long.TryParse(getOptionNo(), lngOption) OrElse lngOption < 1 OrElse lngOption > 6 Then
            Exit Sub
        End If
        Try
            ' Finally closes the connection even when a manager throws. The exception still
            ' reaches the caller's handler.
            objDba.Open()
            ' Both managers receive the same dtMoshiuke. The list then shows column 0 of each of
            ' its rows in order.
            objMoshiuke.GetShokaiShinsaMoshiuke(objDba, m_dtKikisinsaJoho(CInt(lngOption) - 1), lngOption, dtMoshiuke)
            Call New GaikanShinsaManager().GetGaikanMoshiukeru(objDba, m_dsShokaiData, lngOption, dtMoshiuke)
        Finally
            objDba.Close()
        End Try
        For Each drLine As DataRow In dtMoshiuke.Rows
            lstMoshiuke.Items.Add(drLine.Item(0).ToString)
        Next
        ' The shaken table is optional and only its first row is used. Each 同一性 line is added only
        ' when it is not empty.
        If m_dsShokaiData.Tables.Contains("shaken") AndAlso m_dsShokaiData.Tables("shaken").Rows.Count > 0 Then
            With m_dsShokaiData.Tables("shaken").Rows(0)
                strLine = objMoshiuke.GetShokaiShadaiDoitsuMoshiuke(Utility.SetPropValueLong(.Item("SHADAI_NO_DOITSU").ToString))
                If strLine <> String.Empty Then lstMoshiuke.Items.Add(strLine)
                strLine = objMoshiuke.GetShokaiGendokiDoitsuMoshiuke(.Item("GENDOKI_KATASHIKI").ToString, _
                                                                    Utility.SetPropValueLong(.Item("GENDOKI_DOITSU").ToString))
                If strLine <> String.Empty Then lstMoshiuke.Items.Add(strLine)
            End With
        End If
    End Sub

    ''' <summary>
    ''' 選択中の審査回・審査の結果を一覧に表示する
    ''' </summary>
    Private Sub showShinsa()
        Dim dtSrc As DataTable
        Dim dtOne As DataTable

        dgvResult.Rows.Clear()
        ' The label is updated even when no 審査回 is selected. With the default ID 28 it shows "Ａ".
        lblShinsa.Text = m_strShinsaName(m_intShinsaID - 27)
        If m_intRow < 0 Then
            Exit Sub
        End If
        dtSrc = m_dsShokaiData.Tables(getShinsaTableName(m_intShinsaID))
        ' clsFromC800 は1行目（Ａは2行目も）を読むため、選択中の審査回の行だけの表を渡す
        dtOne = dtSrc.Clone()
        ' ImportRow copies the selected row into the cloned, empty table. The source table is not
        ' changed.
        dtOne.ImportRow(dtSrc.Rows(m_intRow))
        ' For Ａ the same row is added a second time so that a second row exists to be read.
        If m_intShinsaID = 28 Then
            ' Ａの旧フォーマットはホイールベース・地上高を2行目から読む。同じ審査回の行がその列を持つ。
            dtOne.ImportRow(dtSrc.Rows(m_intRow))
        End If
        ' A new clsFromC800 fills dgvResult on every call, with WorkType passed through.
        Call New clsFromC800(m_strConnection).setShinsa(m_intShinsaID, dtOne, dgvResult, WorkType)
    End Sub

    ''' <summary>
    ''' エラー表示
    ''' </summary>
    Private Sub showError(ByVal ex As Exception, ByVal blnDB As Boolean)
        ' Logs the exception as Fatal before opening FormC901. The screen ID logged is the first
        ' four characters of the title.
        log4.Fatal("エクセプション", ex)
        If blnDB Then
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", cstDB_ERR_TITLE.Substring(0, 4)))
            FormC901.Show(cstDB_ERR_TITLE, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
        Else
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", cstEX_ERR_TITLE.Substring(0, 4)))
            FormC901.Show(cstEX_ERR_TITLE, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
        End If
    End Sub

End Class
