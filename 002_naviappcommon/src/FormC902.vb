''' <summary>
''' Shows a modal message dialog and returns which button closed it. The shared Show function checks
''' that the three required strings are present, then builds the form through the private
''' constructor, which stores every argument in fields. It then runs ShowDialog inside Using, so the
''' form is disposed afterwards. The Load handler, which runs during ShowDialog, turns those fields
''' into the title, the subtitle and a message fetched by code from MessageFileManager. It also
''' reloads the config file and replaces Utility.functionkeylist. The OK and Cancel buttons set
''' DialogResult and close the form, and key releases go to Utility.execFunctionKey only when the
''' title starts with "H".
''' </summary>
Public NotInheritable Class FormC902

#Region "宣言"
#Region "Log4Netオブジェクト"
    ''' <summary>Log4Netオブジェクト</summary>
    Private Shared ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType)
#End Region
#End Region

#Region "プロパティ"

#End Region

#Region "メソッド"

#Region "コンストラクタ（既定値）"
    ''' <summary>
    ''' コンストラクタ（既定値）
    ''' </summary>
    ''' <remarks>(備考)</remarks>
    Private Sub New()
        ' Because this constructor is private, only code inside the class can use it; it builds
        ' the controls but sets none of the message fields, so they keep their empty defaults.
        Try
            log4.Info("開始")
            InitializeComponent()
            log4.Info("終了")
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            ' The exception is logged at Fatal level and passed on to the caller.
            Throw ex
        End Try
    End Sub
#End Region

#Region "コンストラクタ（メニュー選択設定）"

#Region "コンストラクタ（メニュー選択設定）"
    ''' <summary>
    ''' コンストラクタ（メニュー選択設定）
    ''' </summary>
    ''' <param name="strFormTitle">フォームタイトルに表示する文字（必須）</param>
    ''' <param name="strDispTitle">フォームタイトルの下部に表示する文字（必須）</param>
    ''' <param name="strMessageCode">本文に表示するメッセージ（必須）</param>
    ''' <param name="strRep">メッセージを置き換える場合に指定（省略可）</param>
    ''' <remarks>(備考)</remarks>
    Private Sub New(ByVal strFormTitle As String _
                    , ByVal strDispTitle As String _
                    , ByVal strMessageCode As String _
                    , Optional ByVal strRep() As String = Nothing _
                    , Optional ByVal IsShowCode As Boolean = False _
                    , Optional ByVal IsFontRed As Boolean = False)
        Try
            log4.Info("開始")

            ' Each argument is logged at Debug level; strRep is the only one that is not logged.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strFormTitle"), "{1}", strFormTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strDispTitle"), "{1}", strDispTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strMessageCode"), "{1}", strMessageCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsShowCode"), "{1}", IsShowCode.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsFontRed"), "{1}", IsFontRed.ToString))

            '入力チェック（必須）
            If Utility.IsNull(strFormTitle) Or Utility.IsNull(strDispTitle) Or Utility.IsNull(strMessageCode) Then
                ' Or evaluates all three checks rather than short-circuiting; if any required
                ' string is reported null, this throws ArgumentNullException without naming a
                ' parameter.
                Throw New ArgumentNullException
            End If

            InitializeComponent()
            ' These fields must be set before ShowDialog, because the Load handler reads them to
            ' fill the controls.
            m_strFormTitle = strFormTitle
            m_strDispTitle = strDispTitle
            m_strMessageCode = strMessageCode
            ' Only the array reference is stored, so changes the caller makes to the array before
            ' Load would show up in the message.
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

#End Region

#Region "btnOK_Click"
    ''' <summary>
    ''' btnOK_Click
    ''' </summary>
    ''' <param name="sender">制御元オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        log4.Info("開始")

        log4.Info("ボタン押下")
        ' ShowDialog in Show returns OK from this value.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        log4.Info("終了")
    End Sub
#End Region

#Region "btnCancel_Click"
    ''' <summary>
    ''' btnCancel_Click
    ''' </summary>
    ''' <param name="sender">制御元オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        log4.Info("開始")

        log4.Info("ボタン押下")
        ' ShowDialog in Show returns Cancel from this value.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
        log4.Info("終了")
    End Sub
#End Region

#Region "FormC902_KeyUp"
    ''' <summary>
    ''' FormC902_KeyUp
    ''' </summary>
    ''' <param name="sender">制御元オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub FormC902_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        log4.Info("開始")

        ' Me.Text holds strFormTitle once Load has run, so the caller enables function keys by
        ' starting the title with "H"; for example, a title beginning "Home" forwards keys and
        ' "home" does not, since StartsWith is case-sensitive here.
        If Me.Text.StartsWith("H") Then
            ' The class name "FormC902" is passed along with the key code.
            Utility.execFunctionKey(Me, e.KeyCode, GetType(FormC902).Name)
        End If

        log4.Info("終了")
    End Sub
#End Region

#Region "frmC902_Load"
    ''' <summary>
    ''' frmC902_Load
    ''' </summary>
    ''' <param name="sender">制御元オブジェクト</param>
    ''' <param name="e">イベント</param>
    ''' <remarks></remarks>
    Private Sub frmC902_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            log4.Info("開始")

            'フォームタイトルの設定
            Me.Text = m_strFormTitle

            'フォームタイトルに表示する文字を設定
            lblDispTitle.Text = m_strDispTitle

            'メッセージ表示
            lblMessage.Text = MessageFileManager.GetMessage(m_strMessageCode, m_strRep)

            'メッセージコードを表示するか
            If m_isShowCode = True Then
                ' For example, message "Done" with code "X1" becomes "Done", a line break, then
                ' "(X1)".
                lblMessage.Text &= vbCrLf & "(" & m_strMessageCode & ")"
            End If

            'メッセージを赤色にするか
            If m_isFontRed = True Then
                lblMessage.ForeColor = Color.Red
            Else
                ' Black is set explicitly, so the colour is defined in both cases.
                lblMessage.ForeColor = Color.Black
            End If

            '設定ファイルから値の取得・設定
            Dim mgr As New ConfigFileManager
            ' The config file is read again on every load of this dialog.
            mgr.ReadConfigFile()

            'ファンクションキーリスト設定
            Utility.functionkeylist = mgr.FunctionKeyList

            log4.Info("終了")
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            ' The exception leaves ShowDialog and reaches the Catch in Show, which logs it a
            ' second time.
            Throw ex
        End Try
    End Sub
#End Region

#Region "ShowDialog"
    ''' <summary>
    ''' ShowDialog
    ''' </summary>
    ''' <param name="strFormTitle">フォームタイトルに表示する文字（必須）</param>
    ''' <param name="strDispTitle">フォームタイトルの下部に表示する文字（必須）</param>
    ''' <param name="strMessageCode">本文に表示するメッセージ（必須）</param>
    ''' <param name="strRep">メッセージを置き換える場合に指定（省略可）</param>
    ''' <remarks>(備考)</remarks>
    Public Overloads Shared Function Show(ByVal strFormTitle As String _
                                          , ByVal strDispTitle As String _
                                          , ByVal strMessageCode As String _
                                          , Optional ByVal strRep() As String = Nothing _
                                          , Optional ByVal IsShowCode As Boolean = False _
                                          , Optional ByVal IsFontRed As Boolean = False) As DialogResult
        Try
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strFormTitle"), "{1}", strFormTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strDispTitle"), "{1}", strDispTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strMessageCode"), "{1}", strMessageCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsShowCode"), "{1}", IsShowCode.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsFontRed"), "{1}", IsFontRed.ToString))

            '入力チェック（必須）
            If Utility.IsNull(strFormTitle) Or Utility.IsNull(strDispTitle) Or Utility.IsNull(strMessageCode) Then
                ' This repeats the constructor's check so that bad input fails before any form is
                ' created.
                Throw New ArgumentNullException
            End If

            ' Using disposes the form once ShowDialog returns, and also when an exception leaves
            ' the block.
            Using cls As New FormC902(strFormTitle, strDispTitle, strMessageCode, strRep, IsShowCode, IsFontRed)

                ' The end entry is logged before the dialog opens, not after the user responds.
                log4.Info("終了")
                ' This call blocks until the form closes and then returns its DialogResult.
                Return cls.ShowDialog
            End Using
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function
#End Region

#End Region

#Region "変数宣言"

    ''' <summary>
    ''' The constructor fills these fields and frmC902_Load reads them.
    ''' </summary>
    Private m_strFormTitle As String = String.Empty       ' 取得用変数
    Private m_strDispTitle As String = String.Empty       ' 取得用変数
    Private m_strMessageCode As String = String.Empty       ' 取得用変数
    ''' <summary>
    ''' Stays Nothing when no replacements are given, and that Nothing is passed straight to
    ''' MessageFileManager.GetMessage.
    ''' </summary>
    Private m_strRep() As String = Nothing                  ' 取得用変数
    Private m_isShowCode As Boolean = False     ' 取得用変数
    Private m_isFontRed As Boolean = False      ' 取得用変数

#End Region

End Class
