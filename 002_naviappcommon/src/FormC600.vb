' Runs a modal input dialog that builds a stamp code from a prefix label, a target string typed or
' entered on a digit keypad, and a suffix label, for either the chassis-number mode (1) or the
' engine-model mode. The constructor fixes the mode, caption and error-dialog titles. Load seeds
' the controls from the three public properties and reads the area and branch rows once. Area
' check boxes then fill up to 25 branch boxes, and a checked branch box supplies the prefix and
' suffix. OK checks the characters and the Shift_JIS byte total, and only then copies the screen
' values back into the properties for the caller.
Imports log4net

Public Class FormC600

#Region "内外部仕様"
    'アウトライン参照

#End Region

#Region "定数宣言"

    'エラーコード
    '(2013/09/05)車台番号や原動機型式の入力値チェックを追加
    Private Const cstErrorCode1 As String = "C200-E104"      '入力されたデータに誤りがあります。（半角英数以外）
    ''' <summary>
    ''' btnOK shows this code when the Shift_JIS byte total of prefix, target and suffix reaches the
    ''' limit for the current mode.
    ''' </summary>
    Private Const cstErrorCode2 As String = "C510-E001"      '移管された車台番号の桁数を超えています

    '項目名
    Private Const cstShadaiNo As String = "車台番号"
    Private Const cstTaisyou As String = "原動機型式"
    Private Const cstDakokuNyuryoku As String = "職権打刻コード入力"

    'エラーメッセージの定数変更
    '2013.08.20
    Private Const cstTITLE_ERROR As String = "障害発生"
    ''' <summary>
    ''' Both handlers pass this code to FormC901 when a DBException is caught; cstOTHER_ERROR_CODE
    ''' is passed for any other exception.
    ''' </summary>
    Private Const cstORACLE_ERROR_CODE As String = "C999-E001"
    Private Const cstOTHER_ERROR_CODE As String = "C999-E002"


#If DEBUG Then
    Private Const cstLogTrace As String = "YES"
#Else
    Private Const cstLogTrace As String = "YES"
#End If

#End Region

#Region "クラス変数"

    ''' <summary>
    ''' The logger is keyed by the declaring type, so every entry from this form goes to the
    ''' FormC600 logger.
    ''' </summary>
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' The constructor builds this caption and Load applies it. Its first character also selects
    ''' the error titles. It always holds the fixed suffix text, so Substring(0, 4) on the titles
    ''' derived from it stays within range.
    ''' </summary>
    Private m_strFormCaption As String = String.Empty

    ''' <summary>
    ''' The caller's value is shown in the text box at Load and replaced only by a successful OK.
    ''' After Cancel or Exit, the property still returns whatever the caller set.
    ''' </summary>
    Private m_strDakokuTaisyou As String = String.Empty

    Public Property DakokuTaisyou() As String
        Get
            Return m_strDakokuTaisyou
        End Get
        Set(ByVal value As String)
            m_strDakokuTaisyou = value
        End Set
    End Property


    ''' <summary>
    ''' Prefix and suffix strings follow the same contract as DakokuTaisyou: Load shows them and
    ''' only OK writes back the label contents.
    ''' </summary>
    Private m_strDakoku_1 As String = String.Empty
    Private m_strDakoku_2 As String = String.Empty

    Public Property Dakoku_1() As String
        Get
            Return m_strDakoku_1
        End Get
        Set(ByVal value As String)
            m_strDakoku_1 = value
        End Set
    End Property

    Public Property Dakoku_2() As String
        Get
            Return m_strDakoku_2
        End Get
        Set(ByVal value As String)
            m_strDakoku_2 = value
        End Set
    End Property

    ''' <summary>
    ''' This is used once, by getDakokuCode during Load, which closes it and sets the field to
    ''' Nothing afterwards.
    ''' </summary>
    Private m_dbAccess As DBAccess

    ''' <summary>
    ''' A value of 1 selects chassis-number handling. The constructor and the character check in
    ''' btnOK treat any other value like 2. Load and the byte-length checks act only on exactly 1 or
    ''' 2.
    ''' </summary>
    Private m_intGamenModo As Integer

    ''' <summary>
    ''' Holds the rows AREA_ID, SIKYOKU and DAKOKUMOJI, ordered by area and sequence. Load and the
    ''' area-box handler read it, and it stays Nothing if the query fails.
    ''' </summary>
    Private m_dtDakokuCode As DataTable

    ''' <summary>
    ''' These titles are passed to FormC901 and, through their first four characters, logged as the
    ''' target screen ID.
    ''' </summary>
    Private m_DB_ErrTitle As String = String.Empty
    Private m_EX_ErrTitle As String = String.Empty

