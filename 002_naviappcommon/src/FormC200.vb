' Shows a dialog that reads a staff card barcode from a reader on a given port, checks its layout
' and check digit, and then checks the staff member's permission level before accepting it. The
' constructor stores the database access and port. Load connects the reader and picks the error
' screen titles from the caption. Shown then runs checkSyokuinKengen inside its handler, retrying
' until a card passes or a cancel is seen, and sets DialogResult to OK or Cancel. FormCaption and
' HanteiCode must be set before the form loads and is shown; the caller reads SyokuinId after the
' dialog closes.
Imports log4net

Public Class FormC200

    '/*** 定数宣言 ***/
    Private Const cstLENGTH_SYOKUIN_ID As Integer = 12              '職員ID長
    ''' <summary>
    ''' With the 12-character ID these lengths fix the accepted barcode layout: the ID comes first,
    ''' then an 8-character issue date, then a 2-digit check value, for at most 22 characters.
    ''' </summary>
    Private Const cstLENGTH_HAKKO_DATE As Integer = 8               '発行日長
    Private Const cstLENGTH_CHECKDIGIT As Integer = 2               'チェックデジット長

    ''' <summary>
    ''' The E001 to E005 keys are looked up through MessageFileManager and shown in lblResult rather
    ''' than in a separate dialog.
    ''' </summary>
    Private Const cstC200_E001 As String = "C200-E001"              '読み取れませんでした。
    Private Const cstC200_E002 As String = "C200-E002"              '入力されたものは職員IDではありません。
    Private Const cstC200_E003 As String = "C200-E003"              '入力されたものは無効な職員IDです。
    Private Const cstC200_E004 As String = "C200-E004"              '使用されているポートは存在しません。
    Private Const cstC200_E005 As String = "C200-E005"              '使用されているポートは既に使用されています。
    Private Const cstTITLE_ERROR As String = "障害発生"             'エラー画面タイトル
    ''' <summary>
    ''' The ORACLE code is passed to FormC901 for DBException and OracleException, and the OTHER
    ''' code for any other exception.
    ''' </summary>
    Private Const cstORACLE_ERROR_CODE As String = "C999-E001"      'エラーコード
    Private Const cstOTHER_ERROR_CODE As String = "C999-E002"       'エラーコード
    '/*** ログ出力 ***/
    Private ReadOnly log4 As log4net.ILog =
        log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    '/*** プロパティ宣言 ***/
    Private m_strFormCaption As String = "C200：判定証読取"   '呼出元からの設定を保持
    ''' <summary>
    ''' Load overwrites this with the form caption, so a value given through ErrCaption does not
    ''' survive loading.
    ''' </summary>
    Private m_strErrCaption As String = "C200：判定証読取"
    Private m_bcdRdr As BarcodeReaderManager = Nothing      'バーコードリーダークラス
    ''' <summary>
    ''' Zero is rejected by the constructor, so a loaded form always has a nonzero port.
    ''' </summary>
    Private m_lngPortNo As Long = 0                         'ポート番号
    ''' <summary>
    ''' The read loop checks this only when a read comes back empty, and exits only if it is set
    ''' then.
    ''' </summary>
    Private m_bolCancelFlag As Boolean = False              '読取中止フラグ

    ''' <summary>
    ''' Load reads this value, so it must be set before the form is shown; its first character also
    ''' selects the error titles.
    ''' </summary>
    Public WriteOnly Property FormCaption() As String
        Set(value As String)
            m_strFormCaption = value
        End Set
    End Property

    Public WriteOnly Property ErrCaption() As String
        Set(value As String)
            m_strErrCaption = value
        End Set
    End Property
    ''' <summary>
    ''' 読取中止フラグ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public WriteOnly Property CancelFlag() As Boolean
        Set(value As Boolean)
            m_bolCancelFlag = value
        End Set
    End Property
    ''' <summary>
    ''' 職員ID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SyokuinId() As String
        Get
            ' Empty unless the last read loop ended with an accepted card; every failed, rejected
            ' or cancelled attempt clears it.
            Return m_strSyokuinId
        End Get
    End Property
    ''' <summary>
    ''' 判定コード
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public WriteOnly Property HanteiCode() As String
        Set(value As String)
            ' Used as LIST_CODE in the M_CODE lookup that supplies the required permission level,
            ' so it must be set before Shown runs.
            m_strHanteiCode = value
        End Set
    End Property

    Private m_typDba As DBAccess = Nothing
    Private m_strSyokuinId As String = String.Empty         '職員ID
    Private m_strHakkoDate As String = String.Empty         '発行日付
    ''' <summary>
    ''' Holds the level passed to CheckKengen; it stays 9 when the M_CODE lookup returns an empty
    ''' string.
    ''' </summary>
    Private m_strKengenLevel As Long = 9                    '判定で許可している権限レベル 
    Private m_strHanteiCode As String = String.Empty        '判定コード
    ''' <summary>
    ''' Load clears this when the port is missing or busy, which stops Shown from starting the read
    ''' loop.
    ''' </summary>
    Private m_bolOpen As Boolean = True                     'オープンステータス
    '/*** エラーメッセージ用文字列 ***/
    Private m_DB_ErrTitle As String = String.Empty
    Private m_EX_ErrTitle As String = String.Empty
    '-------------------------------------------------------------------------------
    'メソッド名     ：New
    '処理概要       ：コンストラクタ
    '引数　
    'fDBAccess      ：DBAccessクラス
    'lngPortNo      ：ポート番号
    '戻り値         ：なし
    '-------------------------------------------------------------------------------
    Public Sub New(ByRef typDba As DBAccess, lngPortNo As Long)

        InitializeComponent()
        log4.Info("開始")
        log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPortNo"), "{1}", lngPortNo.ToString))

        ' A port number of zero is refused before any field is assigned.
        If lngPortNo = 0 Then
            Throw New ArgumentNullException
        End If

        m_typDba = typDba
        m_lngPortNo = lngPortNo
        ' The reader is only created here; Load opens the connection, and checkSyokuinKengen
        ' closes it when its loop ends.
        m_bcdRdr = New BarcodeReaderManager
        log4.Info("終了")

    End Sub
    '-------------------------------------------------------------------------------
    'メソッド名     ：FormC200_Load
    '処理概要       ：画面ロード処理
    '引数　
    'sender         ：呼出元
    'e              ：イベント
    '戻り値         ：なし
    '-------------------------------------------------------------------------------
    Private Sub FormC200_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Dim typFC901 As FormC901 = Nothing
        Dim intRtn As Long                                  '処理結果
        Try
            log4.Info("開始")
            Me.Text = m_strFormCaption
            ' Error dialogs reuse the form caption, so whatever ErrCaption held before is replaced
            ' here.
            m_strErrCaption = m_strFormCaption
            '/*** 操作者権限 ***/
            Select Case m_strFormCaption.Substring(0, 1)
                ' Only captions starting with H or K get dedicated error titles; any other caption
                ' is used as both titles, and its first four characters are logged as the screen
                ' ID when an error occurs.
                Case "H"
                    m_DB_ErrTitle = "H097：通信エラー"
                    m_EX_ErrTitle = "H098：処理エラー"
                Case "K"
                    m_DB_ErrTitle = "K097：通信エラー"
                    m_EX_ErrTitle = "K098：処理エラー"
                Case Else
                    m_DB_ErrTitle = m_strFormCaption
                    m_EX_ErrTitle = m_strFormCaption
            End Select
            ' Only the results -4 and -5 are inspected; any other value leaves m_bolOpen set, so
            ' Shown goes on to read.
            intRtn = m_bcdRdr.Connect(m_lngPortNo)

            ' Connect results -4 (E004) and -5 (E005) clear m_bolOpen, so Shown does not
            ' start reading. The dialog then stays open until the cancel button is pressed.
            If intRtn = -4 Then
                lblResult.Text = MessageFileManager.GetMessage(cstC200_E004, Nothing)
                lblResult.Visible = True
                m_bolOpen = False
            ElseIf intRtn = -5 Then
                lblResult.Text = MessageFileManager.GetMessage(cstC200_E005, Nothing)
                lblResult.Visible = True
                m_bolOpen = False
            End If
            log4.Info("終了")
        Catch ex As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Oracle.DataAccess.Client.OracleException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try

    End Sub
    '-------------------------------------------------------------------------------
    'メソッド名     ：FormC200_Shown
    '  内容            ：画面初期表示時発生イベント処理
    '  引数            ：sender - 本フォームのインスタンス()
    '                  ：e - イベント情報( )
    '  戻り値          ：なし
    '-------------------------------------------------------------------------------
    Private Sub FormC200_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown

        Dim bolSyokuin As Boolean = True

        Try
            log4.Info("開始")
            ' Draws the form at once, because checkSyokuinKengen then runs inside this handler
            ' until a card is accepted or a cancel is seen.
            Me.Refresh()
            ' When Load failed to connect, nothing runs here and the form stays open with the
            ' error text until cancel is pressed.
            If m_bolOpen Then
                lblResult.Visible = False
                bolSyokuin = checkSyokuinKengen()
                If bolSyokuin = True Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
                ' Clears the flag after the loop ends so a cancel does not stay recorded on this
                ' instance.
                m_bolCancelFlag = False
                Me.Close()
            End If
        Catch ex As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Oracle.DataAccess.Client.OracleException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Finally
            log4.Info("終了")
        End Try

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Sets both the form's flag and the reader's flag before closing; the read loop exits on
        ' cancel only when a read returns empty while the flag is set.
        m_bolCancelFlag = True
        m_bcdRdr.CancelFlag = m_bolCancelFlag
        log4.Info("開始")
        log4.Info("ボタン押下")
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
        log4.Info("終了")
    End Sub

    ''' <summary>
    ''' Looks up the required permission level, then reads barcodes until one passes both the layout
    ''' and check-digit test and the permission check (returns True) or a cancel is seen (returns
    ''' False). Each rejected scan shows a message and the loop tries again, with no retry limit.
    ''' The reader is disconnected on every exit path.
    ''' </summary>
    Public Function checkSyokuinKengen() As Boolean

        Dim bolRtn As Boolean
        Dim strBcdData As String = String.Empty     'バーコード読取値
        Dim lngKengenRetVal As Long                 '権限チェック処理結果
        Try
            log4.Info("開始")
            '/*** SQL文抽出 ***/
            Dim strSql As New System.Text.StringBuilder
            Dim strRtn As String = String.Empty
            strSql.Append(" SELECT")
            strSql.Append(" LIST_TEXT")
            strSql.Append(" FROM")
            strSql.Append(" M_CODE")
            strSql.Append(" WHERE 1= 1")
            strSql.Append(" AND GROUP_ID = " + Utility.AddSQuot("C023"))
            ' Single quotes in the judgement code are doubled so they cannot end the SQL literal
            ' early.
            strSql.Append(" AND LIST_CODE = '" + Replace(m_strHanteiCode, "'", "''") + "'")
            strRtn = m_typDba.ExecRTxt(strSql.ToString)
            ' An empty result keeps the current level; non-numeric text makes Long.Parse throw,
            ' which the outer catch turns into a disconnect and a rethrow to Shown.
            If strRtn <> String.Empty Then
                m_strKengenLevel = Long.Parse(strRtn)
            End If
            Do
                ' Both fields are cleared at the start of each pass so values from a rejected scan
                ' never carry over.
                m_strSyokuinId = String.Empty
                m_strHakkoDate = String.Empty
                ' An empty string is treated as no read; it ends the loop only if the cancel flag
                ' is set, otherwise E001 is shown and the loop reads again.
                strBcdData = m_bcdRdr.Read()
                '読み取れなかった時
                If strBcdData = String.Empty Then
                    If m_bolCancelFlag = True Then
                        m_strSyokuinId = String.Empty
                        m_strHakkoDate = String.Empty
                        bolRtn = False
                        Exit Do
                    End If
                    lblResult.Visible = True
                    lblResult.Text = MessageFileManager.GetMessage(cstC200_E001, Nothing)
                    Continue Do
                End If
                '読み取ったバーコードからデータ取出し
                bolRtn = getDataFromBcd(strBcdData.Trim, m_strSyokuinId, m_strHakkoDate)
                If bolRtn = False Then
                    m_strSyokuinId = String.Empty
                    m_strHakkoDate = String.Empty
                    lblResult.Visible = True
                    lblResult.Text = MessageFileManager.GetMessage(cstC200_E001, Nothing)
                    Continue Do
                End If

                'チェックデジット評価OK 
                '共通社員権限チェック
                Dim mShokuin As New TblMShokuin
                mShokuin.Shokuin_id = m_strSyokuinId
                mShokuin.Card_date = m_strHakkoDate
                ' Only -6 (shown as E002) and -7 (shown as E003) reject the card; any other return
                ' value is accepted as a pass.
                lngKengenRetVal = mShokuin.CheckKengen(m_typDba, m_strKengenLevel)
                If lngKengenRetVal = -6 Then
                    ' 操作権限コードエラー
                    ' 読み取ったバーコードからデータ初期化
                    m_strSyokuinId = String.Empty
                    m_strHakkoDate = String.Empty
                    lblResult.Visible = True
                    lblResult.Text = MessageFileManager.GetMessage(cstC200_E002, Nothing)
                    Continue Do
                End If

                If lngKengenRetVal = -7 Then
                    ' 操作権限レベルエラー
                    ' 読み取ったバーコードからデータ初期化
                    m_strSyokuinId = String.Empty
                    m_strHakkoDate = String.Empty
                    lblResult.Visible = True
                    lblResult.Text = MessageFileManager.GetMessage(cstC200_E003, Nothing)
                    Continue Do
                End If

                'OK
                log4.Info(Replace(Replace("バーコードスキャナ読取 {0}={1}", "{0}", "判定証"), "{1}", m_strSyokuinId))
                bolRtn = True
                Exit Do
            Loop

            ' Runs after both a success and a cancel, so the port is released before Shown sets
            ' DialogResult.
            m_bcdRdr.DisConnect()

            log4.Debug(Replace("戻り値={0}", "{0}", bolRtn.ToString))
            log4.Info("終了")
            Return bolRtn
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            m_strSyokuinId = String.Empty
            m_strHakkoDate = String.Empty
            m_bcdRdr.DisConnect()
            ' Clears the fields and releases the reader before passing the error to Shown, which
            ' shows the error screen.
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' Splits a raw scan into ID, issue date and check digit, counting from the right end, and
    ''' returns whether the check digit matches. For a 22-character scan the ID is characters 0 to
    ''' 11, the date is 12 to 19 and the check value is 20 to 21. For a 15-character scan the ID is
    ''' the first 5 characters.
    ''' </summary>
    Private Function getDataFromBcd(ByVal strBcdData As String _
                                     , ByRef strSyokuinID As String _
                                     , ByRef strHakkoDate As String) As Boolean

        Dim blnRtn As Boolean               '関数戻り値
        Dim strChkDigit As String           'チェックデジット値
        Dim stbSyokuinID As New System.Text.StringBuilder

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strBcdData"), "{1}", strBcdData))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strSyokuinID"), "{1}", strSyokuinID))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strHakkoDate"), "{1}", strHakkoDate))

            If strBcdData = String.Empty Then
                blnRtn = False
                ' Exit Try still runs Finally, and the function then returns False.
                Exit Try
            End If

            '/*** バーコードデータを取得（改行、キャリッジリターンを除く） ***/
            Dim stbBcd As New System.Text.StringBuilder(strBcdData.Trim)

            ' The ETX character, CR and LF are removed anywhere in the data, not just at the ends,
            ' after Trim has dropped surrounding whitespace.
            stbBcd = stbBcd.Replace(Chr(&H3), String.Empty) _
                        .Replace(vbCr, String.Empty) _
                        .Replace(vbLf, String.Empty)

            '/*** バーコードデータの長さが不正なら異常 ***/
            If stbBcd.Length > (cstLENGTH_SYOKUIN_ID + cstLENGTH_HAKKO_DATE + cstLENGTH_CHECKDIGIT) Then
                blnRtn = False
                Exit Try
            End If
            ' Together with the check above, only lengths 11 to 22 pass; at 10 or fewer no ID
            ' character would remain in front of the date.
            If stbBcd.Length <= (cstLENGTH_HAKKO_DATE + cstLENGTH_CHECKDIGIT) Then
                blnRtn = False
                Exit Try
            End If

            '/*** バーコードデータから各値を切り出し ***/
            '/* チェックデジット */
            strChkDigit = stbBcd.ToString.Substring(stbBcd.Length - cstLENGTH_CHECKDIGIT, cstLENGTH_CHECKDIGIT)
            '/* 発行日付 */
            strHakkoDate = stbBcd.ToString.Substring((stbBcd.Length - cstLENGTH_CHECKDIGIT) - cstLENGTH_HAKKO_DATE, cstLENGTH_HAKKO_DATE)
            '/* 社員ID */
            stbSyokuinID.Append(stbBcd.ToString.Substring(0, (stbBcd.ToString.Length - cstLENGTH_CHECKDIGIT) - cstLENGTH_HAKKO_DATE))
            ' The caller gets the trimmed ID, while the check digit is computed on the untrimmed
            ' text padded with spaces.
            strSyokuinID = stbSyokuinID.ToString.Trim

            '/*** 社員IDは12文字に補正（用途は未確定のため） ***/
            If stbSyokuinID.Length < cstLENGTH_SYOKUIN_ID Then
                Dim i As Integer
                ' Pads the ID to 12 characters for the check digit. For example, a 5-character ID
                ' gets 7 trailing spaces, each weighted as Asc code 32.
                For i = 0 To (cstLENGTH_SYOKUIN_ID - stbSyokuinID.Length) - 1
                    stbSyokuinID.Append(" ")
                Next
            End If

            '/*** チェックデジットを評価 ***/
            blnRtn = isCheckDigitOK(stbSyokuinID.ToString(), strHakkoDate, strChkDigit)

        Catch ex As Exception
            ' Any exception, such as a failing Substring, is reported as an unreadable scan
            ' instead of being passed to the caller.
            log4.Fatal("エクセプション", ex)

            '/*** 例外が飛んできたら未読状態とする ***/
            blnRtn = False
        Finally
            log4.Debug(Replace("戻り値={0}", "{0}", blnRtn.ToString))
            log4.Info("終了")
        End Try

        Return blnRtn

    End Function
    Private Function isCheckDigitOK(ByVal strSyokuinID As String _
                                    , ByVal strHakkoDate As String _
                                    , ByVal strCheckDigit As String) As Boolean

        Try
            ' Each character's Asc code is multiplied by a weight. The weights run 2 to 9, then 1,
            ' and repeat across all 20 positions: 12 ID characters, then 8 date characters. For
            ' example, twenty '0' characters (code 48) have weights summing to 95, giving 48 * 95
            ' = 4560.
            Dim intCheckDigit As Integer = 0
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strSyokuinID"), "{1}", strSyokuinID))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strHakkoDate"), "{1}", strHakkoDate))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strCheckDigit"), "{1}", strCheckDigit))

            '/*** チェックデジットを計算 ***/
            '/* 社員ID */
            intCheckDigit += (Asc(strSyokuinID.Substring(0, 1)) * 2) _
                            + (Asc(strSyokuinID.Substring(1, 1)) * 3) _
                            + (Asc(strSyokuinID.Substring(2, 1)) * 4) _
                            + (Asc(strSyokuinID.Substring(3, 1)) * 5) _
                            + (Asc(strSyokuinID.Substring(4, 1)) * 6) _
                            + (Asc(strSyokuinID.Substring(5, 1)) * 7) _
                            + (Asc(strSyokuinID.Substring(6, 1)) * 8) _
                            + (Asc(strSyokuinID.Substring(7, 1)) * 9) _
                            + (Asc(strSyokuinID.Substring(8, 1)) * 1) _
                            + (Asc(strSyokuinID.Substring(9, 1)) * 2) _
                            + (Asc(strSyokuinID.Substring(10, 1)) * 3) _
                            + (Asc(strSyokuinID.Substring(11, 1)) * 4)
            '/* 発行日付 */
            intCheckDigit += (Asc(strHakkoDate.Substring(0, 1)) * 5) _
                            + (Asc(strHakkoDate.Substring(1, 1)) * 6) _
                            + (Asc(strHakkoDate.Substring(2, 1)) * 7) _
                            + (Asc(strHakkoDate.Substring(3, 1)) * 8) _
                            + (Asc(strHakkoDate.Substring(4, 1)) * 9) _
                            + (Asc(strHakkoDate.Substring(5, 1)) * 1) _
                            + (Asc(strHakkoDate.Substring(6, 1)) * 2) _
                            + (Asc(strHakkoDate.Substring(7, 1)) * 3)

            '/*** チェックデジットOK？ ***/
            'チェックデジットは2文字
            Dim intDigit As String = String.Empty
            ' The expected check value is the last two decimal digits of the sum, so 4560 requires
            ' "60" and 4507 requires "07". A sum below 10 leaves the expected value empty, which
            ' cannot equal the 2-character check value.
            If intCheckDigit.ToString.Length >= 2 Then
                intDigit = intCheckDigit.ToString.Substring(intCheckDigit.ToString.Length - 2, 2)
            End If

            ' The comparison is case-sensitive string equality, so the check value must match
            ' those two digits exactly.
            If String.Compare(intDigit, strCheckDigit) <> 0 Then
                log4.Debug(Replace("戻り値={0}", "{0}", False.ToString))
                log4.Info("終了")
                Return False
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", True.ToString))
            log4.Info("終了")
            Return True

        Catch ex As Exception
            ' An ID shorter than 12 characters or a date shorter than 8 would make Substring
            ' throw; any such exception is reported as a mismatch.
            log4.Fatal("エクセプション", ex)

            '/*** 異常時は未評価扱い ***/
            log4.Debug(Replace("戻り値={0}", "{0}", False.ToString))
            log4.Info("終了")
            Return False
        End Try
    End Function

End Class
