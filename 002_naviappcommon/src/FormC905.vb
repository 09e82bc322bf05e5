''' <summary>
''' Shows a modal message dialog that has a window title, a display title and a message looked up by
''' code, and reports how it was dismissed. Outside code cannot call the private constructor, so it
''' reaches the form through the shared Show function. Show checks the arguments and builds the
''' form, which stores them in fields. Show then calls ShowDialog, and the form's Load handler turns
''' those fields into label text and colour. The OK button ends the modal loop, and the Using block
''' disposes the form once ShowDialog returns.
''' </summary>
Public NotInheritable Class FormC905

    Private Const cstLogTrace As String = "YES"                             '遷移ログ
    ''' <summary>
    ''' One logger is named after the declaring type and shared by every instance and by the shared
    ''' Show function.
    ''' </summary>
    Private Shared log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType)

    Private m_strFormTitle As String = String.Empty
    Private m_strDispTitle As String = String.Empty
    Private m_strMessageCode As String = String.Empty
    ''' <summary>
    ''' Passed unchanged to MessageFileManager.GetMessage at load time and may stay Nothing.
    ''' </summary>
    Private m_strRep() As String = Nothing
    Private m_isShowCode As Boolean = False
    Private m_isFontRed As Boolean = False
    '/*==========================================================================*/
    ''' <summary>
    ''' コンストラクタ(New)
    ''' </summary>
    ''' <param name="strFormTitle">タイトルバー(必須)</param>
    ''' <param name="strDispTitle">表示タイトル(必須)</param>
    ''' <param name="strMessageCode">メッセージコード(必須)</param>
    ''' <remarks></remarks>
    Private Sub New(strFormTitle As String, strDispTitle As String, strMessageCode As String, Optional ByVal strRep() As String = Nothing, Optional ByVal IsShowCode As Boolean = False, Optional ByVal IsFontRed As Boolean = False)
        Try
            log4.Info("開始")
            ' Each Replace pair fills the template, so strFormTitle "Info" logs "パラメータ
            ' strFormTitle=Info".
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strFormTitle"), "{1}", strFormTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strDispTitle"), "{1}", strDispTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strMessageCode"), "{1}", strMessageCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsShowCode"), "{1}", IsShowCode.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsFontRed"), "{1}", IsFontRed.ToString))

            ' VB Or evaluates all three checks. If any is flagged, ArgumentNullException is thrown
            ' before InitializeComponent, so no controls are created. The trailing Or False
            ' changes nothing.
            If (Utility.IsNull(strFormTitle) Or _
                Utility.IsNull(strDispTitle) Or _
                Utility.IsNull(strMessageCode) Or _
                 False) Then

                Throw New ArgumentNullException

            End If

            InitializeComponent()   ' ユーザ固有の初期化を行ってください。
            ' These fields are only stored here. Load reads them once ShowDialog displays the
            ' form, so they must be set before the dialog is shown.
            m_strFormTitle = strFormTitle
            m_strDispTitle = strDispTitle
            m_strMessageCode = strMessageCode
            m_strRep = strRep
            m_isShowCode = IsShowCode
            m_isFontRed = IsFontRed
        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub

    '/*==========================================================================*/
    ''' <summary>
    ''' 確認ボタンクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            log4.Info("開始")
            log4.Info("ボタン押下")
            ' OK becomes the value that ShowDialog returns inside Show.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub

    '/*==========================================================================*/
    ''' <summary>
    ''' フォームロード処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmC905_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            log4.Info("開始")

            Text = m_strFormTitle
            lblDispTitle.Text = m_strDispTitle
            ' The message text is resolved from the stored code, with m_strRep passed along for
            ' substitution.
            lblMessage.Text = MessageFileManager.GetMessage(m_strMessageCode, m_strRep)
            If m_isShowCode Then
                ' For example, with code "E001" the label ends with a new line followed by
                ' "(E001)".
                lblMessage.Text &= vbNewLine & "(" & m_strMessageCode & ")"
            End If
            ' Both branches set the colour explicitly, so the label never keeps a designer colour.
            If m_isFontRed Then
                lblMessage.ForeColor = Color.Red
            Else
                lblMessage.ForeColor = Color.Black
            End If

        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub

    '/*==========================================================================*/
    ''' <summary>
    ''' データ取得時に行うダイアログ表示関数
    ''' </summary>
    ''' <param name="strFormTitle">ウィンドウのタイトル(必須)</param>
    ''' <param name="strDispTitle">表示タイトル(必須)</param>
    ''' <param name="strMessageCode">メッセージコード(必須)</param>
    ''' <returns>ダイアログ応答結果(「OK」固定)</returns>
    ''' <remarks></remarks>
    Public Shared Function Show(strFormTitle As String, _
                                strDispTitle As String, _
                                strMessageCode As String, Optional ByVal strRep() As String = Nothing, Optional ByVal IsShowCode As Boolean = False, Optional ByVal IsFontRed As Boolean = False) As DialogResult

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strFormTitle"), "{1}", strFormTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strDispTitle"), "{1}", strDispTitle))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strMessageCode"), "{1}", strMessageCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsShowCode"), "{1}", IsShowCode.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "IsFontRed"), "{1}", IsFontRed.ToString))

            ' This repeats the constructor's check, so bad arguments fail here before any form
            ' object is allocated.
            If (Utility.IsNull(strFormTitle) Or _
                Utility.IsNull(strDispTitle) Or _
                Utility.IsNull(strMessageCode) Or _
                 False) Then

                Throw New ArgumentNullException

            End If

            ' Closing a form shown with ShowDialog does not dispose it, so the Using block frees
            ' it once the dialog returns, even when an exception occurs.
            Using frmView As New navi_app.common.FormC905(strFormTitle, strDispTitle, strMessageCode, strRep, IsShowCode, IsFontRed)

                ' Show returns whatever ShowDialog yields. The OK button gives OK, and any other
                ' way of closing the dialog gives the result that path sets.
                Return frmView.ShowDialog()
            End Using

        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Function

End Class
