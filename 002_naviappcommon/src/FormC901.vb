' Shows a modal message dialog and returns how it was closed. The shared Show checks that the
' title, display title and message code are present, then builds the form through a private
' constructor that only stores them. When ShowDialog displays the form, the Load handler reads
' those stored fields: it fills the caption and title label, fetches the message text by code with
' the replacement strings, and optionally appends the code and turns the text red. Load also
' reloads the configuration into the shared function-key list. The OK button closes the dialog
' with OK, and key releases are forwarded only for certain titles.
Imports System.Reflection.MethodBase
Imports log4net
Imports log4net.Config
Imports log4net.Appender
Imports log4net.Layout

''' <summary>
''' Both constructors are private, so instances come only from the shared Show. Show creates,
''' displays and disposes the dialog in one call. Shadows hides the inherited instance Show, so
''' FormC901.Show(...) binds to this function.
''' </summary>
Public NotInheritable Class FormC901

#Region " Declarations "

    Inherits System.Windows.Forms.Form   'Parent class for this form

    ''' <summary>
    ''' 様式フォーム タイトル
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strFormTitle As String = String.Empty
    ''' <summary>
    '''  画面表示タイトル
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strDispTitle As String = String.Empty
    ''' <summary>
    ''' メッセージコード
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strMessageCode As String = String.Empty
    ''' <summary>
    ''' 置き換え文字列
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strRep As String() = Nothing
    ''' <summary>
    ''' メッセージコード表示フラグ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_isShowCode As Boolean = False
    ''' <summary>
    ''' メッセージ文字色設定フラグ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_isFontRed As Boolean = False

    ''' <summary>
    ''' ロガー
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared ReadOnly log4 As ILog = log4net.LogManager.GetLogger(GetCurrentMethod().DeclaringType)

#End Region

#Region " コンストラクタ "

    ''' <summary>
    ''' コンストラクタ　（デフォルトコンストラクタ）
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub New()

        ' This constructor only builds the designer controls and leaves every field at its
        ' default. A dialog made this way would load with an empty caption and look up an empty
        ' message code.
        Try
            log4.Info("開始")

            InitializeComponent()

            log4.Info("終了")

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            ' Every failure is logged at Fatal level and then rethrown, so the caller still
            ' receives the exception.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="strFormTitle">様式フォーム タイトル</param>
    ''' <param name="strDispTitle">様式フォーム 画面表示タイトル</param>
    ''' <param name="strMessageCode">メッセージコード</param>
    ''' <param name="strRep">置き換え文字</param>
    ''' <param name="IsShowCode">メッセージコード表示(True：表示する,　False：表示しない)</param>
    ''' <param name="IsFontRed">メッセージ文字色を赤にする(True：赤色,　False：黒)</param>
    ''' <remarks></remarks>
    Private Sub New(ByVal strFormTitle As String, ByVal strDispTitle As String, ByVal strMessageCode As String, _
                    Optional ByVal strRep() As String = Nothing, Optional ByVal IsShowCode As Boolean = False, _
                    Optional ByVal IsFontRed As Boolean = False)

        Try
            log4.Info("開始")

            ' Each value is logged by putting the parameter name in {0} and the value in {1}. For
            ' example, strFormTitle "Error" is logged as "パラメータ strFormTitle=Error". strRep is not
            ' logged.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strFormTitle"), "{1}", strFormTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strDispTitle"), "{1}", strDispTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strMessageCode"), "{1}", strMessageCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsShowCode"), "{1}", IsShowCode.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsFontRed"), "{1}", IsFontRed.ToString))

            ' 必須チェック　エラー
            If (Utility.IsNull(strFormTitle) Or _
                Utility.IsNull(strDispTitle) Or _
                Utility.IsNull(strMessageCode)) Then
                ' The check runs before InitializeComponent, so no controls are created when any
                ' required string fails Utility.IsNull. The Catch below logs this exception and
                ' rethrows it.
                Throw New ArgumentNullException
            End If

            InitializeComponent()

            ' The values are only stored here. The Load handler applies them to the controls once
            ' ShowDialog shows the form.
            m_strFormTitle = strFormTitle
            m_strDispTitle = strDispTitle
            m_strMessageCode = strMessageCode
            ' The array reference is kept as given and passed unchanged to
            ' MessageFileManager.GetMessage at load time.
            m_strRep = strRep
            m_isShowCode = IsShowCode
            m_isFontRed = IsFontRed

            log4.Info("終了")

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Sub

#End Region

#Region "イベント"

    ''' <summary>
    ''' OKボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        log4.Info("開始")
        log4.Info("ボタン押下")

        ' 戻り値設定
        Me.DialogResult = DialogResult.OK

        'close処理
        Me.Close()

        ' DialogResult is set before Close so that ShowDialog in Show returns OK. Closing a modal
        ' form with the window's close box instead returns Cancel.
        log4.Info("終了")
    End Sub

    Private Sub FormC901_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        log4.Info("開始")

        ' The caption here is strFormTitle, set during Load. Only captions starting with "H097" or
        ' "H098" forward the released key to Utility.execFunctionKey, together with this class's
        ' name. Other captions ignore key releases.
        If Me.Text.StartsWith("H097") OrElse Me.Text.StartsWith("H098") Then
            Call Utility.execFunctionKey(Me, e.KeyCode, GetType(FormC901).Name)
        End If

        log4.Info("終了")
    End Sub

    ''' <summary>
    ''' 画面ロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmC901_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            log4.Info("開始")

            'フォームタイトル設定
            Me.Text = m_strFormTitle
            lblDispTitle.Text = m_strDispTitle
            'ヘッダーメッセージ設定
            lblMessage.Text = MessageFileManager.GetMessage(m_strMessageCode, m_strRep)

            ' メッセージコード表示
            If m_isShowCode Then
                ' The code is appended on a new line in parentheses. For example, message "File
                ' not found" with code "E001" shows "File not found", then "(E001)" beneath it.
                lblMessage.Text &= vbCrLf & "(" & m_strMessageCode & ")"
            End If

            ' メッセージ文字色設定
            If m_isFontRed Then
                lblMessage.ForeColor = System.Drawing.Color.Red
            Else
                ' Black is set explicitly, so the colour never depends on the designer's default.
                lblMessage.ForeColor = System.Drawing.Color.Black '標準(黒)
            End If

            ' The configuration is read again on every load. Its function-key list replaces the
            ' shared Utility.functionkeylist, so the change reaches every user of that member, not
            ' only this form.
            Dim conFileManager As New ConfigFileManager
            conFileManager.ReadConfigFile()
            ' ファンクションキー設定
            Utility.functionkeylist = conFileManager.FunctionKeyList

            log4.Info("終了")
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Sub


#End Region

#Region " Public Methods "

    ''' <summary>
    ''' モーダル表示
    ''' </summary>
    ''' <param name="strFormTitle">様式フォーム タイトル</param>
    ''' <param name="strDispTitle">様式フォーム 画面表示タイトル</param>
    ''' <param name="strMessageCode">メッセージコード</param>
    ''' <param name="strRep">置き換え文字</param>
    ''' <param name="IsShowCode">メッセージコード表示(True：表示する,　False：表示しない)</param>
    ''' <param name="IsFontRed">メッセージ文字色を赤にする(True：赤色,　False：黒)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Shadows Function Show(ByVal strFormTitle As String, ByVal strDispTitle As String, ByVal strMessageCode As String, _
                                  Optional ByVal strRep() As String = Nothing, Optional ByVal IsShowCode As Boolean = False, _
                                  Optional ByVal IsFontRed As Boolean = False) As System.Windows.Forms.DialogResult
        ' Show repeats the constructor's required-value check, so a bad call fails before any form
        ' object is created.
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strFormTitle"), "{1}", strFormTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strDispTitle"), "{1}", strDispTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strMessageCode"), "{1}", strMessageCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsShowCode"), "{1}", IsShowCode.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsFontRed"), "{1}", IsFontRed.ToString))

            ' 必須チェック　エラー
            If (Utility.IsNull(strFormTitle) Or _
                Utility.IsNull(strDispTitle) Or _
                Utility.IsNull(strMessageCode)) Then
                Throw New ArgumentNullException
            End If

            ' A modal form is hidden, not disposed, when it closes, so Using disposes it after
            ' ShowDialog returns. The "終了" log line is written before the dialog is shown, not
            ' after it closes.
            Using dlg As New FormC901(strFormTitle, strDispTitle, strMessageCode, strRep, IsShowCode, IsFontRed)

                log4.Info("終了")
                Return dlg.ShowDialog()
            End Using

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            ' The exception is logged here even when the constructor already logged it, so one
            ' failure can produce two Fatal entries.
            Throw ex
        End Try
    End Function

#End Region


End Class
