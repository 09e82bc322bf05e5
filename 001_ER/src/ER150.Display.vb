' Runs the second page of a two-page entry form. It switches the panels and paging buttons,
' formats numeric code boxes, and locks or unlocks controls in matching colours. It also reacts to
' edits of vehicle-name codes, names, inspection-kind radios and chassis numbers. When a name-code
' box loses focus, its text is formatted and looked up in the pre-entry master. Unless the kodoka
' check stops it, the paired box in shameiTexts is then filled and locked, or opened for free text
' when the code is 999, and typing 999 starts the same routine at once through TextChanged. Both
' two-argument lock helpers end in the three-argument setEnableControl, which for combo boxes
' rebinds data from the tables kept in htbDropDownCmbDts under each combo's name, while the fields
' intPage and kodokaNumCheckError decide which page shows and whether focus is moved.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports navi_app.common

Partial Public Class ER150
    Inherits BaseForm

    ''' <summary> ダンプメニュー一覧 </summary>
    ''' <remarks></remarks>
    Private Enum DakokuCd
        ''' <summary>
        ''' Values come in numbered bands, such as 11 to 17, 21 to 24 and 91 to 97, with 1 and 99
        ''' standing alone; numbers in the gaps, such as 18 to 20 or 98, have no member.
        ''' </summary>
        One = 1
        Eleven = 11
        Twelve = 12
        Thirteen = 13
        Fourteen = 14
        Fifteen = 15
        Sixteen = 16
        Seventeen = 17
        TwentyOne = 21
        TwentyTwo = 22
        TwentyThree = 23
        TwentyFour = 24
        ThirtyOne = 31
        ThirtyTwo = 32
        ThirtyThree = 33
        ThirtyFour = 34
        FortyOne = 41
        FortyTwo = 42
        FortyThree = 43
        FortyFour = 44
        FortyFive = 45
        FortySix = 46
        FortySeven = 47
        FortyEight = 48
        FiftyOne = 51
        FiftyTwo = 52
        FiftyThree = 53
        FiftyFour = 54
        FiftyFive = 55
        FiftySix = 56
        FiftySeven = 57
        SixtyOne = 61
        SixtyTwo = 62
        SixtyThree = 63
        SixtyFour = 64
        SixtyFive = 65
        SixtySix = 66
        SeventyOne = 71
        SeventyTwo = 72
        SeventyThree = 73
        SeventyFour = 74
        SeventyFive = 75
        EightyOne = 81
        EightyTwo = 82
        EightyThree = 83
        EightyFour = 84
        NinetyOne = 91
        NinetyTwo = 92
        NinetyThree = 93
        NinetyFour = 94
        NinetyFive = 95
        NinetySix = 96
        NinetySeven = 97
        NinetyNine = 99
    End Enum

    ''' <summary> ボタン一覧 </summary>
    ''' <remarks></remarks>
    Private Enum ButtonCd
        ''' <summary>
        ''' Only One is given a value, so the rest count up from it: Two is 2 and Twelve is 12.
        ''' </summary>
        One = 1
        Two
        Three
        Four
        Five
        Six
        Seven
        Eight
        Nine
        Ten
        Eleven
        Twelve
    End Enum

    ''' <summary> 型式一覧 </summary>
    ''' <remarks></remarks>
    Private Enum KatashikiCd
        ''' <summary>
        ''' Starts at zero, unlike the other enums here, so Three is 3.
        ''' </summary>
        Zero = 0
        One
        Two
        Three
    End Enum

    ''' <summary> 
    ''' ＮＲ有無
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum NRUmu
        ''' <summary>
        ''' Two members only, with Two implicitly equal to 2.
        ''' </summary>
        One = 1
        Two
    End Enum

    ''' <summary>
    ''' ページの表示
    ''' </summary>
    ''' <param name="kodokaNumCheckError">小動番号のチェックエラー発生状況(True:エラー発生、False:エラー未発生)</param>
    Private Sub dispPanel(ByVal kodokaNumCheckError As Boolean)

        ' Only pages 1 and 2 are handled; any other intPage leaves every panel as it was.
        Select Case Me.intPage
            Case 1
                pnlPage1.Visible = True
                pnlPage2Top.Visible = False
                pnlPage2Bottom.Visible = False
                lblPage.Text = Me.intPage & "／" & 2

                ' Focus moves only when no kodoka error is pending, so a control holding that
                ' error keeps the caret; on page 1 it goes to whichever inspection-kind radio is
                ' checked, and to neither if none is.
                If Not kodokaNumCheckError Then
                    If rdoKeninShu1.Checked Then
                        rdoKeninShu1.Focus()
                    ElseIf rdoKeninShu2.Checked Then
                        rdoKeninShu2.Focus()
                    End If
                End If
            ' Page 2 shows its top and bottom panels together and starts input at the eighth
            ' name-code box.
            Case 2
                pnlPage1.Visible = False
                pnlPage2Top.Visible = True
                pnlPage2Bottom.Visible = True
                lblPage.Text = Me.intPage & "／" & 2

                If Not kodokaNumCheckError Then
                    txtShameiCd8.Focus()
                End If
        End Select

        ' Both buttons are enabled first and then narrowed, so page 1 loses Previous, page 2 loses
        ' Next, and any other page keeps both usable.
        btnPrevious.Enabled = True
        btnNext.Enabled = True

        If intPage.Equals(1) Then
            btnPrevious.Enabled = False
            btnNext.Enabled = True
        ElseIf intPage.Equals(2) Then
            btnPrevious.Enabled = True
            btnNext.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' 数値項目のﾌｫｰﾏｯﾄ
    ''' </summary>
    ''' <param name="ctrl">対象コントロール</param>
    ''' <remarks></remarks>
    Private Sub numericFormat(ByVal ctrl As System.Windows.Forms.Control)

        ' Tagのプロパティより編集書式を設定
        Dim formatString As String = "0"

        ' Tagのプロパティよりコントロール項目情報を取得
        Dim controlKinds As Integer = CInt(ctrl.Tag)

        '未入力または数値以外が入力されていれば処理しない
        If String.IsNullOrEmpty(ctrl.Text) Or Not IsNumeric(ctrl.Text) Then
            ' Empty or non-numeric text returns before any formatting, so an entry such as "ab"
            ' stays exactly as typed.
            Exit Sub
        End If

        ' The list is every seventh tag from 8 to 99 (8, 15, 22 … 99). These tags are
        ' padded to three digits, so "7" becomes "007" and "-5" becomes "-005". Longer values are
        ' not cut: "1234" stays "1234".
        If controlKinds = 8 _
         Or controlKinds = 15 _
        Or controlKinds = 22 _
         Or controlKinds = 29 _
         Or controlKinds = 36 _
         Or controlKinds = 43 _
         Or controlKinds = 50 _
         Or controlKinds = 57 _
         Or controlKinds = 64 _
         Or controlKinds = 71 _
         Or controlKinds = 78 _
         Or controlKinds = 85 _
         Or controlKinds = 92 _
         Or controlKinds = 99 Then
            'Tag=8,22,29,36,43,50,57,64,71,78,85,92,15,99の場合
            formatString = "000"
        End If

        ' Formatting a Decimal with no decimal places gives a whole number: with tag 1, "12.4"
        ' becomes "12"; with tag 8, "7" becomes "007".
        ctrl.Text = Format(CDec(ctrl.Text), formatString)
        Dim val() As String = Split(ctrl.Text, ".")

        ' With no "." in the formatted text, Split returns one piece and the method ends here.
        If val.Length = 1 Then
            Exit Sub
        End If

        If ctrl.Text.Equals(formatString) Then
            ctrl.Text = CStr(CInt(ctrl.Text)) & ctrl.Text.TrimStart(CChar("0"))
            Exit Sub
        End If

        If CInt(val(0)) = 0 And Not ctrl.Text.Contains("-") Then

            ctrl.Text = CStr(CInt(val(0))) & ctrl.Text.TrimStart(CChar("0"))
        Else
            ctrl.Text = ctrl.Text.TrimStart(CChar("0"))
        End If

    End Sub

    ''' <summary>
    ''' コントロール入力可否(背景色を通常色にする)
    ''' </summary>
    ''' <param name="ctrl">True:入力可能 False:入力不可</param>
    ''' <remarks></remarks>
    Private Sub setEnableControl(ByVal ctrl As Control, ByVal enabled As Boolean)

        ' Enabled controls get the normal input colour and disabled ones the output colour; the
        ' work itself is done by the three-argument overload.
        If enabled Then
            setEnableControl(ctrl, enabled, clsConst.COLORS.CTRL_INPUT_BACKCOLOR)
        Else
            setEnableControl(ctrl, enabled, clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR)
        End If

    End Sub

    ''' <summary>
    ''' コントロール入力可否(背景色を小動色にする)
    ''' </summary>
    ''' <param name="ctrl">True:入力可能 False:入力不可</param>
    ''' <remarks></remarks>
    Private Sub setEnableControlForKodoka(ByVal ctrl As Control, ByVal enabled As Boolean)

        ' Same as setEnableControl except that an enabled control gets the kodoka colour, the same
        ' colour txtShameiCd_Leave gives a name box opened for code 999.
        If enabled Then
            setEnableControl(ctrl, enabled, clsConst.COLORS.CTRL_KODOKA_BACKCOLOR)
        Else
            setEnableControl(ctrl, enabled, clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR)
        End If

    End Sub

    ''' <summary>
    ''' コントロール入力可否
    ''' </summary>
    ''' <param name="ctrl">True:入力可能 False:入力不可</param>
    ''' <remarks></remarks>
    Private Sub setEnableControl(ByVal ctrl As Control, ByVal enabled As Boolean, ByVal color As System.Drawing.Color)

        '入力可能、不可
        ctrl.Enabled = enabled

        ' DataGridView
        Dim dgv As DataGridView _
            = TryCast(ctrl, DataGridView)

        ' A DataGridView is coloured through its default row style so that its cells change, while
        ' any other control takes the colour on BackColor; only non-grid controls can reach the
        ' combo-box step.
        If (dgv Is Nothing) Then

            '背景色
            ctrl.BackColor = color

            'コンボボックスなら
            If TypeOf (ctrl) Is System.Windows.Forms.ComboBox Then cahngeDropDownStyle(DirectCast(ctrl, ComboBox), enabled)

        Else
            dgv.RowsDefaultCellStyle.BackColor = color
        End If


    End Sub

    ''' <summary>
    ''' コンボボックスのドロップダウンスタイル変更
    ''' </summary>
    ''' <param name="ctrl">該当コンボボックスコントロール</param>
    ''' <param name="enabled">編集状態</param>
    ''' <remarks></remarks>
    Private Sub cahngeDropDownStyle(ByVal ctrl As System.Windows.Forms.ComboBox, ByVal enabled As Boolean)

        'マスタの種類によって、バインドする条件および表示項目を変更する必要がある
        If CInt(ctrl.Tag) = 95 _
            Or CInt(ctrl.Tag) = 98 _
            Or CInt(ctrl.Tag) = 101 _
            Or CInt(ctrl.Tag) = 104 Then

            'タイヤマスタ
            Dim val As InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable _
                = DirectCast(htbDropDownCmbDts(ctrl.Name), InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable)

            ' When the table stored under this combo's name is Nothing, the combo keeps its style,
            ' items and text. The text is saved first because replacing DataSource resets what the
            ' combo shows.
            If val IsNot Nothing Then

                'コントロールに設定する値を退避
                Dim targetValue As String = ctrl.Text

                'ドロップダウンスタイルを変更する
                If enabled Then

                    ' Enabled, the combo lists the tyre-size rows by their Value1 column and still
                    ' accepts typed text; with no ValueMember set, SelectedValue is the bound row
                    ' view rather than a code.
                    ctrl.DropDownStyle = ComboBoxStyle.DropDown
                    ctrl.DataSource = val
                    ctrl.DisplayMember = val.Value1Column.ColumnName
                Else
                    ' Disabled, the list shrinks to a blank entry plus the saved text, because a
                    ' DropDownList combo can show only text that is one of its items; setting Text
                    ' afterwards selects that item.
                    ctrl.DropDownStyle = ComboBoxStyle.DropDownList
                    ctrl.DataSource = New String() {String.Empty, targetValue}

                End If

                'コントロールにデータを再設定する
                ctrl.Text = targetValue

            End If

        Else
            'イニット前マスタ
            Dim val As InitPreEntryMasterDs.InitPreEntryMasterDataTable _
                = DirectCast(htbDropDownCmbDts(ctrl.Name), InitPreEntryMasterDs.InitPreEntryMasterDataTable)

            ' Every tag other than the four tyre tags falls to the pre-entry master table, fetched
            ' the same way by control name.
            If val IsNot Nothing Then

                'コントロールに設定する値を退避
                Dim targetValue As String = ctrl.Text

                'ドロップダウンスタイルを変更する
                If enabled Then

                    ctrl.DropDownStyle = ComboBoxStyle.DropDown
                    ctrl.DataSource = val
                    ctrl.DisplayMember = val.Value1Column.ColumnName
                    ' Unlike the tyre branch, the value member is the Cd column, so SelectedValue
                    ' yields the master code while the list shows Value1.
                    ctrl.ValueMember = val.CdColumn.ColumnName

                Else
                    ctrl.DropDownStyle = ComboBoxStyle.DropDownList
                    ctrl.DataSource = New String() {String.Empty, targetValue}

                End If

                'コントロールにデータを再設定する
                ctrl.Text = targetValue

            End If

        End If

    End Sub

    ''' <summary>
    ''' 車名コード項目にフォーカスが外れた際のイベントを定義
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub txtShameiCd_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles _
            txtShameiCd8.Leave, _
            txtShameiCd7.Leave, _
            txtShameiCd6.Leave, _
            txtShameiCd5.Leave, _
            txtShameiCd4.Leave, _
            txtShameiCd3.Leave, _
            txtShameiCd2.Leave, _
            txtShameiCd1.Leave, _
            txtShameiCd9.Leave, _
            txtShameiCd10.Leave, _
            txtShameiCd11.Leave, _
            txtShameiCd12.Leave, _
            txtShameiCd13.Leave, _
            txtShameiCd14.Leave

        Try
            Dim selectedCtrl As Control = CType(sender, Control)
            '数値項目のチェック
            numericFormat(selectedCtrl)

            'コードから名称を取得
            Dim val As String = InitPreEntryMaster.GetValue1(InitPreEntryMasterKbn.Shamei, selectedCtrl.Text)

            '小動番号未チェックの場合は、小動番号チェックを行って、
            '小動番号チェックエラーの場合は、後続の処理を行わないこと
            If Not Me.kodokaNumCheckError AndAlso Not Me.kodokaNum_Check(selectedCtrl) Then

                'フラグをfalse
                Me.kodokaNumCheckError = False

                ' The rest is skipped only when no kodoka error was flagged before and
                ' kodokaNum_Check rejects this box; with an error already flagged, the check is
                ' not run again and processing goes on.
                Exit Sub

            End If

            '処理対象のコントロール名を取得
            Dim ctrlName As String = "txtShameiCd"

            'インデックス番号を求める
            Dim index As Integer = CInt(selectedCtrl.Name.Substring(ctrlName.Length, selectedCtrl.Name.Length - ctrlName.Length)) - 1

            ' index is the number after "txtShameiCd" minus one, so txtShameiCd8 maps to
            ' shameiTexts(7); the name lookup in val was already done before the kodoka check.
            If Not String.IsNullOrEmpty(selectedCtrl.Text) Then

                If Not String.IsNullOrEmpty(val) Then

                    'コードが999の場合
                    If selectedCtrl.Text = "999" Then

                        ' The Enabled guard opens the name box only once, seeded with the master
                        ' name; while it stays open, later calls, including those from
                        ' TextChanged, leave the typed name alone.
                        If Not Me.shameiTexts(index).Enabled Then

                            'コードが入力可能ではない時
                            Me.shameiTexts(index).Enabled = True
                            Me.shameiTexts(index).BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR '小動色
                            Me.shameiTexts(index).Text = val

                            Me.shameiTexts(index).Focus()

                        End If

                    Else
                        ' Any other known code locks the name box and shows the master name, so
                        ' the name follows the code.
                        Me.shameiTexts(index).Enabled = False
                        Me.shameiTexts(index).BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR
                        Me.shameiTexts(index).Text = val

                    End If

                Else

                    'メッセージ表示（無効なコード）
                    MessageManager.DispMessage("W108D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(13))
                    ' Focus returns to the code box so the unknown code can be corrected, and the
                    ' name box is cleared and locked so no earlier name remains.
                    selectedCtrl.Focus()

                    Me.shameiTexts(index).Enabled = False
                    Me.shameiTexts(index).Clear()
                    Me.shameiTexts(index).BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR

                End If

            Else
                ' Clearing the code also clears and locks its name box.
                Me.shameiTexts(index).Enabled = False
                Me.shameiTexts(index).Clear()
                Me.shameiTexts(index).BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR
            End If

        Catch ex As Exception
            ' An exception from formatting, lookup or the index parse is shown through
            ' clsCommon.DispSystemErrorMessage instead of leaving the event handler.
            clsCommon.DispSystemErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' 検車種ラジオボタンのチェック状態が変わった際のイベントを定義
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub rdoKeninShu_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
        rdoKeninShu1.CheckedChanged, rdoKeninShu2.CheckedChanged

        Try
            Dim selectedCtrl As Control = CType(sender, Control)
            Dim selectedRdo As RadioButton = TryCast(sender, RadioButton)
            '処理対象のコントロール名を取得
            Dim ctrlName As String = "rdoKeninShu"

            'インデックス番号を求める
            Dim index As Integer = CInt(selectedCtrl.Name.Substring(ctrlName.Length, selectedCtrl.Name.Length - ctrlName.Length))

            ' index is the radio's own number with no offset, so rdoKeninShu1 gives 1 and is
            ' compared with the KeninShu members directly.
            If selectedRdo IsNot Nothing Then

                ' CheckedChanged also fires for the radio being cleared; only the one that became
                ' checked repaints, so the colours are set once per switch.
                If selectedRdo.Checked Then

                    rdoKeninShu1.ForeColor = Color.Black
                    rdoKeninShu2.ForeColor = Color.Black

                    ' Both radios are reset to black first, so at most one ends blue; an index
                    ' matching neither KeninShu member leaves both black.
                    Select Case index

                        Case KeninShu.NRTaikyaku
                            rdoKeninShu1.ForeColor = Color.Blue

                        Case KeninShu.Kensya
                            rdoKeninShu2.ForeColor = Color.Blue

                    End Select

                End If
            End If

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' 申送り記事　入力時にシフトを押さなくても、改行にならないようにする
    ''' </summary>
    Private Sub txtMoushiokuri_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtMoushiokuri.KeyPress
        Try
            ' Setting Handled drops carriage-return and line-feed key characters, so Enter adds no
            ' line break while other keys pass through.
            If e.KeyChar = vbCr Or e.KeyChar = vbLf Or e.KeyChar = vbCrLf Then
                e.Handled = True
            End If
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 駄国コンボボックスインデックスチェンジ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cmbDakoku_SelectedIndexChanged(sender As Object, e As EventArgs) Handles _
        cmbShadaiNoCd.SelectedIndexChanged

        Try
            ' An empty selection or "国" clears the label; any other prefix is copied to it.
            Select Case cmbShadaiNoCd.Text
                Case String.Empty, "国"
                    lblShadaiNoCd.Text = String.Empty
                Case Else
                    lblShadaiNoCd.Text = cmbShadaiNoCd.Text
            End Select

            ' The chassis number is checked again against the new prefix, so a number typed
            ' earlier is not left unchecked after a prefix change; a non-empty message ID marks an
            ' error and sends focus to the number box.
            Dim errorMsgId As String = clsCommon.CheckShadaiNo(cmbShadaiNoCd.Text, txtShadaiNo.Text)
            If errorMsgId <> String.Empty Then
                MessageManager.DispMessage(errorMsgId)
                txtShadaiNo.Focus()
            End If

        Catch ex As Exception

            clsCommon.DispSystemErrorMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' 車台番号　入力値のチェック
    ''' </summary>
    Private Sub txtShadaiNo_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtShadaiNo.Validating
        Try
            ' Same check as on a prefix change: clsCommon.CheckShadaiNo returns a message ID,
            ' empty when the pair passes.
            Dim errorMsgId As String = clsCommon.CheckShadaiNo(cmbShadaiNoCd.Text, txtShadaiNo.Text)
            If errorMsgId <> String.Empty Then
                MessageManager.DispMessage(errorMsgId)
                ' Cancelling keeps focus in the chassis-number box until the number passes.
                e.Cancel = True
            End If

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 必須管理 車名コード項目にフォーカスが外れた際のイベント(共通処理に移動）
    ''' </summary>
    ''' <remarks>Leave呼出は入力値のチェックにてキャンセルされた場合に駄目みたいだったので使用しない</remarks>
    Private Sub txtShameiCd_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
        txtShameiCd8.TextChanged, _
        txtShameiCd7.TextChanged, _
        txtShameiCd6.TextChanged, _
        txtShameiCd5.TextChanged, _
        txtShameiCd4.TextChanged, _
        txtShameiCd3.TextChanged, _
        txtShameiCd2.TextChanged, _
        txtShameiCd1.TextChanged, _
        txtShameiCd9.TextChanged, _
        txtShameiCd10.TextChanged, _
        txtShameiCd11.TextChanged, _
        txtShameiCd12.TextChanged, _
        txtShameiCd13.TextChanged, _
        txtShameiCd14.TextChanged
        Try
            ' Only the text "999" runs the Leave routine early, so the free-name box opens as soon
            ' as 999 is typed, without waiting for focus to leave; other codes are handled on
            ' Leave alone.
            If CType(sender, Control).Text = "999" Then
                txtShameiCd_Leave(sender, e)
            End If

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 必須管理 車名コード項目にフォーカスが外れた際のイベント
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub txtShameiCd_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles _
        txtShamei8.Validating, _
        txtShamei7.Validating, _
            txtShamei6.Validating, _
            txtShamei5.Validating, _
            txtShamei4.Validating, _
            txtShamei3.Validating, _
            txtShamei2.Validating, _
            txtShamei1.Validating, _
            txtShamei9.Validating, _
            txtShamei10.Validating, _
            txtShamei11.Validating, _
            txtShamei12.Validating, _
            txtShamei13.Validating, _
            txtShamei14.Validating
        Try
            Dim selectedCtrl As Control = CType(sender, Control)
            '車名名称
            If Utility.GetStringLength(selectedCtrl.Text) > 40 Then
                ' A name longer than 40 by Utility.GetStringLength is refused, focus stays in the
                ' box and the later checks are skipped.
                MessageManager.DispMessage("W117D")
                e.Cancel = True
                Exit Sub
            End If

            '入力値チェック
            If tabCheck(selectedCtrl) Then
                ' ban_Check runs only when tabCheck returns True.
                ban_Check(selectedCtrl)
            End If
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' テーブル構造と同値のワークテーブルを返却する（簡易実装）
    ''' </summary>
    ''' <returns>テーブル定義を保持するDataTableオブジェクト</returns>
    Private Shared Function GetWorkDataTable() As DataTable

        ' The column count is read from drKeninReqRowData at call time, so the table matches the
        ' number of fields that row holds then.
        Dim ret As New DataTable()

        ' 列の名称と順を一致させないといけないので別途生成する処理を用意したのですが、
        ' SQLから抽出エリアを変更することで、該当列は抽出しないため列の数はそろう結果となります。
        For idx As Integer = 0 To drKeninReqRowData.ItemArray.Length - 1

            ' Columns are named by position with the default String type: a row of three items
            ' gives col0, col1 and col2.
            ret.Columns.Add("col" + idx.ToString())

        Next

        ' The returned table has columns only and no rows.
        Return ret

    End Function

End Class
