''' <summary>
''' C700：保留判定理由選択画面
''' </summary>
Public Class FormC700
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    'メッセージコード
    Const cstERRORCODE1 As String = "C200-E006"

    '共通
    Const cstSHYOUSYO As String = "仕様書と相違あり"                                 '選択項目)仕様書と相違あり
    ''' <summary>
    ''' The checkbox handlers find the free-input checkboxes by comparing their Text with this
    ''' string, and the spec-mismatch checkbox by comparing with cstSHYOUSYO. So chkRiyu1_15 and
    ''' chkRiyu3_8 must carry exactly this label, and chkRiyu1_14 exactly cstSHYOUSYO.
    ''' </summary>
    Const cstJIYOUNYURYOKU As String = "自由入力"                                    '選択項目)自由入力
    Const cstNYURYOKU As String = "：保留判定理由選択"                               '保留判定理由選択画面タイトル
    ''' <summary>
    ''' Opening of the detailed spec-mismatch text. ShiYosyoSyori places the selected device names
    ''' between this and cstSHYOUSYOTOEND.
    ''' </summary>
    Const cstSHYOUSYOTOSTART As String = "仕様書と相違あり(相違する装置名："         '仕様書相違注釈
    Const cstSHYOUSYOTOEND As String = ")"                                           '仕様書相違注釈
    ''' <summary>
    ''' Separator between joined items. Because it is a single character, the builders remove a
    ''' trailing one with Length - 1.
    ''' </summary>
    Const cstNODE1 As String = "、"                                                  '区切り文字

    'メッセージ
    Const cstTITLE_ERROR As String = "障害発生"                                        'タイトル
    ''' <summary>
    ''' Error code passed to FormC901 when a DBException is caught. The next constant is used for
    ''' any other exception.
    ''' </summary>
    Const cstORACLE_ERROR_CODE As String = "C999-E001"                               'エラーコード(ORACLEエラー)
    Const cstOTHER_ERROR_CODE As String = "C999-E002"                                'エラーコード(他・エラー)

    Const cstLogTrace As String = "YES"

    ''' <summary>
    ''' Screen ID followed by the fixed title suffix. It is also the fallback error title for IDs
    ''' that do not start with H or K.
    ''' </summary>
    Private m_strFormCaption As String      '画面タイトル

    ''' <summary>
    ''' Reason text built by LengthCheckSyori. It is cleared and rebuilt on every checkbox or text
    ''' change and exposed through Horyu_riyu.
    ''' </summary>
    Private m_strHoryu_riyu As String = String.Empty   '保留判定理由

    ''' <summary>
    ''' Titles shown by FormC901. Their first four characters are logged as the destination screen
    ''' ID.
    ''' </summary>
    Private m_DB_ErrTitle As String = String.Empty      'DB_Errorメッセージ用タイトル
    Private m_EX_ErrTitle As String = String.Empty      'Ex_Errorメッセージ用タイトル

    ''' <summary>
    ''' 保留判定理由（取得用）
    ''' </summary>
    Public ReadOnly Property Horyu_riyu() As String
        Get
            ' Holds whatever LengthCheckSyori last built, already cut to the length limit.
            ' Pressing back does not clear it, so only DialogResult tells a confirmed reason from
            ' a discarded one.
            Return m_strHoryu_riyu
        End Get
    End Property

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="strGamenId">画面ID</param>
    Public Sub New(ByVal strGamenId As String)
        Try
            Call InitializeComponent()
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strGamenId"), "{1}", strGamenId))

            ' The caption is never empty because the suffix is always appended. That is why the
            ' one-character Substring below cannot fail, even for an empty ID.
            m_strFormCaption = strGamenId & cstNYURYOKU
            Me.Text = m_strFormCaption

            Dim GAMENID As String = Me.m_strFormCaption.Substring(0, 1)
            ' The first letter picks fixed error titles. ID "H100" gives "H097：通信エラー" and the log
            ' records "H097". ID "C300" falls to Case Else, and "C300" is logged.
            Select Case GAMENID
                Case "H"
                    m_DB_ErrTitle = "H097：通信エラー"
                    m_EX_ErrTitle = "H098：処理エラー"

                Case "K"
                    m_DB_ErrTitle = "K097：通信エラー"
                    m_EX_ErrTitle = "K098：処理エラー"
                Case Else
                    m_DB_ErrTitle = Me.m_strFormCaption
                    m_EX_ErrTitle = Me.m_strFormCaption
            End Select
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 画面起動時処理
    ''' </summary>
    ''' <param name="sender">シートイベントの送信元オブジェクト</param>
    ''' <param name="e">シートイベントのイベント引数</param>
    Private Sub FormC700_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            log4.Info("開始")

            Dim i As Integer
            ' Clears the 15 first-group checkboxes by looking them up by name in pnlRiyu1. The
            ' controls must therefore be named chkRiyu1_1 to chkRiyu1_15 and be direct children of
            ' that panel.
            For i = 1 To 15 Step 1
                CType(pnlRiyu1.Controls("chkRiyu1_" & i), ShadowCheckBox).Checked = False
            Next
            txtRiyu1.Text = ""
            txtRiyu1.Enabled = False
            txtRiyu1.BackColor = Color.LightCyan

            ' The spec-mismatch detail checkbox starts off and disabled. Only the chkRiyu1 handler
            ' enables it, when chkRiyu1_14 becomes checked.
            chkRiyu2_1.Checked = False
            chkRiyu2_1.Enabled = False

            ' The second-group checkboxes are disabled one by one here. That is why the chkRiyu1
            ' handler re-enables each of them individually, not just their panel.
            For i = 1 To 8 Step 1
                CType(pnlRiyu3.Controls("chkRiyu3_" & i), ShadowCheckBox).Checked = False
                CType(pnlRiyu3.Controls("chkRiyu3_" & i), ShadowCheckBox).Enabled = False
            Next
            txtRiyu3.Text = ""
            txtRiyu3.Enabled = False
            txtRiyu3.BackColor = Color.LightCyan

            ' Starts with no reason, dropping anything built by control changes before this point.
            m_strHoryu_riyu = String.Empty

        Catch ex As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Me.Close()
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
            Me.Close()
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 保留判定理由（原動機相違のおそれ等）チェック時の画面制御
    ''' </summary>
    ''' <param name="sender">シートイベントの送信元オブジェクト</param>
    ''' <param name="e">シートイベントのイベント引数</param>
    Private Sub chkRiyu1_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRiyu1_1.CheckedChanged, chkRiyu1_2.CheckedChanged, _
                                                                                                               chkRiyu1_3.CheckedChanged, chkRiyu1_4.CheckedChanged, _
                                                                                                               chkRiyu1_5.CheckedChanged, chkRiyu1_6.CheckedChanged, _
                                                                                                               chkRiyu1_7.CheckedChanged, chkRiyu1_8.CheckedChanged, _
                                                                                                               chkRiyu1_9.CheckedChanged, chkRiyu1_10.CheckedChanged, _
                                                                                                               chkRiyu1_11.CheckedChanged, chkRiyu1_12.CheckedChanged, _
                                                                                                               chkRiyu1_13.CheckedChanged, chkRiyu1_14.CheckedChanged, _
                                                                                                               chkRiyu1_15.CheckedChanged
        Try
            log4.Info("開始")
            If CType(sender, ShadowCheckBox).Text <> cstSHYOUSYO And _
               CType(sender, ShadowCheckBox).Text <> cstJIYOUNYURYOKU Then
                If CType(sender, ShadowCheckBox).Checked = True Then
                    CType(sender, ShadowCheckBox).Checked = True
                End If
            End If

            ' The block is chosen by the sender's label, but its state is read from chkRiyu1_14.
            ' That checkbox must therefore be the one labelled cstSHYOUSYO.
            If CType(sender, ShadowCheckBox).Text.Equals(cstSHYOUSYO) Then
                If chkRiyu1_14.Checked = True Then
                    ' Checking the mismatch reason forces the detail checkbox on. If that changes
                    ' its state, chkRiyu2_1_CheckedChanged also runs and rebuilds the reason.
                    chkRiyu2_1.Checked = True
                    chkRiyu2_1.Enabled = True
                    pnlRiyu3.Enabled = True
                    Dim IntCurrentIndex As Integer
                    For IntCurrentIndex = 1 To 8
                        CType(pnlRiyu3.Controls("chkRiyu3_" & IntCurrentIndex), ShadowCheckBox).Enabled = True
                    Next
                    If chkRiyu3_8.Checked = True Then
                        txtRiyu3.Enabled = True
                        txtRiyu3.BackColor = Me.BackColor
                    End If
                Else
                    ' On uncheck, chkRiyu2_1 and the device checkboxes keep their values and are
                    ' only disabled. LengthCheckSyori ignores them, because it calls ShiYosyoSyori
                    ' only while chkRiyu1_14 is checked.
                    chkRiyu2_1.Enabled = False
                    pnlRiyu3.Enabled = False
                    txtRiyu3.Enabled = False
                    txtRiyu3.BackColor = Color.LightCyan
                End If
            End If

            ' The free-text box follows chkRiyu1_15. A disabled box is painted LightCyan; an
            ' enabled one takes the form's background colour.
            If CType(sender, ShadowCheckBox).Text.Equals(cstJIYOUNYURYOKU) Then
                If chkRiyu1_15.Checked = True Then
                    txtRiyu1.Enabled = True
                    txtRiyu1.BackColor = Me.BackColor
                Else
                    txtRiyu1.Enabled = False
                    txtRiyu1.BackColor = Color.LightCyan
                End If
            End If

            ' Rebuilds the reason after every toggle, so m_strHoryu_riyu and the length warning
            ' stay current.
            Call LengthCheckSyori()
        Catch ex As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 画面に表示されている内容を文字列に連結します
    ''' </summary>
    Private Sub LengthCheckSyori()
        Try
            log4.Info("開始")

            ' Clears the old warning, so it disappears once the text is back within the limit.
            Me.lblMessage.Text = ""
            m_strHoryu_riyu = String.Empty
            '新規宣言
            Dim HoryuCharLength As Integer
            Dim SyoriCharCode As String = String.Empty
            Dim SyoriCharCodeRiyu1 As String = String.Empty
            Dim SyoriCharCodeRiyu2 As String = String.Empty
            Dim SyoriCharCodeRiyu3 As String = String.Empty
            Dim i As Integer
            ' Only items 1 to 13 are joined as plain labels; item 14 (spec mismatch) and item 15
            ' (free input) are appended after them, in that order. For example, items 2 and 5
            ' labelled A and B give "A、B、", which is trimmed to "A、B".
            For i = 1 To 13 Step 1
                Dim HoryuGemba1 As String = String.Empty
                If CType(Me.pnlRiyu1.Controls("chkRiyu1_" & i), ShadowCheckBox).Checked = True Then
                    HoryuGemba1 = HoryuGemba1 & CType(Me.pnlRiyu1.Controls("chkRiyu1_" & i), ShadowCheckBox).Text & cstNODE1
                End If
                SyoriCharCode = SyoriCharCode & HoryuGemba1
            Next
            If SyoriCharCode <> String.Empty Then
                SyoriCharCodeRiyu1 = SyoriCharCode.Substring(0, SyoriCharCode.Length - 1)
            End If
            Dim ShyousyoSyori As String = String.Empty
            ' ShiYosyoSyori never returns an empty string, so while chkRiyu1_14 is checked a
            ' mismatch text is always added, giving for example "A、B、仕様書と相違あり".
            If chkRiyu1_14.Checked = True Then
                ShyousyoSyori = ShiYosyoSyori()
                If ShyousyoSyori <> String.Empty Then
                    If SyoriCharCodeRiyu1 = String.Empty Then
                        SyoriCharCodeRiyu2 = SyoriCharCodeRiyu1 & ShyousyoSyori
                    Else
                        SyoriCharCodeRiyu2 = SyoriCharCodeRiyu1 & cstNODE1 & ShyousyoSyori
                    End If
                End If
            Else
                SyoriCharCodeRiyu2 = SyoriCharCodeRiyu1
            End If

            ' Free text comes last and is added only when non-empty. For example, "X" turns "A、B"
            ' into "A、B、X"; with no earlier items the text stands alone without a separator.
            If chkRiyu1_15.Checked = True Then
                If txtRiyu1.Enabled = True Then
                    If SyoriCharCodeRiyu2 = String.Empty Then
                        If txtRiyu1.Text <> String.Empty Then
                            SyoriCharCodeRiyu3 = SyoriCharCodeRiyu2 & txtRiyu1.Text
                        Else
                            SyoriCharCodeRiyu3 = SyoriCharCodeRiyu2
                        End If
                    Else
                        If txtRiyu1.Text <> String.Empty Then
                            SyoriCharCodeRiyu3 = SyoriCharCodeRiyu2 & cstNODE1 & txtRiyu1.Text
                        Else
                            SyoriCharCodeRiyu3 = SyoriCharCodeRiyu2
                        End If
                    End If
                End If
            Else
                SyoriCharCodeRiyu3 = SyoriCharCodeRiyu2
            End If
            '判定理由文字列長を取得
            HoryuCharLength = 0
            ' Length is measured with Utility.GetStringLength, while the truncation below counts
            ' Shift_JIS bytes.
            HoryuCharLength = Utility.GetStringLength(SyoriCharCodeRiyu3)

            ' Over the limit, the warning is shown and the stored reason is shortened rather than
            ' rejected, so confirming still returns a text.
            If HoryuCharLength > 160 Then
                Me.lblMessage.Text = MessageFileManager.GetMessage(cstERRORCODE1, Nothing)
                Me.lblMessage.Visible = True

                Dim ReturnStr As String
                ' Keeps the first 160 bytes of the Shift_JIS encoding; a 200-byte reason, for
                ' example, keeps bytes 0 to 159.
                Dim buf As Byte() = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(SyoriCharCodeRiyu3)
                ReturnStr = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(buf, 0, 160)
                ' When the decoded cut ends with Chr(0) or "・", decoding is redone over 159 bytes,
                ' one byte fewer.
                If ReturnStr.EndsWith(Chr(0)) Or ReturnStr.EndsWith("・") Then
                    ReturnStr = System.Text.Encoding.GetEncoding("Shift_JIS").GetString(buf, 0, 159)
                End If

                m_strHoryu_riyu = ReturnStr
            Else
                m_strHoryu_riyu = SyoriCharCodeRiyu3
            End If
        Catch ex As DBException
            ' Errors are rethrown so the event handler that called this method shows the error
            ' screen.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 「仕様書と相違あり」押下時の処理
    ''' </summary>
    Private Function ShiYosyoSyori() As String
        Dim XStrShiYosyo As String = String.Empty
        Try
            log4.Info("開始")

            '      【操作：「仕様書と相違あり」チェックOFF】
            '      保留判定理由欄に「仕様書と相違あり」を追記する

            If Me.chkRiyu2_1.Checked = False Then
                ' With the detail checkbox off, only the plain mismatch phrase is returned,
                ' without any device names.
                XStrShiYosyo = cstSHYOUSYO
                log4.Debug(Replace("戻り値={0}", "{0}", XStrShiYosyo))
                Return XStrShiYosyo
            End If

            ' With the detail checkbox on but no device or free-input item checked, the plain
            ' phrase is returned as well.
            If Me.chkRiyu3_1.Checked = False And _
               Me.chkRiyu3_2.Checked = False And _
               Me.chkRiyu3_3.Checked = False And _
               Me.chkRiyu3_4.Checked = False And _
               Me.chkRiyu3_5.Checked = False And _
               Me.chkRiyu3_6.Checked = False And _
               Me.chkRiyu3_7.Checked = False And _
               Me.chkRiyu3_8.Checked = False Then
                XStrShiYosyo = cstSHYOUSYO
                log4.Debug(Replace("戻り値={0}", "{0}", XStrShiYosyo))
                Return XStrShiYosyo
            End If

            Dim ShiYoSyoSrc As String = String.Empty
            Dim ShiYoSyoDst As String = String.Empty
            Dim SouiTaisyou As String = String.Empty

            ' Items 1 to 7 are device labels joined with the separator. Item 8 is the free-input
            ' choice, handled below.
            For intCurrentIndex As Integer = 1 To 7 Step 1
                SouiTaisyou = String.Empty
                If CType(Me.pnlRiyu3.Controls("chkRiyu3_" & intCurrentIndex), ShadowCheckBox).Checked = True Then
                    SouiTaisyou = SouiTaisyou & CType(Me.pnlRiyu3.Controls("chkRiyu3_" & intCurrentIndex), ShadowCheckBox).Text & cstNODE1
                End If
                ShiYoSyoSrc = ShiYoSyoSrc & SouiTaisyou
            Next
            If ShiYoSyoSrc <> String.Empty Then
                ShiYoSyoDst = ShiYoSyoSrc.Substring(0, ShiYoSyoSrc.Length - 1)
            End If

            '      【操作：「自由入力」チェックON】
            '      処理：自由入力テキストボックスに文字列を入力する
            '      保留判定理由欄に「仕様書と相違あり」を追記し、その後ろに自由入力テキストボックスの文字列を追記する
            If chkRiyu3_8.Checked = True Then
                ' Free text is appended only when chkRiyu3_8 is checked, its box is enabled and
                ' the text is non-empty; it takes a separator only if device names precede it.
                If txtRiyu3.Enabled = True Then
                    If ShiYoSyoDst = String.Empty Then
                        If txtRiyu3.Text <> String.Empty Then
                            ShiYoSyoDst &= txtRiyu3.Text
                        Else
                            ShiYoSyoDst = ShiYoSyoDst
                        End If
                    Else
                        If txtRiyu3.Text <> String.Empty Then
                            ShiYoSyoDst &= cstNODE1 & txtRiyu3.Text
                        Else
                            ShiYoSyoDst = ShiYoSyoDst
                        End If
                    End If
                End If
            Else
                ShiYoSyoDst = ShiYoSyoDst
            End If

            ' Item 2 labelled P plus free text Q gives "仕様書と相違あり(相違する装置名：P、Q)". Only item 8
            ' checked with empty text leaves nothing between the colon and the closing bracket.
            XStrShiYosyo = cstSHYOUSYOTOSTART & ShiYoSyoDst & cstSHYOUSYOTOEND
            log4.Debug(Replace("戻り値={0}", "{0}", XStrShiYosyo))
            Return XStrShiYosyo
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' 「仕様書と相違あり」押下時の処理
    ''' </summary>
    ''' <param name="sender">シートイベントの送信元オブジェクト</param>
    ''' <param name="e">シートイベントのイベント引数</param>
    Private Sub chkRiyu2_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRiyu2_1.CheckedChanged
        Try
            log4.Info("開始")

            '仕様書相違・「自由入力」チェックOFF 
            If chkRiyu2_1.Checked = False Then
                ' Turning the detail checkbox off disables the whole device panel and the
                ' free-text box, but their checks and text are kept.
                pnlRiyu3.Enabled = False
                txtRiyu3.Enabled = False
                txtRiyu3.BackColor = Color.LightCyan
            Else
                pnlRiyu3.Enabled = True
                ' Turning it back on re-enables the free-text box only if item 8 is still checked.
                If chkRiyu3_8.Checked = True Then
                    txtRiyu3.Enabled = True
                    txtRiyu3.BackColor = Me.BackColor
                End If
            End If

            ' Rebuilds the reason because ShiYosyoSyori's output depends on this checkbox.
            Call LengthCheckSyori()

        Catch ex As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 自由入力（原動機相違のおそれ等）イベント
    ''' </summary>
    ''' <param name="sender">シートイベントの送信元オブジェクト</param>
    ''' <param name="e">シートイベントのイベント引数</param>
    Private Sub txtRiyu1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRiyu1.TextChanged
        Try
            log4.Info("開始")

            ' Every keystroke rebuilds the whole reason and rechecks its length.
            Call LengthCheckSyori()

        Catch ex As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 自由入力（点検対象）イベント
    ''' </summary>
    ''' <param name="sender">シートイベントの送信元オブジェクト</param>
    ''' <param name="e">シートイベントのイベント引数</param>
    Private Sub txtRiyu3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRiyu3.TextChanged
        Try
            log4.Info("開始")

            ' The device free text reaches the reason only through ShiYosyoSyori. Typing therefore
            ' changes the result only while chkRiyu1_14, chkRiyu2_1 and chkRiyu3_8 are all
            ' checked.
            Call LengthCheckSyori()

        Catch ex As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 「戻る」クリック時の処理
    ''' </summary>
    ''' <param name="sender">シートイベントの送信元オブジェクト</param>
    ''' <param name="e">シートイベントのイベント引数</param>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Try
            log4.Info("開始")

            log4.Info("ボタン押下")
            ' Cancel result. The reason built so far is left in m_strHoryu_riyu.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

            Me.Close()
        Catch ex As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 「確定」クリック時の処理
    ''' </summary>
    ''' <param name="sender">シートイベントの送信元オブジェクト</param>
    ''' <param name="e">シートイベントのイベント引数</param>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            log4.Info("開始")

            log4.Info("ボタン押下")
            ' OK result. At this point Horyu_riyu holds the last built text, which may have been
            ' cut to 160 Shift_JIS bytes.
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Me.Close()
        Catch ex As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 保留判定理由（点検対象）チェック時の画面制御
    ''' </summary>
    ''' <param name="sender">シートイベントの送信元オブジェクト</param>
    ''' <param name="e">シートイベントのイベント引数</param>
    Private Sub chkRiyu3_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRiyu3_1.CheckedChanged, chkRiyu3_2.CheckedChanged, _
                                                                                                               chkRiyu3_3.CheckedChanged, chkRiyu3_4.CheckedChanged, _
                                                                                                               chkRiyu3_5.CheckedChanged, chkRiyu3_6.CheckedChanged, _
                                                                                                               chkRiyu3_7.CheckedChanged, chkRiyu3_8.CheckedChanged
        Try
            log4.Info("開始")

            'チェックON
            If CType(sender, ShadowCheckBox).Text.Equals(cstJIYOUNYURYOKU) = False Then
                If CType(sender, ShadowCheckBox).Checked = True Then
                    CType(sender, ShadowCheckBox).Checked = True
                End If
            End If

            ' Only the checkbox carrying the free-input label toggles the text box, and its state
            ' is read from chkRiyu3_8.
            If CType(sender, ShadowCheckBox).Text.Equals(cstJIYOUNYURYOKU) Then
                If chkRiyu3_8.Checked = True Then
                    txtRiyu3.Enabled = True
                    txtRiyu3.BackColor = Me.BackColor
                Else
                    txtRiyu3.Enabled = False
                    txtRiyu3.BackColor = Color.LightCyan
                End If
            End If

            ' Rebuilds so the device list in the reason follows each check.
            Call LengthCheckSyori()
        Catch ex As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)
        Finally
            log4.Info("終了")
        End Try
    End Sub

End Class