#End Region

#Region "コンストラクタ"

    ''' <summary>
    ''' Any exception raised here is logged and rethrown, so the caller gets no form instance.
    ''' </summary>
    Public Sub New(ByVal dbAccess As DBAccess, ByVal strGamenId As String, ByVal intGamenModo As Integer)

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", _
                NameOf(strGamenId)), "{1}", strGamenId))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", _
            NameOf(intGamenModo)), "{1}", intGamenModo.ToString))

            'この呼び出しは、Windows フォーム デザイナーで必要です。
            InitializeComponent()
            m_dbAccess = dbAccess

            ' Example: strGamenId "H100" with mode 1 gives "H100：車台番号職権打刻コード入力". Its first
            ' character "H" then selects "H097：通信エラー" and "H098：処理エラー" as titles.
            If intGamenModo = 1 Then
                m_strFormCaption = strGamenId + "：車台番号職権打刻コード入力"
            Else
                m_strFormCaption = strGamenId + "：原動機型式職権打刻コード入力"
            End If

            m_intGamenModo = intGamenModo

            'ボタン押下時のエラーメッセージタイトル設定
            If m_strFormCaption.Substring(0, 1) = "H" Then
                'KJ
                m_DB_ErrTitle = "H097：通信エラー"
                m_EX_ErrTitle = "H098：処理エラー"
            ElseIf m_strFormCaption.Substring(0, 1) = "K" Then
                'NK
                m_DB_ErrTitle = "K097：通信エラー"
                m_EX_ErrTitle = "K098：処理エラー"
            Else
                'NK以外は前回同様の動き
                m_DB_ErrTitle = m_strFormCaption
                m_EX_ErrTitle = m_strFormCaption
            End If

        Catch dbEx As DBException
            log4.Fatal("エクセプション", dbEx)
            Throw dbEx
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub

#End Region

#Region "画面イベント処理"

    ''' <summary>
    ''' Load runs the configuration in a fixed order: caption, mode label, seeded values, the DB
    ''' read, and then the Tag of chkKuniSelect. If any step fails, an error dialog is shown and the
    ''' form closes itself.
    ''' </summary>
    Private Sub FormC600_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Try
            log4.Info("開始")

            Me.Text = m_strFormCaption

            If m_intGamenModo = 1 Then
                lblDakokuTaisyou.Text = cstShadaiNo
                ' A length of 19 matches the cap applied by the keypad handler, so typed input and
                ' keypad input share the same limit in this mode.
                txtDakokuTaisyouData.MaxLength = 19

            End If

            ' These are separate tests rather than Else. A mode other than 1 or 2 leaves the label
            ' and MaxLength as the designer set them, which also disables the keypad's append
            ' branches.
            If m_intGamenModo = 2 Then
                lblDakokuTaisyou.Text = cstTaisyou
                txtDakokuTaisyouData.MaxLength = 16

            End If

            lblDakoku1.Text = m_strDakoku_1

            txtDakokuTaisyouData.Text = m_strDakokuTaisyou

            lblDakoku2.Text = m_strDakoku_2

            ' This must finish before the loop below and before any area box is checked, because
            ' both read m_dtDakokuCode.
            getDakokuCode()

            If Not IsNothing(m_dtDakokuCode) Then
                For Each objDataRow As DataRow In m_dtDakokuCode.Rows
                    '国インデックス取得
                    If objDataRow("AREA_ID").ToString.Equals("0") Then
                        If Not objDataRow("DAKOKUMOJI") Is Nothing AndAlso Not IsDBNull(objDataRow("DAKOKUMOJI")) Then
                            chkKuniSelect.Tag = objDataRow("DAKOKUMOJI").ToString
                        End If

                    End If

                Next

            End If

        Catch dbEx As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)

            log4.Fatal("エクセプション", dbEx)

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
    ''' Only the displayed values are cleared. The properties, DialogResult and the check-box states
    ''' are left as they are, so a later OK validates whatever is typed or selected next.
    ''' </summary>
    Private Sub btnCancle_Click(sender As System.Object, e As System.EventArgs) Handles btnCancle.Click
        Try
            log4.Info("開始")
            log4.Info("ボタン押下")
            Me.lblDakoku1.Text = String.Empty
            Me.txtDakokuTaisyouData.Text = String.Empty
            Me.lblDakoku2.Text = String.Empty
            Me.lblMessage.Text = String.Empty
        Catch dbEx As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", dbEx)

        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)

        Finally
            log4.Info("終了")

        End Try
    End Sub

    ''' <summary>
    ''' The button caption is parsed as an integer, so a non-numeric caption raises an exception
    ''' that is shown as a processing error. The digit is appended only while the text is shorter
    ''' than the mode's limit. Example: in chassis mode a 19th digit is accepted at length 18, and
    ''' further presses are ignored at length 19.
    ''' </summary>
    Private Sub btnSuuti1_Click(sender As Object, e As System.EventArgs) Handles btnSuuti0.Click, btnSuuti1.Click, btnSuuti2.Click, btnSuuti3.Click, btnSuuti4.Click, btnSuuti5.Click, btnSuuti6.Click, btnSuuti7.Click, btnSuuti8.Click, btnSuuti9.Click
        Try
            log4.Info("開始")

            log4.Info("ボタン押下")


            Dim intValue As Integer = CType(CType(sender, ShadowButton).Text, Integer)
            If lblDakokuTaisyou.Text.Equals(cstShadaiNo) And txtDakokuTaisyouData.Text.Length < 19 Then

                Select Case intValue
                    Case 0
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 1
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 2
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 3
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 4
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 5
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 6
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 7
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 8
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 9
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                End Select

            End If


            ' Only one of the two label tests can match, so at most one digit is appended per
            ' press. A value outside 0–9 matches no Case and adds nothing.
            If lblDakokuTaisyou.Text.Equals(cstTaisyou) And txtDakokuTaisyouData.Text.Length < 16 Then

                Select Case intValue
                    Case 0
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 1
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 2
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 3
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 4
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 5
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 6
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 7
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 8
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                    Case 9
                        txtDakokuTaisyouData.Text += CType(sender, ShadowButton).Text
                End Select

            End If

            ' Any pending OK error message is cleared once the input changes.
            Me.lblMessage.Text = String.Empty
        Catch dbEx As DBException

            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", dbEx)

        Catch ex As Exception

            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)

        Finally
            log4.Info("終了")

        End Try
    End Sub

    ''' <summary>
    ''' Full-width letters and digits are converted to half-width when the box validates. The
    ''' converted text is what the character and Shift_JIS byte checks in btnOK see.
    ''' </summary>
    Private Sub txtDakokuTaisyouData_Validated(sender As System.Object, e As System.EventArgs) Handles txtDakokuTaisyouData.Validated
        log4.Info("開始")
        txtDakokuTaisyouData.Text = Utility.CnvWideAlphaNumToNarrow(txtDakokuTaisyouData.Text)
        log4.Info("終了")
    End Sub

    ''' <summary>
    ''' Clearing the area boxes comes before the prefix is set on purpose. Unchecking a checked area
    ''' box unchecks the branch boxes, and their handler blanks lblDakoku1. Setting the prefix last
    ''' keeps the Tag value. If the Tag is Nothing, lblDakoku1 is left untouched.
    ''' </summary>
    Private Sub chkKuniSelect_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkKuniSelect.CheckedChanged
        Try
            log4.Info("開始")


            Me.lblDakoku2.Text = String.Empty
            Me.lblMessage.Text = String.Empty

            rbbHokkaidou.Checked = False
            rbbTohoku.Checked = False
            rbbKantou.Checked = False
            rbbHokurikuSinetsu.Checked = False
            rbbCyuubu.Checked = False
            rbbKinki.Checked = False
            rbbCyuugoku.Checked = False
            rbbSikoku.Checked = False
            rbbKyuusyuu.Checked = False
            rbbOkinawa.Checked = False


            '国インデックス取得
            If Not IsNothing(chkKuniSelect.Tag) Then
                If chkKuniSelect.Checked Then
                    lblDakoku1.Text = chkKuniSelect.Tag.ToString
                Else
                    lblDakoku1.Text = String.Empty

                End If

            End If

        Catch dbEx As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", dbEx)

        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)

        Finally
            log4.Info("終了")

        End Try
    End Sub

    ''' <summary>
    ''' The area boxes behave as one exclusive group, matched by caption text. Unchecking the others
    ''' re-enters this handler for each of them, and those calls hide the branch boxes. The checked
    ''' sender then repopulates the boxes afterwards, so its branches are what remain. Two area
    ''' boxes with the same caption would not uncheck each other.
    ''' </summary>
    Private Sub rbbHokkaidou_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbbHokkaidou.CheckedChanged, rbbTohoku.CheckedChanged, rbbKantou.CheckedChanged, rbbHokurikuSinetsu.CheckedChanged, rbbCyuubu.CheckedChanged, rbbKinki.CheckedChanged, rbbCyuugoku.CheckedChanged, rbbSikoku.CheckedChanged, rbbKyuusyuu.CheckedChanged, rbbOkinawa.CheckedChanged
        Try
            log4.Info("開始")

            If CType(sender, ShadowCheckBox).Checked Then
                If CType(sender, ShadowCheckBox).Text <> rbbHokkaidou.Text Then
                    rbbHokkaidou.Checked = False
                End If
                If CType(sender, ShadowCheckBox).Text <> rbbTohoku.Text Then
                    rbbTohoku.Checked = False
                End If
                If CType(sender, ShadowCheckBox).Text <> rbbKantou.Text Then
                    rbbKantou.Checked = False
                End If
                If CType(sender, ShadowCheckBox).Text <> rbbHokurikuSinetsu.Text Then
                    rbbHokurikuSinetsu.Checked = False

                End If

                If CType(sender, ShadowCheckBox).Text <> rbbCyuubu.Text Then
                    rbbCyuubu.Checked = False

                End If

                If CType(sender, ShadowCheckBox).Text <> rbbKinki.Text Then
                    rbbKinki.Checked = False
                End If
                If CType(sender, ShadowCheckBox).Text <> rbbCyuugoku.Text Then
                    rbbCyuugoku.Checked = False

                End If

                If CType(sender, ShadowCheckBox).Text <> rbbSikoku.Text Then
                    rbbSikoku.Checked = False

                End If

                If CType(sender, ShadowCheckBox).Text <> rbbKyuusyuu.Text Then
                    rbbKyuusyuu.Checked = False
                End If
                If CType(sender, ShadowCheckBox).Text <> rbbOkinawa.Text Then
                    rbbOkinawa.Checked = False
                End If

            End If

            '属する支局
            'eria(エリア)
            Dim intCount As Integer = 0
            If Not IsNothing(m_dtDakokuCode) Then
                For Each objDataRow As DataRow In m_dtDakokuCode.Rows

                    ' The sender's Tag is compared with AREA_ID, so every area box needs a Tag.
                    ' Each match fills the next branch box in query order. Example: three matching
                    ' rows fill boxes 1 to 3. A 26th match finds no chkSikyoku26, so the cast
                    ' yields Nothing and the handler shows the processing error.
                    If objDataRow("AREA_ID").ToString.Equals(CType(sender, ShadowCheckBox).Tag.ToString) Then
                        intCount += 1
                        CType(txtboxSikyoku.Controls.Item("chkSikyoku" & intCount), ShadowCheckBox).Text = objDataRow("SIKYOKU").ToString
                        ' With the LEFT JOIN, a branch row without a code match has null text and
                        ' prefix. ToString renders these as empty strings.
                        CType(txtboxSikyoku.Controls.Item("chkSikyoku" & intCount), ShadowCheckBox).Tag = objDataRow("DAKOKUMOJI").ToString
                        CType(txtboxSikyoku.Controls.Item("chkSikyoku" & intCount), ShadowCheckBox).Visible = True
                        CType(txtboxSikyoku.Controls.Item("chkSikyoku" & intCount), ShadowCheckBox).TextAlign = ContentAlignment.MiddleCenter

                    End If
                Next

                ' Boxes past the last match are blanked and hidden. With three matches, boxes 4 to
                ' 25 are hidden, and with no matches all 25 are hidden.
                For intcnt As Integer = intCount + 1 To 25
                    CType(txtboxSikyoku.Controls.Item("chkSikyoku" & intcnt), ShadowCheckBox).Text = String.Empty
                    CType(txtboxSikyoku.Controls.Item("chkSikyoku" & intcnt), ShadowCheckBox).Tag = String.Empty
                    CType(txtboxSikyoku.Controls.Item("chkSikyoku" & intcnt), ShadowCheckBox).Visible = False

                Next


            End If

            ' Unchecking every branch box fires their handler for any box that was checked, which
            ' clears lblDakoku1 and lblDakoku2. A new area choice therefore never keeps an old
            ' branch's prefix.
            For intcnt1 As Integer = 1 To 25
                CType(txtboxSikyoku.Controls.Item("chkSikyoku" & intcnt1), ShadowCheckBox).Checked = False
            Next

            ' When the sender was unchecked, all branch boxes are hidden, so branch boxes are
            ' visible only while an area box is checked.
            If Not CType(sender, ShadowCheckBox).Checked Then
                For intcnt1 As Integer = 1 To 25
                    CType(txtboxSikyoku.Controls.Item("chkSikyoku" & intcnt1), ShadowCheckBox).Visible = False
                Next
            End If

            Me.lblMessage.Text = String.Empty
        Catch dbEx As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", dbEx)

        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)

        Finally
            log4.Info("終了")

        End Try
    End Sub

    ''' <summary>
    ''' Returning Cancel leaves the three properties with the values the caller supplied.
    ''' </summary>
    Private Sub btnExit_Click(sender As Object, e As System.EventArgs) Handles btnExit.Click
        Try
            log4.Info("開始")
            log4.Info("ボタン押下")
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch dbEx As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", dbEx)

        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)

        Finally
            log4.Info("終了")

        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order: characters first, then the byte total. Each failure shows its
    ''' message and leaves the dialog open without touching the properties.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        Try
            log4.Info("開始")

            log4.Info("ボタン押下")

            '(2013/07/19)2次運用 車台番号や原動機型式の入力値チェックを追加
            Dim isCheckResult As Boolean = False

            ' Chassis mode uses CheckString and every other mode uses IsHankakuEiSu with True.
            ' Either way, a False result stops here with cstErrorCode1.
            If m_intGamenModo = 1 Then
                '車台番号の場合、 入力チェックを行う
                '半角英数以外（制御文字が使えない事が出来るか）
                isCheckResult = Utility.CheckString(Me.txtDakokuTaisyouData.Text)
            Else
                '原動機型式の場合、半角英数字以外の文字が含まれていないかチェックする（制御文字認めず）
                isCheckResult = Utility.IsHankakuEiSu(Me.txtDakokuTaisyouData.Text, True)
            End If

            If Not isCheckResult Then
                Me.lblMessage.Text = MessageFileManager.GetMessage(cstErrorCode1, Nothing)
                Me.lblMessage.Visible = True
                Exit Sub
            End If
            '(2013/09/05)車台番号や原動機型式の入力値チェックを追加END


            '移管された車台番号の桁数を超えているかのチェック
            '車台番号移行時に、入力値の文字数
            '（車台番号＋先頭文字＋末尾文字）の合計を、24文字までに制御されてる。

            Dim tmpDakoku1ByteCount As Integer = 0
            Dim tmpShadaiNoByteCount As Integer = 0
            Dim tmpDakoku2ByteCount As Integer = 0

            ' In Shift_JIS, half-width letters and digits count one byte each and full-width
            ' characters count two. The limit is therefore measured in bytes, not characters.
            tmpDakoku1ByteCount = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(lblDakoku1.Text)
            tmpShadaiNoByteCount = tmpShadaiNoByteCount + System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(txtDakokuTaisyouData.Text)
            tmpDakoku2ByteCount = tmpDakoku2ByteCount + System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(lblDakoku2.Text)

            '車台の場合
            If m_intGamenModo = 1 AndAlso (tmpDakoku1ByteCount + tmpShadaiNoByteCount + tmpDakoku2ByteCount) >= 24 Then

                Me.lblMessage.Text = MessageFileManager.GetMessage(cstErrorCode2, Nothing)
                Me.lblMessage.Visible = True
                Exit Sub

            End If

            '原付の場合
            If m_intGamenModo = 2 AndAlso (tmpDakoku1ByteCount + tmpShadaiNoByteCount + tmpDakoku2ByteCount) >= 21 Then

                Me.lblMessage.Text = MessageFileManager.GetMessage(cstErrorCode2, Nothing)
                Me.lblMessage.Visible = True
                Exit Sub

            End If


            ' The properties are updated only here, after both checks pass, and before
            ' DialogResult OK is set and the form closes.
            m_strDakokuTaisyou = txtDakokuTaisyouData.Text
            m_strDakoku_1 = lblDakoku1.Text
            m_strDakoku_2 = lblDakoku2.Text
            Me.DialogResult = Windows.Forms.DialogResult.OK


            Me.Close()

        Catch dbEx As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", dbEx)

        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)

        Finally
            log4.Info("終了")

        End Try
    End Sub

    ''' <summary>
    ''' The branch boxes form one exclusive group, matched by caption text, and hidden boxes with
    ''' empty captions are unchecked too. Unchecking another box re-enters this handler, which
    ''' blanks both labels. The outer call then sets them afterwards, so the final labels come from
    ''' the sender.
    ''' </summary>
    Private Sub chkSikyoku1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSikyoku1.CheckedChanged, chkSikyoku2.CheckedChanged, chkSikyoku3.CheckedChanged, chkSikyoku4.CheckedChanged, chkSikyoku5.CheckedChanged, chkSikyoku6.CheckedChanged, chkSikyoku7.CheckedChanged, chkSikyoku8.CheckedChanged, chkSikyoku9.CheckedChanged, chkSikyoku10.CheckedChanged, chkSikyoku11.CheckedChanged, chkSikyoku12.CheckedChanged, chkSikyoku13.CheckedChanged, chkSikyoku14.CheckedChanged, chkSikyoku15.CheckedChanged, chkSikyoku16.CheckedChanged, chkSikyoku17.CheckedChanged, chkSikyoku18.CheckedChanged, chkSikyoku19.CheckedChanged, chkSikyoku20.CheckedChanged, chkSikyoku21.CheckedChanged, chkSikyoku22.CheckedChanged, chkSikyoku23.CheckedChanged, chkSikyoku24.CheckedChanged, chkSikyoku25.CheckedChanged
        Try
            log4.Info("開始")


            If CType(sender, ShadowCheckBox).Checked Then
                For intcnt As Integer = 1 To 25
                    If CType(sender, ShadowCheckBox).Text <> CType(txtboxSikyoku.Controls.Item("chkSikyoku" & intcnt), ShadowCheckBox).Text Then
                        CType(txtboxSikyoku.Controls.Item("chkSikyoku" & intcnt), ShadowCheckBox).Checked = False
                    End If

                Next

            End If

            If CType(sender, ShadowCheckBox).Checked Then
                ' The same Tag goes into both the prefix and the suffix, replacing any prefix set
                ' by chkKuniSelect.
                lblDakoku1.Text = CType(sender, ShadowCheckBox).Tag.ToString
                lblDakoku2.Text = CType(sender, ShadowCheckBox).Tag.ToString
            Else
                lblDakoku1.Text = String.Empty
                lblDakoku2.Text = String.Empty

            End If


            Me.lblMessage.Text = String.Empty
        Catch dbEx As DBException
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_DB_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_DB_ErrTitle, "通信エラー", cstORACLE_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", dbEx)

        Catch ex As Exception
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", m_EX_ErrTitle.Substring(0, 4)))
            FormC901.Show(m_EX_ErrTitle, "処理エラー", cstOTHER_ERROR_CODE, Nothing, False, False)
            log4.Fatal("エクセプション", ex)

        Finally
            log4.Info("終了")

        End Try
    End Sub

