' Shows a warning dialog for a vehicle flagged as suspicious or non-conforming, and can hand off
' to the FormC400 inquiry dialog. The caller constructs the form, fills the write-only properties,
' then shows it; the Load handler copies those values into labels and reads the office name and
' warning-reason text from the database. The confirm button closes with Cancel. The inquiry button
' passes the same vehicle data to FormC400, waits for it modally, and closes with OK, leaving
' XmlFile and ShokaiShinsaBunrui for the caller to read. Every handler reports database failures
' and other exceptions through FormC901, using error titles chosen in the constructor.
Option Strict On
Option Explicit On

Imports log4net

Public Class FormC300

    'ログ出力
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    '定数定義
    Private Const cstME_TITLE As String = "不審車両・不適合車両警告"
    Private Const cstFORM_TITLE_K272 As String = "K272：照会中"
    Private Const cstFORM_TITLE_H As String = "H：照会中"
    ''' <summary>定数：エラーコード（ログ出力用）</summary>
    Private Const cstC300_E001 As String = "C300-E001"
    Private Const cstH012 As String = "H012"
    Private Const cstC013 As String = "C013"
    Private Const cstSpaceH As String = " "
    ''' <summary>
    ''' Texts for the inspection-course label, chosen in Load from the safety and measurement review
    ''' flags.
    ''' </summary>
    Private Const cstHOANKEISOKU As String = "保安・計測"
    Private Const cstHOAN As String = "保安"
    Private Const cstKEISOKU As String = "計測"

    ''' <summary>定数：タイトル（エラー）</summary>
    Private Const cstTITLE_ERROR As String = "障害発生"
    ''' <summary>定数：エラーコード（Oracleエラー）</summary>
    Private Const cstORACLE_ERROR_CODE As String = "C999-E001"
    ''' <summary>定数：エラーコード（Other例外）</summary>
    Private Const cstOTHER_ERROR_CODE As String = "C999-E002"

    'プロパティ
    ''' <summary>メンバ変数：フォームキャプション</summary>
    Private m_strFormCaption As String = "C300：不審車両・不適合車両警告"
    ''' <summary>プロパティ：フォームキャプション</summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property FormCaption() As String
        Set(ByVal value As String)
            ' Setting this after construction changes only this field; the constructor has already
            ' copied the default caption into the error titles, so a later value does not reach
            ' them.
            m_strFormCaption = value
        End Set
    End Property

    ''' <summary>メンバ変数：車台番号</summary>
    Private m_strShadaiNo As String = String.Empty
    Public WriteOnly Property ShadaiNo() As String
        Set(ByVal value As String)
            m_strShadaiNo = value
        End Set
    End Property

    ''' <summary>メンバ変数：車台番号２</summary>
    Private m_strShadaiNo2 As String = String.Empty
    Public WriteOnly Property ShadaiNoOriginal() As String
        Set(ByVal value As String)
            m_strShadaiNo2 = value
        End Set
    End Property

    ''' <summary>メンバ変数：シリアル番号</summary>
    Private m_strSerialNo As String = String.Empty
    Public WriteOnly Property SerialNo() As String
        Set(ByVal value As String)
            m_strSerialNo = value
        End Set
    End Property

    ''' <summary>メンバ変数：原動機型式</summary>
    Private m_strGendokiKatashiki As String = String.Empty
    Public WriteOnly Property GendokiKatashiki() As String
        Set(ByVal value As String)
            m_strGendokiKatashiki = value
        End Set
    End Property

    ''' <summary>メンバ変数：登録番号用支局名</summary>
    Private m_strNoPlateShikyoku As String = String.Empty
    Public WriteOnly Property NoPlateShikyoku() As String
        Set(ByVal value As String)
            m_strNoPlateShikyoku = value
        End Set
    End Property

    ''' <summary>メンバ変数：登録番号用分類番号</summary>
    Private m_strNoPlateBunrui As String = String.Empty
    Public WriteOnly Property NoPlateBunrui() As String
        Set(ByVal value As String)
            m_strNoPlateBunrui = value
        End Set
    End Property

    ''' <summary>メンバ変数：登録番号用ひらがな</summary>
    Private m_strNoPlateKana As String = String.Empty
    Public WriteOnly Property NoPlateKana() As String
        Set(ByVal value As String)
            m_strNoPlateKana = value
        End Set
    End Property

    ''' <summary>メンバ変数：登録番号用希望番号</summary>
    Private m_strNoPlateBango As String = String.Empty
    Public WriteOnly Property NoPlateBango() As String
        Set(ByVal value As String)
            m_strNoPlateBango = value
        End Set
    End Property

    ''' <summary>メンバ変数：受付時間</summary>
    Private m_datUketsukeDate As Date = Nothing
    ''' <summary>
    ''' Left at Nothing, which for Date is Date.MinValue; Load treats that value as no reception
    ''' time and shows an empty label.
    ''' </summary>
    Public WriteOnly Property UketsukeDate() As Date
        Set(ByVal value As Date)
            m_datUketsukeDate = value
        End Set
    End Property

    ''' <summary>メンバ変数：照会方法</summary>
    Private m_lngShokaiBunrui As Long = 0
    Public WriteOnly Property ShokaiBunrui() As Long
        Set(ByVal value As Long)
            m_lngShokaiBunrui = value
        End Set
    End Property

    ''' <summary>メンバ変数：事務所コード</summary>
    Private m_strJimushoCode As String = String.Empty
    Public WriteOnly Property JimushoCode() As String
        Set(ByVal value As String)
            m_strJimushoCode = value
        End Set
    End Property

    ''' <summary>メンバ変数：警告理由</summary>
    Private m_lngReason As Long = 0
    Public WriteOnly Property Reason() As Long
        Set(ByVal value As Long)
            m_lngReason = value
        End Set
    End Property

    ''' <summary>メンバ変数：編集種別(1:保安,2:計測)</summary>
    Private m_lngShubetsu As Long
    ''' <summary>
    ''' Load handles only 1 and 2; any other value leaves the radio buttons, guide label and inquiry
    ''' button as the designer set them. The value is also forwarded to FormC400.
    ''' </summary>
    Public WriteOnly Property Shubetsu() As Long
        Set(ByVal Value As Long)
            m_lngShubetsu = Value
        End Set
    End Property

    ''' <summary>メンバ変数：DB接続文字列</summary>
    Private m_strConnection As String = String.Empty
    Public WriteOnly Property Connection() As String
        Set(ByVal value As String)
            m_strConnection = value
        End Set
    End Property

    ''' <summary>メンバ変数：結果データXMLパス</summary>
    Private m_strXmlFile As String = String.Empty
    ''' <summary>
    ''' Filled only on the OK path of the inquiry button, from FormC400.XmlFile; on every other path
    ''' it stays String.Empty.
    ''' </summary>
    Public ReadOnly Property XmlFile() As String
        Get
            Return m_strXmlFile
        End Get
    End Property

    ''' <summary>メンバ変数：ログトレース実施判断</summary>
    Private m_strLogTrace As String = "YES"
    Public WriteOnly Property LogTrace() As String
        Set(ByVal value As String)
            m_strLogTrace = "YES"
        End Set
    End Property

    ''' <summary>計測審査: 計測審査有無　TRUE:計測審査 ON FALSE:計測審査 OFF</summary>
    Private m_IsKeisokuShinsa As Boolean
    Public WriteOnly Property IsKeisokuShinsa() As Boolean
        Set(ByVal Value As Boolean)
            m_IsKeisokuShinsa = Value
        End Set
    End Property

    ''' <summary>保安審査: 保安審査有無　TRUE:保安審査 ON FALSE:保安審査 OFF</summary>
    Private m_IsHoanShinsa As Boolean
    Public WriteOnly Property IsHoanShinsa() As Boolean
        Set(ByVal Value As Boolean)
            m_IsHoanShinsa = Value
        End Set
    End Property

    ''' <summary>
    ''' 照会審査分類: 照会結果対象審査分類
    ''' </summary>
    ''' <remarks>
    ''' 1:保安
    ''' 2:計測
    ''' </remarks>
    Private m_intShokaiShinsaBunrui As Integer
    ''' <summary>
    ''' After the inquiry button runs, this is 1 when the safety radio was checked, 2 for
    ''' measurement, and 0 when neither was; it also stays 0 if the inquiry is never run.
    ''' </summary>
    Public ReadOnly Property ShokaiShinsaBunrui() As Integer
        Get
            Return m_intShokaiShinsaBunrui
        End Get
    End Property

    ''' <summary>メンバ変数：打刻表示</summary>
    Private m_strDakoku_1 As String
    ''' <summary>
    ''' Text placed around the chassis number and engine type in the labels; in VB a Nothing string
    ''' concatenates with &amp; as empty, so unset values add nothing.
    ''' </summary>
    Private m_strDakoku_2 As String
    Private m_strGenDakoku_1 As String
    Private m_strGenDakoku_2 As String

    Public WriteOnly Property Dakoku_1() As String
        Set(ByVal value As String)
            m_strDakoku_1 = value
        End Set
    End Property
	
    Public WriteOnly Property Dakoku_2() As String
        Set(ByVal value As String)
            m_strDakoku_2 = value
        End Set
    End Property
	
    Public WriteOnly Property GenDakoku_1() As String
        Set(ByVal value As String)
            m_strGenDakoku_1 = value
        End Set
    End Property
	
    Public WriteOnly Property GenDakoku_2() As String
        Set(ByVal value As String)
            m_strGenDakoku_2 = value
        End Set
    End Property

    ''' <summary>
    ''' These defaults are replaced by the constructor arguments.
    ''' </summary>
    Private m_strMeCode As String = "C300"          '本画面のフォームコード
    Private m_strShokaiCode As String = "C400"     '本画面の遷移先フォームコード
    Private m_strResultCode As String = "C900"     '本画面の遷移先フォームコード

    'DBエラー時のメッセージ制御用
    Private m_DB_ErrTitle As String = String.Empty      'タイトル
    ''' <summary>
    ''' Set in the constructor; their first four characters are logged as the screen ID of the error
    ''' dialog.
    ''' </summary>
    Private m_EX_ErrTitle As String = String.Empty      'タイトル


    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="strForm1Code">呼び出し元フォームコード</param>
    ''' <param name="strForm2Code">遷移先参照用フォームコード</param>
    ''' <param name="strForm3Code">遷移先結果用フォームコード</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal strForm1Code As String, ByVal strForm2Code As String, ByVal strForm3Code As String)
        MyBase.New()
        InitializeComponent()

        log4.Info("開始")
        ' Replace fills both placeholders, giving for example "パラメータ strForm1Code=K272".
        log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strForm1Code"), "{1}", strForm1Code))
        log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strForm2Code"), "{1}", strForm2Code))
        log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strForm3Code"), "{1}", strForm3Code))

        m_strLogTrace = "YES"
        m_strMeCode = strForm1Code
        m_strShokaiCode = strForm2Code
        m_strResultCode = strForm3Code

        ' The window title is built from the caller's form code, so FormCaption does not affect
        ' it.
        Me.Text = m_strMeCode & "：不審車両・不適合車両警告"

        'DBエラー時のメッセージ制御用
        Dim secondaryCode As String = m_strMeCode.Substring(0, 1)
        ' The branch is picked by the first character of strForm1Code, so an empty code makes
        ' Substring throw. For example, "K272" gives the titles "K097：通信エラー" and "K098：処理エラー".
        Select Case secondaryCode
            Case "H"
                m_DB_ErrTitle = "H097：通信エラー"        'タイトル
                m_EX_ErrTitle = "H098：処理エラー"        'タイトル
            Case "K"
                m_DB_ErrTitle = "K097：通信エラー"        'タイトル
                m_EX_ErrTitle = "K098：処理エラー"        'タイトル
            Case Else
                ' Field initializers run before this body, so both titles become
                ' "C300：不審車両・不適合車両警告", and the logged screen ID is "C300".
                m_DB_ErrTitle = m_strFormCaption        'タイトル
                m_EX_ErrTitle = m_strFormCaption        'タイトル
        End Select

        log4.Info("終了")
    End Sub

    ''' <summary>
    ''' ロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FormC300_Load( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs _
                        ) Handles MyBase.Load
        'DB関連
        Dim lngResult As Long
        Dim objDBAccess As DBAccess = New DBAccess(m_strConnection)
        Dim objTblMJimusho As TblMJimusho = New TblMJimusho
        Dim objTblMCode As TblMCode = New TblMCode

        lngResult = 0
        Try
            log4.Info("開始")

            ' The decoration text is wrapped around the chassis number, e.g. Dakoku_1 "*", number
            ' "ABC123", Dakoku_2 "*" shows "*ABC123*".
            Me.lblSyadaiNoD.Text = Me.m_strDakoku_1 & m_strShadaiNo & Me.m_strDakoku_2
            Me.lblSelialD.Text = Me.m_strSerialNo
            Me.lblGendoukiD.Text = Me.m_strGenDakoku_1 & m_strGendokiKatashiki & Me.m_strGenDakoku_2
            ' The registration number label is built from the four number-plate parts.
            Me.lblTorokuNoD.Text = Utility.MakeTourokuNo(m_strNoPlateShikyoku, _
                                                         m_strNoPlateBunrui, _
                                                         m_strNoPlateKana, _
                                                         m_strNoPlateBango)
            ' Shows the reception time to the minute, e.g. "2020/04/01 09:05".
            If m_datUketsukeDate <> Date.MinValue Then
                Me.lblUketukeDateD.Text = Format(m_datUketsukeDate, "yyyy/MM/dd HH:mm")
            Else
                Me.lblUketukeDateD.Text = ""
            End If

            '●検査コースセット
            If m_IsHoanShinsa And m_IsKeisokuShinsa = True Then
                ' Reached when both reviews are on. The next two blocks cover the cases where
                ' exactly one is on. With neither on, the label keeps its designer text.
                Me.lblCourseD.Text = cstHOANKEISOKU
            End If

            If m_IsHoanShinsa = True And m_IsKeisokuShinsa = False Then
                Me.lblCourseD.Text = cstHOAN
            End If

            If m_IsHoanShinsa = False And m_IsKeisokuShinsa = True Then
                Me.lblCourseD.Text = cstKEISOKU
            End If


            '編集種別ごとにボタン制御
            If m_lngShubetsu = 1 Then
                ' Safety-only editing: safety is preselected, measurement cannot be chosen, and
                ' the inquiry button is disabled when no safety review applies.
                Me.rdoHoan.Checked = True
                Me.rdoKeisoku.Enabled = False
                Me.lblHoanGuide.Visible = True

                If m_IsHoanShinsa = False Then Me.btnShokai.Enabled = False

            End If

            If m_lngShubetsu = 2 Then

                ' Measurement editing: with both reviews on, measurement is preselected but either
                ' can be chosen; with only one on, that one is checked and the other is disabled.
                If m_IsHoanShinsa = True And m_IsKeisokuShinsa = True Then
                    Me.rdoKeisoku.Checked = True
                    Me.rdoHoan.Enabled = True
                    Me.rdoKeisoku.Enabled = True
                End If

                If m_IsHoanShinsa = True And m_IsKeisokuShinsa = False Then
                    Me.rdoHoan.Checked = True
                    Me.rdoKeisoku.Enabled = False
                End If

                If m_IsHoanShinsa = False And m_IsKeisokuShinsa = True Then
                    Me.rdoKeisoku.Checked = True
                    Me.rdoHoan.Enabled = False
                End If

                ' The safety guide is hidden for measurement editing.
                Me.lblHoanGuide.Visible = False

            End If


            'オラクル接続
            objDBAccess.Open()

            '事務所コードより事務所抽出
            objTblMJimusho.Jimusho_code = m_strJimushoCode
            ' The office is looked up by the code from the caller, and its name goes to the label.
            lngResult = objTblMJimusho.SelectJimusho(objDBAccess)
            Me.lblOfficeNameD.Text = objTblMJimusho.Jimusho_name
            '警告理由より警告理由抽出
            objTblMCode.Group_id = cstC013
            ' The reason number is looked up as text in the code group cstC013, e.g. Reason 3
            ' becomes List_code "3", and the matching text fills the reason label.
            objTblMCode.List_code = m_lngReason.ToString
            lngResult = objTblMCode.SelectItemList(objDBAccess)
            Me.lblRiyuD.Text = objTblMCode.List_text

        Catch ex As DBException
            ' Any DBException from opening the connection or either lookup ends here. The first
            ' four characters of the title, e.g. "H097", are logged, and every title set in the
            ' constructor is at least that long.
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, _
                          "通信エラー", _
                          cstORACLE_ERROR_CODE, _
                          Nothing, _
                          False, _
                          False)
            ' When the form is shown with ShowDialog, setting DialogResult to Cancel ends the
            ' dialog, so the caller sees a cancel after an error.
            log4.Fatal("エクセプション", ex)
            'フォームを閉じて終了
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            ' Other exceptions, including ones raised while filling labels, use the
            ' processing-error title and code instead.
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, _
                          "処理エラー", _
                          cstOTHER_ERROR_CODE, _
                          Nothing, _
                          False, _
                          False)
            log4.Fatal("エクセプション", ex)
            'フォームを閉じて終了
            Me.DialogResult = DialogResult.Cancel
        Finally
            log4.Info("終了")
            ' Runs on success and on failure, so the connection opened for the lookups is closed
            ' before the user interacts with the form.
            objDBAccess.Close()
        End Try

    End Sub

    ''' <summary>
    ''' 確認ボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnNext_Click( _
                        ByVal sender As System.Object, _
                        ByVal e As System.EventArgs _
                        ) Handles btnNext.Click
        Try
            log4.Info("開始")
            log4.Info("ボタン押下")

            'キャンセル処理
            Me.DialogResult = DialogResult.Cancel
            ' DialogResult is set before Close so the caller reads Cancel rather than the default
            ' result.
            Me.Close()

            log4.Info("終了")

        Catch ex As DBException
            ' The same error reporting as the other handlers, kept here although only form closing
            ' runs in this Try.
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, _
                          "通信エラー", _
                          cstORACLE_ERROR_CODE, _
                          Nothing, _
                          False, _
                          False)
            log4.Fatal("エクセプション", ex)
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, _
                          "処理エラー", _
                          cstOTHER_ERROR_CODE, _
                          Nothing, _
                          False, _
                          False)
            log4.Fatal("エクセプション", ex)
        End Try

    End Sub

    ''' <summary>
    ''' 照会ボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnShokai_Click( _
                        ByVal sender As System.Object, _
                        ByVal e As System.EventArgs _
                        ) Handles btnShokai.Click

        ' The connection is created outside the Try so that Finally can close it. It stays open
        ' while FormC400 runs modally, because Close runs only after ShowDialog returns.
        Dim objDBAccess As DBAccess = New DBAccess(m_strConnection)
        Dim objConfigFileManager As ConfigFileManager
        Dim strResultData As String

        Try

            log4.Info("開始")
            log4.Info("ボタン押下")

            'オラクル接続
            objDBAccess.Open()

            '処理の数だけインスタンス作る
            Dim objFormCXXX As FormC400 = New FormC400(objDBAccess, _
                                                       m_strShokaiCode, _
                                                       m_strResultCode)
            ' The open connection and the caller's form codes go to FormC400's constructor; the
            ' editing type and trace flag follow as properties.
            objFormCXXX.Shubetsu = m_lngShubetsu
            objFormCXXX.LogTrace = m_strLogTrace
            '車検証情報ファイル格納場所を指定
            objConfigFileManager = New ConfigFileManager
            objConfigFileManager.ReadConfigFile()
            strResultData = objConfigFileManager.ResultData
            ' The result folder from the config file gets the "hushinsha" subfolder appended, e.g.
            ' "D:\Result\" becomes "D:\Result\hushinsha\".
            Dim strFilePath As String = strResultData & "hushinsha" & "\"
            objFormCXXX.FilePath = strFilePath

            '車台番号
            objFormCXXX.ShadaiNo = m_strShadaiNo
            objFormCXXX.Dakoku_1 = Me.m_strDakoku_1
            objFormCXXX.Dakoku_2 = Me.m_strDakoku_2
            ' Both the chassis number and ShadaiNoOriginal are forwarded, with the same decoration
            ' text shown here.
            objFormCXXX.ShadaiNoOriginal = m_strShadaiNo2

            '車台番号以外
            objFormCXXX.SerialNo = m_strSerialNo
            objFormCXXX.UketsukeDate = m_datUketsukeDate
            ' FormC400 always receives inquiry method 1 from here, whatever ShokaiBunrui the
            ' caller set on this form.
            objFormCXXX.ShokaiBunrui = 1

            Dim sinsabunrui As Integer = 0

            ' The checked radio decides the review type: safety gives 1, measurement gives 2, and
            ' 0 is kept when neither is checked.
            If rdoHoan.Checked Then
                sinsabunrui = 1
            ElseIf rdoKeisoku.Checked Then
                sinsabunrui = 2
            End If

            objFormCXXX.ShokaiShinsaBunrui = sinsabunrui
            ' The value is kept so the caller can read it after this dialog closes.
            m_intShokaiShinsaBunrui = sinsabunrui

            'FormCXXXを画面遷移前を非表示にして、遷移先を表示する
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_strShokaiCode))
            ' This blocks until FormC400 closes, and the connection above stays open for its use.
            objFormCXXX.ShowDialog()

            'FormCXXXでキャンセルされた場合の処理
            If objFormCXXX.DialogResult = DialogResult.Cancel Then
                ' Only Cancel counts as an abort; any other result from FormC400 continues to the
                ' OK path below.
                Me.DialogResult = DialogResult.Cancel
                Me.Close()

                log4.Info("終了")
                Exit Sub
            End If

            ' The result file path from FormC400 is copied before closing, so the caller can read
            ' it through XmlFile.
            m_strXmlFile = objFormCXXX.XmlFile
            '処理の終了
            Me.DialogResult = DialogResult.OK
            Me.Close()

            log4.Info("終了")

        Catch ex As DBException
            ' Errors from opening the connection, reading the config or running FormC400 are
            ' reported the same way as in Load.
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, _
                          "通信エラー", _
                          cstORACLE_ERROR_CODE, _
                          Nothing, _
                          False, _
                          False)
            log4.Fatal("エクセプション", ex)
            'フォームを閉じて終了
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, _
                          "処理エラー", _
                          cstOTHER_ERROR_CODE, _
                          Nothing, _
                          False, _
                          False)
            log4.Fatal("エクセプション", ex)
            'フォームを閉じて終了
            Me.DialogResult = DialogResult.Cancel
        Finally
            ' Closes the connection on every path, including the early Exit Sub after a cancelled
            ' inquiry.
            objDBAccess.Close()
        End Try

    End Sub

End Class
