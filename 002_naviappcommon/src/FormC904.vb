' Shows a modal two-button message dialog and returns which button the user pressed. The shared
' Show function checks the three required strings and builds the form through the private
' constructor, so callers can only get the dialog through Show. It shows the form modally inside a
' Using block and hands back its DialogResult. The constructor only copies its arguments into
' fields. The Load handler later reads those fields to fill in the caption, the message text, its
' colour and both button labels.
Imports log4net

Public NotInheritable Class FormC904

    ' ロガー
    Private Shared ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    '' 定数区分------------------------------------------------------------------------------------------------
    Const cstBUTTON1_0 As String = "受付１へ"
    ''' <summary>
    ''' cstBUTTON1_x label btnCancel and cstBUTTON2_x label btnOK, so the same "受付２へ" text can sit
    ''' on either button depending on the type codes.
    ''' </summary>
    Const cstBUTTON1_1 As String = "受付２へ"
    Const cstBUTTON2_0 As String = "受付２へ"
    Const cstBUTTON2_1 As String = "判定証読取画面へ"
    Const cstBUTTON2_2 As String = "事前入力画面へ"

    'ログレベル
    Private Const cstLogTrace As String = "YES"

    '-----------------------------------------------------------------------------------------------------------
    '変数区分
    Private m_strFormTitle As String = String.Empty
    ''' <summary>
    ''' These fields are written once in the constructor and read only in FormC904_Load, which runs
    ''' later when ShowDialog first displays the form.
    ''' </summary>
    Private m_strDispTitle As String = String.Empty
    Private m_strMessageCode As String = String.Empty
    Private m_strRep() As String = Nothing
    Private m_isShowCode As Boolean = False
    Private m_isFontRed As Boolean = False
    ''' <summary>
    ''' Button type codes: type 1 has two cases (0, anything else) and type 2 has three (0, 1,
    ''' anything else), so an unexpected value falls back to the last label instead of failing.
    ''' </summary>
    Private m_intButtonType1 As Integer = 0
    Private m_intButtonType2 As Integer = 0

    'コンストラクタ
    Private Sub New(ByVal strFormTitle As String, _
                    ByVal strDispTitle As String, _
                    ByVal strMessageCode As String, _
                    Optional ByVal strRep() As String = Nothing, _
                    Optional ByVal IsShowCode As Boolean = False, _
                    Optional ByVal IsFontRed As Boolean = False, _
                    Optional ByVal intButtonType1 As Integer = 0, _
                    Optional ByVal intButtonType2 As Integer = 0)
        Try
            log4.Info("開始")

            'トレースログ
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "strFormTitle") _
                                                   .Replace("{1}", strFormTitle))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "strDispTitle") _
                                                   .Replace("{1}", strDispTitle))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "strMessageCode") _
                                                   .Replace("{1}", strMessageCode))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "IsShowCode") _
                                                   .Replace("{1}", IsShowCode.ToString()))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "IsFontRed") _
                                                   .Replace("{1}", IsFontRed.ToString()))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "intButtonType1") _
                                                   .Replace("{1}", intButtonType1.ToString()))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "intButtonType2") _
                                                   .Replace("{1}", intButtonType2.ToString()))

            ' The three required strings are checked before InitializeComponent, so a bad call
            ' throws before any controls are created. Because Or is used rather than OrElse, every
            ' check runs even when the first one already fails.
            If Utility.IsNull(strFormTitle) = True _
              Or Utility.IsNull(strDispTitle) = True _
              Or Utility.IsNull(strMessageCode) = True _
              Then
                Throw New ArgumentNullException
            End If

            ' この呼び出しは、Windows フォーム デザイナで必要です。
            InitializeComponent()

            '変数の初期化
            m_strFormTitle = strFormTitle
            m_strDispTitle = strDispTitle
            m_strMessageCode = strMessageCode
            m_strRep = strRep
            m_isShowCode = IsShowCode
            m_isFontRed = IsFontRed
            m_intButtonType1 = intButtonType1
            m_intButtonType2 = intButtonType2

        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw oExcept

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally
            log4.Info("終了")
        End Try
    End Sub

    '-----------------------------------------------------------------------------
    '
    ' 機能      : OKボタン押下処理
    '
    ' 返り値    : 
    '
    '-----------------------------------------------------------------------------
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Try
            log4.Info("開始")

            'ログ
            log4.Info("ボタン押下")
            ' Setting DialogResult on a modally shown form already ends ShowDialog with this
            ' value, and Show returns it as OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw oExcept

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally
            log4.Info("終了")
        End Try
    End Sub

    '-----------------------------------------------------------------------------
    '
    ' 機能      : 戻るボタン押下処理
    '
    ' 返り値    : 
    '
    '-----------------------------------------------------------------------------
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Try
            log4.Info("開始")

            'ログ
            log4.Info("ボタン押下")
            ' Cancel is also what ShowDialog reports if the user closes the window from the title
            ' bar instead of pressing this button.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw oExcept

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally
            log4.Info("終了")
        End Try
    End Sub

    '-----------------------------------------------------------------------------
    '
    ' 機能      : フォームロード時の処理
    '
    ' 返り値    :
    '
    '-----------------------------------------------------------------------------
    Private Sub FormC904_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Fills the controls from the stored fields. The message body comes from
        ' MessageFileManager.GetMessage with m_strRep as the replacement values. When m_isShowCode
        ' is set, the code is appended on a new line in parentheses: for example, code "E001"
        ' turns "text" into "text" + CRLF + "(E001)". The colour is always set explicitly, red or
        ' black, so the designer default never applies.
        Try
            log4.Info("開始")

            'フォームタイトル
            Me.Text = m_strFormTitle

            'メッセージタイトル取得 
            Me.lblDispTitle.Text = m_strDispTitle

            'メッセージ取得
            Me.lblMessage.Text = MessageFileManager.GetMessage(m_strMessageCode, m_strRep)

            'メッセージコードを表示するか？
            If (m_isShowCode = True) Then
                'メッセージコード追記
                Me.lblMessage.Text = Me.lblMessage.Text + vbCrLf + "(" + m_strMessageCode + ")"
            End If

            'フォントを赤にするか？
            If m_isFontRed = True Then
                'フォントを赤へ
                Me.lblMessage.ForeColor = System.Drawing.Color.Red
            Else
                'フォントを黒へ
                Me.lblMessage.ForeColor = System.Drawing.Color.Black
            End If

            'ボタンテキストを設定する
            'ボタン１
            If m_intButtonType1 = 0 Then
                ' For example, intButtonType1 = 0 labels the cancel button "受付１へ", while 1, 5 or
                ' -1 all label it "受付２へ".
                Me.btnCancel.Text = cstBUTTON1_0
            Else
                Me.btnCancel.Text = cstBUTTON1_1
            End If

            'ボタン２
            If m_intButtonType2 = 0 Then
                ' For example, intButtonType2 = 0 gives "受付２へ", 1 gives "判定証読取画面へ", and any other
                ' value such as 2 or -1 gives "事前入力画面へ".
                Me.btnOK.Text = cstBUTTON2_0
            ElseIf m_intButtonType2 = 1 Then
                Me.btnOK.Text = cstBUTTON2_1
            Else
                Me.btnOK.Text = cstBUTTON2_2
            End If

        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw oExcept

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally
            log4.Info("終了")
        End Try
    End Sub
    '-----------------------------------------------------------------------------
    '
    ' 機能      : Leader用共通メッセージ画面
    '
    '-----------------------------------------------------------------------------
    Public Shared Function Show(ByVal strFormTitle As String, _
                                ByVal strDispTitle As String, _
                                ByVal strMessageCode As String, _
                                Optional ByVal strRep() As String = Nothing, _
                                Optional ByVal IsShowCode As Boolean = False, _
                                Optional ByVal IsFontRed As Boolean = False, _
                                Optional ByVal intButtonType1 As Integer = 0, _
                                Optional ByVal intButtonType2 As Integer = 0 _
                                ) As DialogResult

        ' result has no initial value. Every exception path rethrows, so the Return below is
        ' reached only after ShowDialog has assigned it.
        Dim result As Windows.Forms.DialogResult

        Try
            log4.Info("開始")

            'トレースログ
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "strFormTitle") _
                                                   .Replace("{1}", strFormTitle))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "strDispTitle") _
                                                   .Replace("{1}", strDispTitle))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "strMessageCode") _
                                                   .Replace("{1}", strMessageCode))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "IsShowCode") _
                                                   .Replace("{1}", IsShowCode.ToString()))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "IsFontRed") _
                                                   .Replace("{1}", IsFontRed.ToString()))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "intButtonType1") _
                                                   .Replace("{1}", intButtonType1.ToString()))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "intButtonType2") _
                                                   .Replace("{1}", intButtonType2.ToString()))

            ' The same null checks as in the constructor are done here first, so an invalid call
            ' is logged under Show before any form object exists.
            If Utility.IsNull(strFormTitle) = True _
               Or Utility.IsNull(strDispTitle) = True _
               Or Utility.IsNull(strMessageCode) = True _
               Then
                Throw New ArgumentNullException()
            End If


            ' A form shown with ShowDialog is not disposed when it closes, so the Using block
            ' disposes it once the dialog returns. Exceptions from the constructor or the Load
            ' handler surface here and are logged a second time before being rethrown.
            Using f As New FormC904(strFormTitle, strDispTitle, strMessageCode, strRep, IsShowCode, IsFontRed, intButtonType1, intButtonType2)
                result = f.ShowDialog()
            End Using

        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw oExcept

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally
            log4.Info("終了")
        End Try

        ' The value is OK from btnOK, or Cancel from btnCancel or the window's close box.
        Return result

    End Function

End Class
