' Registers a vehicle inquiry request and waits while it is answered, closing with DialogResult OK
' when a result file is ready and Cancel otherwise. The caller sets the write-only properties and
' constructs the form with a DBAccess and two screen codes. Load may finish at once through
' checkFushinsha when a matching earlier request already has a result file. Otherwise Load gets a
' request ID and inserts the request row in a transaction. Shown then polls that row about every
' three seconds until a known result arrives, Cancel is pressed, or an exception occurs.
' m_lngRequset_id links Load to Shown, and m_bolCancelFlag links the Cancel button to Shown's wait
' loop.
Imports log4net

''' <summary>
''' 照会中画面クラス
''' </summary>
''' <remarks></remarks>
Public Class FormC400

    Private Const cstME_TITEL As String = "照会中"              'タイトル名
    ''' <summary>
    ''' Shown picks the message code from the polled result: E001 for result 9, E002 for result 2
    ''' and E003 for result 3.
    ''' </summary>
    Private Const cstC400_E001 As String = "C400-E001"          'コード
    Private Const cstC400_E002 As String = "C400-E002"          'コード
    Private Const cstC400_E003 As String = "C400-E003"          'コード
    Private Const cstC900_TITLE As String = "照会結果"          'タイトル
    Private Const cstTITLE_ERROR As String = "障害発生"         'タイトル

    ''' <summary>
    ''' Passed to FormC901 when a DBException is caught; the next code is used for any other
    ''' exception.
    ''' </summary>
    Private Const cstORACLE_ERROR_CODE As String = "C999-E001"  'コード
    Private Const cstOTHER_ERROR_CODE As String = "C999-E002"   'コード

    '---------------------------------------------------------------------
    '   定数定義
    ' ログクラス宣言
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)


    'フォームキャプション
    Private m_strFormCaption As String = "C400：照会中"
    ''' <summary>
    ''' Overwritten in the constructor; its first four characters are logged as the ID of the result
    ''' screen.
    ''' </summary>
    Private m_strStopFormCaption As String = "K923：照会結果"

    Private m_lngShubetsu As Long = 1       '出別コード
    Private m_strShadaiNo As String = String.Empty      '車台番号
    Private m_strShadaiNo2 As String = String.Empty      '車台番号
    Private m_strSerialNo As String = String.Empty      '通番
    Private m_strGendokiKatashiki As String = String.Empty      '原動機型式
    Private m_strNoPlateShikyoku As String = String.Empty      '登録ナンバー（地域名）
    Private m_strNoPlateBunrui As String = String.Empty      '登録ナンバー（分類番号）
    Private m_strNoPlateKana As String = String.Empty      '登録ナンバー（ひらがな）
    Private m_strNoPlateBango As String = String.Empty      '登録ナンバー（一連指定番号）
    ''' <summary>
    ''' Holds a Date despite its prefix; if never set, Nothing gives Date.MinValue.
    ''' </summary>
    Private m_strUketsukeDate As Date = Nothing      '受付日
    ''' <summary>
    ''' A Long whose default of Nothing is 0; Load takes the earlier-result shortcut only when this
    ''' is 1.
    ''' </summary>
    Private m_strShokaiBunrui As Long = Nothing      '照会分類
    Private m_strShokuinId As String = String.Empty      '職員ID

    'ＤＢアクセス
    Private m_typDba As DBAccess = Nothing
    '中止ボタンフラグ
    Private m_bolCancelFlag As Boolean = False
    '共有結果ファイル
    Private m_strXmlFile As String = String.Empty
    '登録番号
    Private m_lngRequset_id As Long = 0
    'ログトレースフラグ
    Private m_strLogTrace As String = "NO"
    '共有結果ファイルパス
    Private m_FilePath As String = String.Empty
    '照会審査分類（不審車絞込データ）
    Private m_intShokaiShinsaBunrui As Integer

    ''' <summary>
    ''' Both values go to the earlier-request lookup and the insert. If never set they stay Nothing.
    ''' </summary>
    Private m_strDakoku_1 As String   '打刻車台番号1
    Private m_strDakoku_2 As String   '打刻車台番号2


    'DB_ERR メッセージボックスタイトル
    Private m_DB_ErrTitle As String = String.Empty
    'EX_ERR メッセージボックスタイトル
    Private m_EX_ErrTitle As String = String.Empty


    ''' <summary>
    ''' フォームキャプション
    ''' </summary>
    Public WriteOnly Property FormCaption() As String
        Set(ByVal value As String)
            m_strFormCaption = value
        End Set
    End Property

    ''' <summary>
    ''' 出別コード
    ''' </summary>
    Public WriteOnly Property Shubetsu() As Long
        Set(ByVal value As Long)
            m_lngShubetsu = value
        End Set
    End Property

    ''' <summary>
    ''' 車台番号
    ''' </summary>
    Public WriteOnly Property ShadaiNo() As String
        Set(ByVal value As String)
            m_strShadaiNo = value
        End Set
    End Property

    ''' <summary>
    ''' 車台番号（原本）
    ''' </summary>
    Public WriteOnly Property ShadaiNoOriginal() As String
        Set(ByVal value As String)
            m_strShadaiNo2 = value
        End Set
    End Property

    ''' <summary>
    ''' 通番
    ''' </summary>
    Public WriteOnly Property SerialNo() As String
        Set(ByVal value As String)
            m_strSerialNo = value
        End Set
    End Property

    ''' <summary>
    ''' 原動機型式
    ''' </summary>
    Public WriteOnly Property GendokiKatashiki() As String
        Set(ByVal value As String)
            m_strGendokiKatashiki = value
        End Set
    End Property

    ''' <summary>
    ''' 登録ナンバー（地域名）
    ''' </summary>
    Public WriteOnly Property NoPlateShikyoku() As String
        Set(ByVal value As String)
            m_strNoPlateShikyoku = value
        End Set
    End Property

    ''' <summary>
    ''' 登録ナンバー（分類番号）
    ''' </summary>
    Public WriteOnly Property NoPlateBunrui() As String
        Set(ByVal value As String)
            m_strNoPlateBunrui = value
        End Set
    End Property

    ''' <summary>
    ''' 登録ナンバー（ひらがな）
    ''' </summary>
    Public WriteOnly Property NoPlateKana() As String
        Set(ByVal value As String)
            m_strNoPlateKana = value
        End Set
    End Property

    ''' <summary>
    ''' 登録ナンバー（一連指定番号）
    ''' </summary>
    Public WriteOnly Property NoPlateBango() As String
        Set(ByVal value As String)
            m_strNoPlateBango = value
        End Set
    End Property

    ''' <summary>
    ''' 受付日
    ''' </summary>
    Public WriteOnly Property UketsukeDate() As Date
        Set(ByVal value As Date)
            m_strUketsukeDate = value
        End Set
    End Property

    ''' <summary>
    ''' 照会分類
    ''' </summary>
    Public WriteOnly Property ShokaiBunrui() As Long
        Set(ByVal value As Long)
            m_strShokaiBunrui = value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID
    ''' </summary>
    Public WriteOnly Property ShokuinId() As String
        Set(ByVal value As String)
            m_strShokuinId = value
        End Set
    End Property

    ''' <summary>
    ''' 共有結果ファイル
    ''' </summary>
    Public ReadOnly Property XmlFile() As String
        Get
            Return m_strXmlFile
        End Get
    End Property

    ''' <summary>
    ''' ログトレースフラグ
    ''' </summary>
    Public WriteOnly Property LogTrace() As String
        Set(ByVal value As String)
            m_strLogTrace = "YES"
        End Set
    End Property

    ''' <summary>
    ''' 共有結果ファイルパス
    ''' </summary>
    Public WriteOnly Property FilePath() As String
        Set(ByVal value As String)
            ' The stored result file name is appended by plain concatenation. This path must end
            ' with a directory separator to name a file inside that directory.
            m_FilePath = value
        End Set
    End Property

    ''' <summary>
    ''' 照会審査分類
    ''' </summary>
    Public WriteOnly Property ShokaiShinsaBunrui() As Integer
        Set(ByVal value As Integer)
            m_intShokaiShinsaBunrui = value
        End Set
    End Property

    ''' <summary>
    ''' 打刻車台番号1
    ''' </summary>
    Public WriteOnly Property Dakoku_1() As String
        Set(ByVal value As String)
            m_strDakoku_1 = value
        End Set
    End Property

    ''' <summary>
    ''' 打刻車台番号2
    ''' </summary>
    Public WriteOnly Property Dakoku_2() As String
        Set(ByVal value As String)
            m_strDakoku_2 = value
        End Set
    End Property


    ''' <summary>
    ''' 照会開始画面コンストラクタ
    ''' </summary>
    ''' <param name="typDba">ＤＢアクセスオブジェクト</param>
    ''' <remarks></remarks>
    Public Sub New(ByRef typDba As DBAccess, strFormCode As String, strC900Code As String)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        '初期処理
        '--------------------------------------------------
        log4.Info("開始")

        ' Builds a log line by text substitution, e.g. strFormCode "K400" gives "パラメータ
        ' strFormCode=K400".
        log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strFormCode"), "{1}", strFormCode))
        log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strC900Code"), "{1}", strC900Code))

        m_strLogTrace = "YES"
        m_typDba = typDba

        '------------------------------------------------------------------------------
        '変数の初期化
        '------------------------------------------------------------------------------
        m_strFormCaption = strFormCode & "：照会中"
        ' e.g. strC900Code "K923" gives "K923：照会結果". Later Substring(0, 4) recovers "K923" as the
        ' logged screen ID.
        m_strStopFormCaption = strC900Code & "：照会結果"

        m_lngShubetsu = 1       '出別コード
        'エラー用のタイトルを設定する
        Select Case strFormCode.Substring(0, 1)
            Case "H"
                m_DB_ErrTitle = "H097：通信エラー"
                m_EX_ErrTitle = "H098：処理エラー"
            Case "K"
                m_DB_ErrTitle = "K097：通信エラー"
                m_EX_ErrTitle = "K098：処理エラー"
            ' Other prefixes reuse the form caption, e.g. "C400：照会中". Its first four characters,
            ' "C400", then serve as the logged screen ID.
            Case Else
                m_DB_ErrTitle = m_strFormCaption
                m_EX_ErrTitle = m_strFormCaption
        End Select
        '---------------------------------------------------------------------
        log4.Info("終了")

    End Sub


    ''' <summary>
    ''' フォームロード時処理
    ''' </summary>
    ''' <param name="sender">呼び出し元コントロール</param>
    ''' <param name="e">イベント発生時の情報</param>
    ''' <remarks></remarks>
    Private Sub FormC400_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim lngRet As Long = 0                                          'ファンクション戻り値

        Dim typTblTShinsaShokai As New TblTShinsaShokai     '審査照会

        Try
            '---------------------------------------------------------------------
            log4.Info("開始")

            Me.Text = m_strFormCaption

            ' Value 1 means a suspicious-vehicle narrowing inquiry, which may reuse an answer that
            ' already exists.
            If m_strShokaiBunrui = 1 Then
                '不審車絞込照会を行っている場合
                lngRet = checkFushinsha()
                ' A return of 0 means checkFushinsha found an existing result file and already
                ' stored its path in m_strXmlFile. No new request is inserted.
                If lngRet = 0 Then
                    'あらかじめ不審車絞込の照会が終了している場合
                    Me.DialogResult = DialogResult.OK
                    Me.Close()

                    log4.Info("終了")
                    Exit Sub
                End If
            End If

            ' The ID is fetched before the transaction begins. It is kept in the field because
            ' Shown polls the row with it.
            m_lngRequset_id = typTblTShinsaShokai.GetRequestID(m_typDba)


            m_typDba.BeginTransaction()


            With typTblTShinsaShokai
                .Request_id = m_lngRequset_id
                .Shadai_no = m_strShadaiNo
                .Shadai_no_original = m_strShadaiNo2
                .Serial_no = m_strSerialNo
                .Gendoki_katashiki = m_strGendokiKatashiki
                .Toroku_sikyokumei = m_strNoPlateShikyoku
                .Toroku_bunrui = m_strNoPlateBunrui
                .Toroku_kana = m_strNoPlateKana
                .Toroku_bango = m_strNoPlateBango
                .Uketsuke_date = m_strUketsukeDate
                .Shokai_bunrui = m_strShokaiBunrui
                .Shokai_shokuin_id = m_strShokuinId
                .Shadai_no_dakoku_1 = m_strDakoku_1
                .Shadai_no_dakoku_2 = m_strDakoku_2

                ' InsertShinsaShokai returns 0 on success; any other value is treated as a failed
                ' insert.
                lngRet = .InsertShinsaShokai(m_typDba)
            End With

            If lngRet = 0 Then
                m_typDba.Commit()
            Else
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
                ' The error dialog is shown before the rollback, and the form then closes with
                ' Cancel.
                FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
                m_typDba.Rollback()
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
            End If

            log4.Info("終了")
            '---------------------------------------------------------------------
        Catch ex As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            '---------------------------------------------------------------------
            'ロールバック
            '---------------------------------------------------------------------
            m_typDba.Rollback()
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
            Exit Sub
            '---------------------------------------------------------------------

        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            '---------------------------------------------------------------------
            'ロールバック
            '---------------------------------------------------------------------
            m_typDba.Rollback()
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
            Exit Sub
            '---------------------------------------------------------------------
        End Try

    End Sub

    ''' <summary>
    ''' 中止ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender">呼び出し元コントロール</param>
    ''' <param name="e">イベント発生時の情報</param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        log4.Info("開始")
        '---------------------------------------------------------------------
        log4.Info("ボタン押下")
        ' Only sets the flag. The polling loop in Shown reads it and closes the form with Cancel.
        m_bolCancelFlag = True
        '---------------------------------------------------------------------
        log4.Info("終了")

        '---------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' フォーム完全表示後処理
    ''' </summary>
    ''' <param name="sender">呼び出し元コントロール</param>
    ''' <param name="e">イベント発生時の情報</param>
    ''' <remarks></remarks>
    Private Sub FormC400_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Both values are seconds since midnight from Microsoft.VisualBasic.Timer.
        Dim ltmStart As Double                  '時間差インターバル(3秒間隔の終了時間比較用)
        Dim ltmSecond As Double                 '時間差インターバル(3秒間隔を演算する)
        Dim datShokaiCheck As DataTable         '照会状況確認用データ用テーブル 

        Dim lngShokaiResult As Long = 0         '照会結果
        Dim typTblTShinsaShokai As New TblTShinsaShokai     '審査照会

        ' Load has already closed the form with an earlier answer (Mono still raises Shown then).
        If Me.DialogResult = DialogResult.OK Then Exit Sub
        datShokaiCheck = New DataTable()
        ltmSecond = 0
        ltmStart = 0
        Dim strMessage As String = String.Empty
        Try
            log4.Info("開始")
            Do
                ' e.g. Timer 100.0 gives ltmStart 103.0, so each cycle waits about three seconds
                ' before querying.
                ltmSecond = Microsoft.VisualBasic.Timer
                ltmStart = ltmSecond + 3

                ' Pending window messages are handled here, so the Cancel click handler runs
                ' during this call. The wait loop that follows checks the flag it sets.
                Application.DoEvents()

                ' The second test ends the wait if Timer goes back past midnight. e.g. with
                ' ltmSecond 86399.5, ltmStart is 86402.5. Timer then restarts near 0, which is
                ' below ltmSecond, so the loop exits instead of waiting.
                While Microsoft.VisualBasic.Timer < ltmStart AndAlso Microsoft.VisualBasic.Timer >= ltmSecond
                    If m_bolCancelFlag = True Then
                        Me.DialogResult = DialogResult.Cancel
                        Me.Close()
                        Exit Sub
                    End If
                End While

                ' Row 0 is read without a row-count check. An empty result throws and ends in the
                ' processing-error branch below.
                datShokaiCheck = typTblTShinsaShokai.SelectShinsaShokai(m_typDba, m_lngRequset_id)
                strMessage = m_lngRequset_id.ToString
                strMessage = strMessage & " " & datShokaiCheck.Rows(0).Item(0).ToString
                strMessage = strMessage & " " & datShokaiCheck.Rows(0).Item(1).ToString

                ' A missing result becomes -99999999. That value matches no Case, so polling
                ' continues.
                If Utility.IsNull(datShokaiCheck.Rows(0).Item("SHOKAI_RESULT").ToString) Then
                    lngShokaiResult = -99999999
                Else
                    ' A non-numeric value makes CLng throw, which is handled as a processing
                    ' error.
                    lngShokaiResult = CLng(datShokaiCheck.Rows(0).Item("SHOKAI_RESULT").ToString)
                End If

                ' Only 0, 9, 2 and 3 end the loop. Any other value, e.g. 1, starts another
                ' three-second cycle, so the loop runs until one of these, Cancel or an exception.
                Select Case lngShokaiResult
                    Case 0

                        ' Success: the caller reads the full result path through XmlFile after
                        ' DialogResult OK.
                        m_strXmlFile = m_FilePath + datShokaiCheck.Rows(0).Item("SHOKAI_FILE").ToString

                        Me.DialogResult = DialogResult.OK
                        Me.Close()
                        Exit Sub

                    Case 9
                        log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_strStopFormCaption.Substring(0, 4)))
                        ' The stop caption titles the FormC903 message, and the code matches this
                        ' result value.
                        FormC903.Show(m_strStopFormCaption, cstC900_TITLE, cstC400_E001, Nothing, False, False, 0)
                        Me.DialogResult = DialogResult.Cancel
                        Me.Close()
                        Exit Sub
                    Case 2
                        log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_strStopFormCaption.Substring(0, 4)))
                        FormC903.Show(m_strStopFormCaption, cstC900_TITLE, cstC400_E002, Nothing, False, False, 0)
                        Me.DialogResult = DialogResult.Cancel
                        Me.Close()
                        Exit Sub
                    Case 3
                        log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_strStopFormCaption.Substring(0, 4)))
                        FormC903.Show(m_strStopFormCaption, cstC900_TITLE, cstC400_E003, Nothing, False, False, 0)
                        Me.DialogResult = DialogResult.Cancel
                        Me.Close()
                        Exit Sub

                End Select

            Loop

        Catch ex As DBException
            ' No rollback here, because Shown only reads the request row.
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
            Exit Sub

        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
            Exit Sub

        Finally
            ' Runs on every exit from the Try, including each Exit Sub above.
            log4.Info("終了")

        End Try


    End Sub

    ''' <summary>
    '''  不審車絞込み
    ''' </summary>
    ''' <returns>処理結果   0:処理成功   0以外:処理失敗</returns>
    ''' <remarks></remarks>
    Private Function checkFushinsha() As Long

        Dim lngRet As Long = 0

        ' Returns 0 only when an earlier matching request has a result file on disk; every other
        ' outcome, errors included, returns -1.
        Dim typTblTShinsaShokai As New TblTShinsaShokai     '審査照会
        Dim dtShokaiFushinsha As New DataTable

        Try
            log4.Info("開始")

            ' The lookup is keyed by the stamped chassis numbers, both chassis numbers and the
            ' serial number.
            dtShokaiFushinsha = typTblTShinsaShokai.SelectFushinSharyoRequest(m_typDba, m_strDakoku_1, m_strShadaiNo, m_strDakoku_2, m_strShadaiNo2, m_strSerialNo)
            ' At least one row is required, and only the first row is used.
            If Not dtShokaiFushinsha.Rows.Count <= 0 Then
                ' The path is stored before the file check. If the check fails, m_strXmlFile keeps
                ' this value until Shown replaces it on result 0.
                m_strXmlFile = m_FilePath + dtShokaiFushinsha.Rows(0).Item("Shokai_file").ToString
                ' Both tests must pass: a non-null path, and a file that exists at that path.
                If Not Utility.IsNull(m_strXmlFile) AndAlso IO.File.Exists(m_strXmlFile) Then
                    lngRet = 0
                    log4.Debug(Replace("戻り値={0}", "{0}", lngRet.ToString))
                    Return lngRet
                End If
            End If
            lngRet = -1
            Return lngRet

        Catch ex As DBException
            ' Errors are logged and swallowed. Load then falls through to inserting a new request
            ' as if nothing had been found.
            log4.Fatal("エクセプション", ex)
            lngRet = -1
            Return lngRet

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            lngRet = -1
            Return lngRet
        Finally
            ' Logs the final return value on every path, so the success path logs it twice.
            log4.Debug(Replace("戻り値={0}", "{0}", lngRet.ToString))
            log4.Info("終了")
        End Try

    End Function

End Class
