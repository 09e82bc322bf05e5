' Shows a modal message dialog. The shared Show function checks the three required strings, builds
' the form through its private constructor and returns what ShowDialog gives back. The constructor
' only stores its arguments in the m_ fields. The Load handler later turns those fields into the
' window title, the heading label, the message looked up by its code, the message colour and the
' caption of the single button. Pressing that button closes the dialog with OK, and key presses
' reach the shared function-key handler only when the title starts with "H".
Option Strict On
Option Explicit On
Imports log4net
Imports System.Reflection

''' <summary>
''' The constructor is private, so Show is the only way to create and display this form.
''' </summary>
Public NotInheritable Class FormC903

    ''' <summary>
    ''' log4net
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared log4 As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' ※※ボタン名称定数(0)
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cstBUTTON_0 As String = "戻る"
    ''' <summary>
    ''' ※※ボタン名称定数(1)
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cstBUTTON_1 As String = "終了"

    ''' <summary>
    ''' ※※ログレベル定数
    ''' </summary>
    ''' <remarks></remarks>
    Private Const cstLogTrace As String = "YES"  ' ' YES / NO

    ''' <summary>
    ''' フォームを表示する
    ''' </summary>
    ''' <param name="strFormTitle">タイトル</param>
    ''' <param name="strDispTitle">画面に表示されるタイトル</param>
    ''' <param name="strMessageCode">表示するメッセージコード</param>
    ''' <param name="strRep">メッセージの置き換える文字リスト</param>
    ''' <param name="IsShowCode">RyNumを表示する($mode199)</param>
    ''' <returns>DialogResult.OK または DialogResult.Cancel</returns>
    ''' <remarks></remarks>
    Public Shared Function Show(ByVal strFormTitle As String, _
                                ByVal strDispTitle As String, _
                                ByVal strMessageCode As String, _
                                Optional ByVal strRep() As String = Nothing, _
                                Optional ByVal IsShowCode As Boolean = False, _
                                Optional ByVal IsFontRed As Boolean = False, _
                                Optional ByVal intButtonType As Integer = Nothing) As DialogResult

        ' Every argument is logged at Debug before validation, so a rejected call still leaves its
        ' values in the log; an omitted intButtonType appears as 0.
        Try
            log4.Info("開始")

            ' 引数ログ
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strFormTitle"), "{1}", strFormTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strDispTitle"), "{1}", strDispTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strMessageCode"), "{1}", strMessageCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsShowCode"), "{1}", IsShowCode.ToString()))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsFontRed"), "{1}", IsFontRed.ToString()))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intButtonType"), "{1}", intButtonType.ToString()))

            ' 必須チェック
            If Utility.IsNull(strFormTitle) Or Utility.IsNull(strDispTitle) Or Utility.IsNull(strMessageCode) Then
                ' If any of the three required strings fails Utility.IsNull, the call stops here
                ' before a form is created; Or evaluates all three checks rather than stopping at
                ' the first.
                Throw New ArgumentNullException()
            End If

            ' インスタンス作成、ダイアログ表示
            Using frm As New FormC903(strFormTitle, strDispTitle, strMessageCode, strRep, IsShowCode, IsFontRed, intButtonType)
                ' ShowDialog blocks until the form closes, and Using then disposes it; the result
                ' is OK only when btnOK set it, while closing the window any other way gives
                ' Cancel.
                Return frm.ShowDialog()
            End Using

        Catch ue As DBException
            ' Both handlers log at Fatal and rethrow, so the caller still sees the failure; every
            ' method in this class follows the same pattern.
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' cstBUTTON_1 serves both as the end-of-method log text and as the second button
            ' caption.
            log4.Info(cstBUTTON_1)
        End Try

    End Function

    ''' <summary>
    ''' 共通メッセージダイアログ
    ''' </summary>
    ''' <param name="strFormTitle">タイトル</param>
    ''' <param name="strDispTitle">画面に表示されるタイトル</param>
    ''' <param name="strMessageCode">表示するメッセージコード</param>
    ''' <param name="strRep">メッセージの置き換える文字リスト</param>
    ''' <remarks></remarks>
    Private Sub New(ByVal strFormTitle As String, _
                     ByVal strDispTitle As String, _
                     ByVal strMessageCode As String, _
                     Optional ByVal strRep() As String = Nothing, _
                     Optional ByVal IsShowCode As Boolean = False, _
                     Optional ByVal IsFontRed As Boolean = False, _
                     Optional ByVal intButtonType As Integer = Nothing)
        ' Validation repeats here because this is where the form's state is built; the values are
        ' only stored, and nothing is drawn until the Load handler reads them while ShowDialog
        ' first shows the form.
        Try
            log4.Info("開始")

            ' 引数ログ
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strFormTitle"), "{1}", strFormTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strDispTitle"), "{1}", strDispTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strMessageCode"), "{1}", strMessageCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsShowCode"), "{1}", IsShowCode.ToString()))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsFontRed"), "{1}", IsFontRed.ToString()))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intButtonType"), "{1}", intButtonType.ToString()))

            ' 必須チェック
            If Utility.IsNull(strFormTitle) Or Utility.IsNull(strDispTitle) Or Utility.IsNull(strMessageCode) Then
                Throw New ArgumentNullException()
            End If

            ' InitializeComponentの呼び出しは、コンポーネントの初期化を実行します。
            InitializeComponent()

            ' 引数のメンバ変数へのセット
            m_strFormTitle = strFormTitle
            m_strDispTitle = strDispTitle
            m_strMessageCode = strMessageCode
            m_strRep = strRep
            m_isShowCode = IsShowCode
            m_isFontRed = IsFontRed
            ' An omitted intButtonType arrives as 0, which Load maps to the 戻る caption.
            m_intButtonType = intButtonType

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info(cstBUTTON_1)
        End Try

    End Sub

    ''' <summary>
    ''' OKボタンクリック時
    ''' </summary>
    ''' <param name="sender">押されたボタン</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            log4.Info("開始")

            log4.Info("ボタン押下")

            ' フォームを閉じる
            Me.DialogResult = Windows.Forms.DialogResult.OK
            ' DialogResult is set before Close so that ShowDialog in Show returns OK.
            Me.Close()

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info(cstBUTTON_1)
        End Try
    End Sub
    ''' <summary>
    ''' キーイベント
    ''' </summary>
    ''' <param name="sender">押されたボタン</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub FormC903_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        log4.Info("開始")
        ' 共通　Fキーイベント処理
        If Me.Text.StartsWith("H") Then
            ' Only when the title starts with H are the form, the released key code and the class
            ' name passed to the shared function-key handler; for other titles key releases do
            ' nothing beyond logging.
            Utility.execFunctionKey(Me, e.KeyCode, GetType(FormC903).Name)
        End If

        log4.Info(cstBUTTON_1)
    End Sub

    ''' <summary>
    ''' ロード時
    ''' </summary>
    ''' <param name="sender">押されたボタン</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub FormC903_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            log4.Info("開始")

            '　定数をラベルにセット
            Me.Text = m_strFormTitle
            Me.lblDispTitle.Text = m_strDispTitle
            ' The text is fetched from the message file by code, with m_strRep passed along for
            ' substitutions and possibly Nothing. For example, code "E001" with m_isShowCode True
            ' shows the message, then a new line reading "(E001)".
            Me.lblMessage.Text = MessageFileManager.GetMessage(m_strMessageCode, m_strRep)
            If m_isShowCode Then
                'メッセージコードの表示
                Me.lblMessage.Text += vbCrLf & "(" & m_strMessageCode & ")"
            End If

            ' The colour is set explicitly in both branches, so the label never keeps a designer
            ' colour.
            If m_isFontRed Then
                Me.lblMessage.ForeColor = Color.Red
            Else
                Me.lblMessage.ForeColor = Color.Black
            End If

            ' Only 0 selects 戻る; any other value, such as 1 or -1, selects 終了.
            If m_intButtonType = 0 Then
                'ボタンタイトル（戻る）
                Me.btnOK.Text = cstBUTTON_0
            Else
                'ボタンタイトル（終了）
                Me.btnOK.Text = cstBUTTON_1
            End If


            ' Function ファンクションキー表示
            Dim cfm As New ConfigFileManager

            ' Each load rereads the config file and replaces the shared Utility.functionkeylist,
            ' so the function-key list matches the file as it is when this dialog opens.
            cfm.ReadConfigFile()
            Utility.functionkeylist = cfm.FunctionKeyList

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info(cstBUTTON_1)
        End Try

    End Sub

    '戻り値を外部から渡すように変更する（何をもって戻ったか判断する必要が出たため）
    Private m_strFormTitle As String = String.Empty     ' フォームタイトル
    ''' <summary>
    ''' The constructor writes these fields once and Load reads them; their initial values are
    ''' replaced before the form is ever shown.
    ''' </summary>
    Private m_strDispTitle As String = String.Empty     ' 画面に表示されるタイトル（※※定数）
    Private m_strMessageCode As String = String.Empty   ' 表示するメッセージコード
    Private m_strRep() As String = Nothing              ' メッセージの置き換える文字リスト
    Private m_isShowCode As Boolean = False             ' RyNumを表示する($mode199)
    Private m_isFontRed As Boolean = False              ' 文字を赤にする
    ''' <summary>
    ''' Nothing assigned to an Integer is 0, the same value that selects the 戻る caption.
    ''' </summary>
    Private m_intButtonType As Integer = Nothing        ' ボタンの名称

End Class