#End Region

#Region "内部処理"

    '============================
    ' 機能：打刻者情報：打刻コード情報取得
    ' 機能説明：打刻対象のコード情報を取得する
    '============================
    Private Sub getDakokuCode()

        ' The M_SHIKYOKU rows are LEFT JOINed to M_CODE, so each branch appears even without a
        ' code row. Ordering by AREA_ID and then SEQ_ID fixes the order of the branch boxes.
        Dim sb As New System.Text.StringBuilder
        Dim dt As New DataTable
        Dim intAllCount As Long = 0


        Try

            log4.Info("開始")


            m_dbAccess.Open()

            sb.AppendLine(" SELECT")
            sb.AppendLine("  A.AREA_ID,")
            sb.AppendLine("  B.LIST_TEXT AS SIKYOKU,")
            sb.AppendLine("  B.SUB_TEXT1 AS DAKOKUMOJI")
            sb.AppendLine(" FROM ")
            sb.AppendLine(" M_SHIKYOKU A")
            sb.AppendLine(" LEFT JOIN M_CODE B ")
            sb.AppendLine(" ON A.GROUP_ID = B.GROUP_ID")
            sb.AppendLine(" AND A.LIST_CODE = B.LIST_CODE")
            sb.AppendLine(" ORDER BY A.AREA_ID ASC, B.SEQ_ID ASC")


            dt = m_dbAccess.ExecRTbl(sb.ToString)

            ' The table is stored only after the query returns. On failure the field keeps its
            ' previous value and the exception goes up to Load's handlers.
            m_dtDakokuCode = dt

        Catch dbEx As DBException
            log4.Fatal("エクセプション", dbEx)
            Throw dbEx

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally

            ' The connection is closed and the reference dropped whether or not the query
            ' succeeds. The form keeps no DB access afterwards, so this read works only once per
            ' instance.
            If Not IsNothing(m_dbAccess) Then
                m_dbAccess.Close()
            End If
            m_dbAccess = Nothing

            log4.Info("終了")

        End Try
    End Sub

#End Region

End Class
