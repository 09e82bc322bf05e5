' Checks and normalises what the user enters on form ER130, and starts its recalculations.
' KeyPress handlers filter single keystrokes, using the control's Tag to pick byte limits and
' allowed characters. Leave handlers then validate the whole text for tabs, half-width characters,
' regex patterns, numeric ranges and decimal places, showing a warning and returning focus on
' failure. Tag is also the index into MsgText, rangeFrom and rangeTo, so each control's Tag must
' match its entries there. kodokaNum_Check does the range checking, sets the shared
' kodokaNumCheckError field and reformats valid text; other Leave handlers call the calculation
' routines that Re_Calc runs together.
Imports System.Text.RegularExpressions

Partial Public Class ER130
    Inherits BaseForm

#Region "値チェック(LostFocus)"
    ''' <summary>
    ''' 文字列のバイト数チェック
    ''' </summary>
    Private Sub byteCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress, cmbNenryoShurui.KeyPress,
        txtAddress.KeyPress, txtShamei.KeyPress, txtShataiKeijo.KeyPress
        ' Runs on every keystroke in the listed text fields, and the Tag chooses which byte limit
        ' applies. A single character whose clsCommon.LenB is above 1 is treated as double-byte.
        Try
            Dim targetCtrl As Control = CType(sender, Control)
            ' CInt throws if a control's Tag is not numeric. The Catch then shows a system error,
            ' and that keystroke passes through unfiltered.
            Dim targetCtrlTag As Integer = CInt(targetCtrl.Tag)

            '上限の1バイト手前の場合、全角文字は入力不可
            If (targetCtrlTag = 9 And clsCommon.LenB(targetCtrl.Text) = 39) _
                Or (targetCtrlTag = 10 And clsCommon.LenB(targetCtrl.Text) = 59) _
                Or (targetCtrlTag = 13 And clsCommon.LenB(targetCtrl.Text) = 39) _
                Or (targetCtrlTag = 22 And clsCommon.LenB(targetCtrl.Text) = 39) _
                Or (targetCtrlTag = 29 And clsCommon.LenB(targetCtrl.Text) = 19) Then
                ' Worked example: tag 9 allows 40 bytes. With 39 bytes already used, a double-byte
                ' character would make 41, so it is replaced with an empty character; a
                ' single-byte one makes 40 and passes. Tags 10 and 29 test 59 and 19 here, which
                ' sit one below their limits only when addressByteValue is 60 and
                ' nenryoShuruiByteValue is 20.
                If clsCommon.LenB(CType(e.KeyChar, String)) > 1 Then
                    e.KeyChar = String.Empty
                End If
            End If

            'byte数を超えた場合、入力不可
            If (targetCtrlTag = 9 And clsCommon.LenB(targetCtrl.Text) >= 40) _
                Or (targetCtrlTag = 10 And clsCommon.LenB(targetCtrl.Text) >= addressByteValue) _
                Or (targetCtrlTag = 13 And clsCommon.LenB(targetCtrl.Text) >= 40) _
                Or (targetCtrlTag = 22 And clsCommon.LenB(targetCtrl.Text) >= 40) _
                Or (targetCtrlTag = 29 And clsCommon.LenB(targetCtrl.Text) >= nenryoShuruiByteValue) Then
                ' Once the limit is reached, every key except Backspace is swallowed, so the user
                ' can still delete. The test is >=, so text already over the limit also accepts
                ' only Backspace.
                If CType(e.KeyChar, String) <> vbBack Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 数値項目の入力文字制限
    ''' </summary>
    Private Sub numSet(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSohaikiryo.KeyPress, txtShataiKeijoCd.KeyPress,
        txtShameiCd.KeyPress, txtKnidaiH.KeyPress, txtKnidaiW.KeyPress, txtKCalOffset.KeyPress, txtKoffset.KeyPress, txtKnidaiL.KeyPress,
        txtTrailerZencho.KeyPress, txtZenko.KeyPress, txtZempuku.KeyPress, txtCalWheelbase.KeyPress, txtNidaiH.KeyPress, txtNidaiW.KeyPress,
        txtWheelbase_R2_3.KeyPress, txtWheelbase_R1_2.KeyPress, txtRiyaOverHang_Nidai.KeyPress, txtWheelbase.KeyPress, txtRiyaOverHang.KeyPress,
        txtWheelbase_F1_2.KeyPress, txtCalOffset.KeyPress, txtOffset.KeyPress, txtNidaiL.KeyPress, txtZencho.KeyPress,
        txtNenryoTank4.KeyPress, txtNenryoTank3.KeyPress, txtNenryoTank2.KeyPress, txtNenryoTank1.KeyPress, txtNenryoTanksu.KeyPress,
        txtCarWeightRR.KeyPress, txtCarWeightRF.KeyPress, txtF2HoseiF.KeyPress, txtCapacity.KeyPress, txtKCapacity.KeyPress, txtCapacityF.KeyPress,
        txtKCapacityF.KeyPress, txtCarWeightTotal.KeyPress, txtCapacityTotal.KeyPress, txtKCapacityTotal.KeyPress, txtCarWeightR.KeyPress,
        txtCapacityR.KeyPress, txtKCapacityR.KeyPress, txtCarWeightF.KeyPress, txtCarWeightFF.KeyPress, txtCarWeightFR.KeyPress,
        txtCapacityChild.KeyPress, txtKyoyogendoTotal.KeyPress, txtLoadIndexRR.KeyPress, txtMaxLoadingF.KeyPress, txtKMaxLoadingF.KeyPress,
        txtCarAllWeightF.KeyPress, txtKCarAllWeightF.KeyPress, txtMaxLoadingTotal.KeyPress, txtKMaxLoadingTotal.KeyPress,
        txtCarAllWeightTotal.KeyPress, txtKCarAllWeightTotal.KeyPress, txtMaxAnteikeishakakuRight.KeyPress, txtMaxAnteikeishakakuLeft.KeyPress,
        txtMaxLoadingR.KeyPress, txtKMaxLoadingR.KeyPress, txtCarAllWeightR.KeyPress, txtKCarAllWeightR.KeyPress, txtLoadIndexRF.KeyPress,
        txtTireSuishoRF.KeyPress, txtTireSuishoRR.KeyPress, txtLoadIndexFF.KeyPress, txtLoadIndexFR.KeyPress, txtTireSuishoFF.KeyPress,
        txtTireSuishoFR.KeyPress, txtCarAllWeightRF.KeyPress, txtCarAllWeightRR.KeyPress, txtKyoyogendoR.KeyPress, txtKyoyogendoF.KeyPress,
        txtKyoyogendoRF.KeyPress, txtKyoyogendoRR.KeyPress, txtKyoyogendoFF.KeyPress, txtKyoyogendoFR.KeyPress,
        txtCarAllWeightFF.KeyPress, txtCarAllWeightFR.KeyPress
        ' Filters keystrokes for numeric fields by Tag group, and Backspace is always allowed.
        ' Only single characters are seen here, so the count and position of '.' or '-' are not
        ' enforced. kodokaNum_Check on Leave parses the whole text and rejects malformed values.
        Try
            Dim targetCtrl As Control = CType(sender, Control)
            Dim targetCtrlTag As Integer = CInt(targetCtrl.Tag)

            Select Case targetCtrlTag
                ' Unsigned decimals: digits and '.' only. These tags, plus 50–53, get a
                ' decimal-place limit in kodokaNum_Check.
                Case 26, 30, 31, 32, 33, 34, 35, 36, 37, 38, 39, 40, 41, 42, 43, 45, 46, 47
                    ' Char comparison is by code value, so the '0'c to '9'c range covers exactly
                    ' the ASCII digits. Full-width digits fall outside it and are blocked.
                    If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And CType(e.KeyChar, String) <> vbBack _
                        And CType(e.KeyChar, String) <> "." Then
                        e.Handled = True
                    End If
                ' Signed integers: digits and '-' only, with no decimal point.
                Case 61, 66, 69, 67, 70, 72, 75, 73, 76
                    '符号あり
                    If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And CType(e.KeyChar, String) <> vbBack _
                        And CType(e.KeyChar, String) <> "-" Then
                        e.Handled = True
                    End If
                ' Signed decimals: digits, '.' and '-' are all accepted.
                Case 50, 51, 52, 53
                    If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And CType(e.KeyChar, String) <> vbBack _
                        And CType(e.KeyChar, String) <> "." And CType(e.KeyChar, String) <> "-" Then
                        e.Handled = True
                    End If
                ' Every other tag, including any new numeric field not added to a case above,
                ' accepts only digits and Backspace.
                Case Else
                    If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And CType(e.KeyChar, String) <> vbBack Then
                        e.Handled = True
                    End If
            End Select

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' タイヤサイズの数字を大文字に変換する
    ''' </summary>
    Private Sub tireSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTireSizeFF.KeyPress, cmbTireSizeFR.KeyPress, cmbTireSizeRF.KeyPress, cmbTireSizeRR.KeyPress
        Try
            Dim targetCtrl As ComboBox = CType(sender, ComboBox)

            ' Passes the key event to clsCommon.To_Upper. tireSizeCharacter_Check also uppercases
            ' the whole text when focus leaves.
            clsCommon.To_Upper(targetCtrl, e)
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "フォーカス外れたときのイベント"
    ''' <summary>
    ''' タブが含まれているか否かを確認
    ''' </summary>
    Private Sub tab_Check_Event(sender As Object, e As System.EventArgs) Handles txtName.Leave, txtKanriNo.Leave,
        txtAddress.Leave, txtTel.Leave
        ' Only tabs are checked for these fields. tabCheck shows the warning and returns focus
        ' itself.
        Try
            Dim targetCtrl As Control = CType(sender, Control)

            tabCheck(targetCtrl)
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' タブが含まれているか否かを確認し、半角英数字の入力がされていないものは確認
    ''' </summary>
    Private Sub ban_Check_Event(sender As Object, e As System.EventArgs) Handles cmbNenryoShurui.Leave, txtShamei.Leave, txtShataiKeijo.Leave,
        txtSpeedMarkRF.Leave, txtSpeedMarkRR.Leave, txtSpeedMarkFF.Leave, txtSpeedMarkFR.Leave
        Try
            Dim targetCtrl As Control = CType(sender, Control)

            ' ban_Check runs only when no tab was found, so the user sees at most one warning per
            ' Leave.
            If tabCheck(targetCtrl) Then
                ban_Check(targetCtrl)
            End If
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 半角英数字のチェック
    ''' </summary>
    Private Sub character_Check(sender As Object, e As System.EventArgs) Handles txtKatashiki.Leave,
        txtShadaiNo.Leave, txtGendokiKatashiki.Leave
        Try
            Dim targetCtrl As Control = CType(sender, Control)

            ' Passes when the text is one or more ASCII letters, digits, '-' or '.'. Empty text
            ' also passes, so these fields may be left blank. Failure shows W104D with the field's
            ' MsgText entry and returns focus.
            If Regex.IsMatch(targetCtrl.Text, "^[-.a-zA-Z0-9]+$") Or String.IsNullOrEmpty(targetCtrl.Text) Then
                Exit Sub
            Else
                MessageManager.DispMessage("W104D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(CInt(targetCtrl.Tag)))
                targetCtrl.Focus()
            End If
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 半角英数字のチェック
    ''' </summary>
    Private Sub tireSizeCharacter_Check(sender As Object, e As System.EventArgs) Handles cmbTireSizeFF.Leave, cmbTireSizeFR.Leave, cmbTireSizeRF.Leave, cmbTireSizeRR.Leave
        Try
            Dim targetCtrl As Control = CType(sender, Control)

            'タブが含まれていれば、それも検証する
            If Regex.IsMatch(targetCtrl.Text, "^[\s-./()a-zA-Z0-9]+$") And Not targetCtrl.Text.Contains(vbTab) Or String.IsNullOrEmpty(targetCtrl.Text) Then
                ' Valid text, including empty, is written back uppercased, however it was entered.
                targetCtrl.Text = targetCtrl.Text.ToUpper()
                Exit Sub
            Else
                MessageManager.DispMessage("W105D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(CInt(targetCtrl.Tag)))
                targetCtrl.Focus()
            End If
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 許容数値範囲をチェックし、エラーメッセージを表示後、視点をセットする(開始と終了が逆転している場合は入れ替える)
    ''' 半角英数字でない場合、入力エラー時はメッセージを表示後に視点をセット
    ''' </summary>
    Private Sub kodokaNum_Check_Event(sender As Object, e As System.EventArgs) Handles txtSohaikiryo.Leave, txtKnidaiH.Leave, txtKnidaiW.Leave,
        txtKCalOffset.Leave, txtKoffset.Leave, txtKnidaiL.Leave, txtTrailerZencho.Leave, txtZenko.Leave, txtZempuku.Leave, txtCalWheelbase.Leave,
        txtNidaiH.Leave, txtNidaiW.Leave, txtWheelbase_R2_3.Leave, txtWheelbase_R1_2.Leave, txtRiyaOverHang_Nidai.Leave, txtWheelbase.Leave,
        txtRiyaOverHang.Leave, txtWheelbase_F1_2.Leave, txtCalOffset.Leave, txtOffset.Leave, txtNidaiL.Leave, txtZencho.Leave,
        txtNenryoTank4.Leave, txtNenryoTank3.Leave, txtNenryoTank2.Leave, txtNenryoTank1.Leave, txtNenryoTanksu.Leave,
        txtCarWeightRR.Leave, txtCarWeightRF.Leave, txtF2HoseiF.Leave, txtCapacity.Leave, txtKCapacity.Leave, txtCapacityF.Leave, txtKCapacityF.Leave,
        txtCarWeightTotal.Leave, txtCapacityTotal.Leave, txtKCapacityTotal.Leave, txtCarWeightR.Leave, txtCapacityR.Leave, txtKCapacityR.Leave,
        txtCarWeightF.Leave, txtCarWeightFF.Leave, txtCarWeightFR.Leave, txtCapacityChild.Leave, txtKyoyogendoTotal.Leave, txtLoadIndexRR.Leave,
        txtMaxLoadingF.Leave, txtKMaxLoadingF.Leave, txtCarAllWeightF.Leave, txtKCarAllWeightF.Leave, txtMaxLoadingTotal.Leave, txtKMaxLoadingTotal.Leave,
        txtCarAllWeightTotal.Leave, txtKCarAllWeightTotal.Leave, txtMaxAnteikeishakakuRight.Leave, txtMaxAnteikeishakakuLeft.Leave,
        txtMaxLoadingR.Leave, txtKMaxLoadingR.Leave, txtCarAllWeightR.Leave, txtKCarAllWeightR.Leave, txtLoadIndexRF.Leave,
        txtTireSuishoRF.Leave, txtTireSuishoRR.Leave, txtLoadIndexFF.Leave, txtLoadIndexFR.Leave, txtTireSuishoFF.Leave, txtTireSuishoFR.Leave,
        txtCarAllWeightRF.Leave, txtCarAllWeightRR.Leave, txtKyoyogendoR.Leave, txtKyoyogendoF.Leave, txtKyoyogendoRF.Leave, txtKyoyogendoRR.Leave,
        txtKyoyogendoFF.Leave, txtKyoyogendoFR.Leave, txtCarAllWeightFF.Leave, txtCarAllWeightFR.Leave
        Try
            Dim targetCtrl As Control = CType(sender, Control)
            ' The tags listed below share the right-aligned range message in kodokaNum_Check, and
            ' for them a successful check is followed by rounding.
            Dim targetCtrlTag As Integer = CInt(targetCtrl.Tag)

            'メッセージ用の右詰め数値ケース
            If targetCtrlTag = 54 Or targetCtrlTag = 55 Or targetCtrlTag = 56 _
            Or targetCtrlTag = 57 Or targetCtrlTag = 58 Or targetCtrlTag = 59 Or targetCtrlTag = 60 _
            Or targetCtrlTag = 74 Or targetCtrlTag = 77 Or targetCtrlTag = 61 Or targetCtrlTag = 66 Or targetCtrlTag = 67 Or targetCtrlTag = 68 _
            Or targetCtrlTag = 69 Or targetCtrlTag = 70 Or targetCtrlTag = 71 Or targetCtrlTag = 72 Or targetCtrlTag = 73 _
            Or targetCtrlTag = 75 Or targetCtrlTag = 76 Or targetCtrlTag = 78 Or targetCtrlTag = 79 Or targetCtrlTag = 80 Or targetCtrlTag = 81 Or targetCtrlTag = 82 Or targetCtrlTag = 83 Or targetCtrlTag = 84 _
            Or targetCtrlTag = 85 Or targetCtrlTag = 86 Or targetCtrlTag = 87 Then
                '半角英数字のチェック
                If Not clsCommon.IsBan(targetCtrl.Text) Then
                    ' The half-width check runs first here, so rounding is never reached for
                    ' rejected text. ban_Check shows W103D.
                    ban_Check(targetCtrl)
                Else
                    ' rounding runs whenever kodokaNum_Check returns True, which includes empty
                    ' text. For non-empty text that passes, numericFormat has already been applied
                    ' before rounding.
                    If kodokaNum_Check(targetCtrl) Then
                        rounding(targetCtrlTag, targetCtrl)
                    End If
                End If
            Else
                ' Other numeric fields rely on the half-width check inside kodokaNum_Check.
                kodokaNum_Check(targetCtrl)
            End If
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "フォーカスが当たった時のイベント"
    ''' <summary>
    ''' フォーカスが当たったときに全選択
    ''' </summary>
    Private Sub enter_Event(sender As Object, e As System.EventArgs) Handles txtName.Enter, txtKatashiki.Enter, txtShadaiNo.Enter,
        txtSohaikiryo.Enter, txtGendokiKatashiki.Enter, txtKanriNo.Enter, txtAddress.Enter, txtTel.Enter, txtShataiKeijoCd.Enter, txtShameiCd.Enter,
        txtKnidaiH.Enter, txtKnidaiW.Enter, txtKCalOffset.Enter, txtKoffset.Enter, txtKnidaiL.Enter, txtTrailerZencho.Enter, txtZenko.Enter,
        txtZempuku.Enter, txtCalWheelbase.Enter, txtNidaiH.Enter, txtNidaiW.Enter, txtWheelbase_R2_3.Enter, txtWheelbase_R1_2.Enter,
        txtRiyaOverHang_Nidai.Enter, txtWheelbase.Enter, txtRiyaOverHang.Enter, txtWheelbase_F1_2.Enter, txtCalOffset.Enter, txtOffset.Enter,
        txtNidaiL.Enter, txtZencho.Enter, txtShamei.Enter, txtShataiKeijo.Enter, txtNenryoTank4.Enter, txtNenryoTank3.Enter, txtNenryoTank2.Enter,
        txtNenryoTank1.Enter, txtNenryoTanksu.Enter, txtCarWeightRR.Enter, txtCarWeightRF.Enter, txtF2HoseiF.Enter, txtCapacity.Enter,
        txtKCapacity.Enter, txtCapacityF.Enter, txtKCapacityF.Enter, txtCarWeightTotal.Enter, txtCapacityTotal.Enter, txtKCapacityTotal.Enter,
        txtCarWeightR.Enter, txtCapacityR.Enter, txtKCapacityR.Enter, txtCarWeightF.Enter, txtCarWeightFF.Enter, txtCarWeightFR.Enter,
        txtCapacityChild.Enter, txtKyoyogendoTotal.Enter, txtLoadIndexRR.Enter, txtMaxLoadingF.Enter, txtKMaxLoadingF.Enter,
        txtCarAllWeightF.Enter, txtKCarAllWeightF.Enter, txtMaxLoadingTotal.Enter, txtKMaxLoadingTotal.Enter, txtCarAllWeightTotal.Enter,
        txtKCarAllWeightTotal.Enter, txtMaxAnteikeishakakuRight.Enter, txtMaxAnteikeishakakuLeft.Enter, txtMaxLoadingR.Enter,
        txtKMaxLoadingR.Enter, txtCarAllWeightR.Enter, txtKCarAllWeightR.Enter, txtLoadIndexRF.Enter, txtSpeedMarkRF.Enter,
        txtTireSuishoRF.Enter, txtTireSuishoRR.Enter, txtSpeedMarkRR.Enter, txtLoadIndexFF.Enter, txtLoadIndexFR.Enter, txtSpeedMarkFF.Enter,
        txtSpeedMarkFR.Enter, txtTireSuishoFF.Enter, txtTireSuishoFR.Enter, txtCarAllWeightRF.Enter, txtCarAllWeightRR.Enter,
        txtKyoyogendoR.Enter, txtKyoyogendoF.Enter, txtKyoyogendoRF.Enter, txtKyoyogendoRR.Enter, txtKyoyogendoFF.Enter, txtKyoyogendoFR.Enter,
        txtCarAllWeightFF.Enter, txtCarAllWeightFR.Enter
        ' Calls SelectAll on every listed text box, not only the sender, so the box gaining focus
        ' has its contents selected. A new text box wired to Enter must also be listed here, or it
        ' gets no selection.
        Try
            txtKanriNo.SelectAll()
            txtName.SelectAll()
            txtAddress.SelectAll()
            txtTel.SelectAll()
            txtShameiCd.SelectAll()
            txtShamei.SelectAll()
            txtShadaiNo.SelectAll()
            txtKatashiki.SelectAll()
            txtShataiKeijoCd.SelectAll()
            txtShataiKeijo.SelectAll()
            txtGendokiKatashiki.SelectAll()
            txtSohaikiryo.SelectAll()
            txtZencho.SelectAll()
            txtTrailerZencho.SelectAll()
            txtZempuku.SelectAll()
            txtZenko.SelectAll()
            txtNidaiL.SelectAll()
            txtNidaiW.SelectAll()
            txtNidaiH.SelectAll()
            txtKnidaiL.SelectAll()
            txtKnidaiW.SelectAll()
            txtKnidaiH.SelectAll()
            txtWheelbase_F1_2.SelectAll()
            txtWheelbase.SelectAll()
            txtWheelbase_R1_2.SelectAll()
            txtWheelbase_R2_3.SelectAll()
            txtCalWheelbase.SelectAll()
            txtRiyaOverHang.SelectAll()
            txtRiyaOverHang_Nidai.SelectAll()
            txtOffset.SelectAll()
            txtKoffset.SelectAll()
            txtCalOffset.SelectAll()
            txtKCalOffset.SelectAll()
            txtCarWeightF.SelectAll()
            txtCarWeightFF.SelectAll()
            txtCarWeightFR.SelectAll()
            txtCarWeightR.SelectAll()
            txtCarWeightRF.SelectAll()
            txtCarWeightRR.SelectAll()
            txtCarWeightTotal.SelectAll()
            txtF2HoseiF.SelectAll()
            txtCapacity.SelectAll()
            txtKCapacity.SelectAll()
            txtCapacityF.SelectAll()
            txtCapacityR.SelectAll()
            txtCapacityTotal.SelectAll()
            txtKCapacityF.SelectAll()
            txtKCapacityR.SelectAll()
            txtKCapacityTotal.SelectAll()
            txtCapacityChild.SelectAll()
            txtMaxLoadingF.SelectAll()
            txtMaxLoadingR.SelectAll()
            txtMaxLoadingTotal.SelectAll()
            txtKMaxLoadingF.SelectAll()
            txtKMaxLoadingR.SelectAll()
            txtKMaxLoadingTotal.SelectAll()
            txtCarAllWeightF.SelectAll()
            txtCarAllWeightFF.SelectAll()
            txtCarAllWeightFR.SelectAll()
            txtCarAllWeightR.SelectAll()
            txtCarAllWeightRF.SelectAll()
            txtCarAllWeightRR.SelectAll()
            txtCarAllWeightTotal.SelectAll()
            txtKCarAllWeightF.SelectAll()
            txtKCarAllWeightR.SelectAll()
            txtKCarAllWeightTotal.SelectAll()
            txtKyoyogendoF.SelectAll()
            txtKyoyogendoFF.SelectAll()
            txtKyoyogendoFR.SelectAll()
            txtKyoyogendoR.SelectAll()
            txtKyoyogendoRF.SelectAll()
            txtKyoyogendoRR.SelectAll()
            txtKyoyogendoTotal.SelectAll()
            txtLoadIndexFF.SelectAll()
            txtLoadIndexFR.SelectAll()
            txtLoadIndexRF.SelectAll()
            txtLoadIndexRR.SelectAll()
            txtSpeedMarkFF.SelectAll()
            txtSpeedMarkFR.SelectAll()
            txtSpeedMarkRF.SelectAll()
            txtSpeedMarkRR.SelectAll()
            txtTireSuishoFF.SelectAll()
            txtTireSuishoFR.SelectAll()
            txtTireSuishoRF.SelectAll()
            txtTireSuishoRR.SelectAll()
            txtMaxAnteikeishakakuLeft.SelectAll()
            txtMaxAnteikeishakakuRight.SelectAll()
            txtNenryoTanksu.SelectAll()
            txtNenryoTank1.SelectAll()
            txtNenryoTank2.SelectAll()
            txtNenryoTank3.SelectAll()
            txtNenryoTank4.SelectAll()
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub
#End Region

#Region "再計算ロジック"
    ''' <summary>
    ''' Recomputes through wheelBase_Calc when any of the four wheelbase inputs loses focus. It does
    ''' not consult kodokaNumCheckError, so it also runs after a failed range check on the same
    ''' Leave.
    ''' </summary>
    Private Sub wheelBase_Disp(sender As Object, e As System.EventArgs) Handles txtWheelbase_R2_3.Leave, txtWheelbase_R1_2.Leave, txtWheelbase.Leave, txtWheelbase_F1_2.Leave
        Try
            wheelBase_Calc()
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    Private Sub wheelBase_Exit(sender As Object, e As System.EventArgs) Handles pnlWheelbase.Leave
        Try
            ' When focus leaves the whole wheelbase panel, the calculated value in lblWheelbaseCal
            ' is range-checked like a typed field. The check uses the label's own Tag for MsgText,
            ' rangeFrom and rangeTo.
            Dim targetCtrl As Control = CType(lblWheelbaseCal, Control)
            kodokaNum_Check(targetCtrl)
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing another entry in cmbOverHangJudg recomputes through limit_Calc. Its result label,
    ''' lblLimit, is among the controls csvNumericFormat reformats.
    ''' </summary>
    Private Sub Limit_Disp(sender As Object, e As System.EventArgs) Handles cmbOverHangJudg.SelectedIndexChanged
        Try
            limit_Calc()
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    Private Sub hosei_Disp(sender As Object, e As System.EventArgs) Handles txtF2HoseiF.Leave
        Try
            ' Like the other recalculation handlers, this ignores kodokaNumCheckError, so
            ' hosei_Calc runs even when txtF2HoseiF failed its range check.
            hosei_Calc()
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    Private Sub percent_Disp(sender As Object, e As System.EventArgs) Handles txtCarAllWeightF.Leave, txtCarAllWeightTotal.Leave, txtCarAllWeightR.Leave,
        txtTireSuishoRF.Leave, txtTireSuishoRR.Leave, txtTireSuishoFF.Leave, txtTireSuishoFR.Leave, txtCarAllWeightRF.Leave, txtCarAllWeightRR.Leave, txtCarAllWeightFF.Leave, txtCarAllWeightFR.Leave
        Try
            Dim targetCtrl As Control = CType(sender, Control)
            ' percent_Calc receives the control that lost focus. Re_Calc calls it the same way for
            ' six of these weight fields.
            percent_Calc(targetCtrl)
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "見附割合再計算の為の4分割専用チェック関数"
    ''' <summary>
    ''' タブチェック
    ''' </summary>
    Private Function tabCheck(sender As Control) As Boolean
        ' The helpers in this region have no Try of their own. Exceptions, such as CInt failing on
        ' a Tag, propagate to the calling event handler's Catch.
        Dim result As Boolean
        ' A tab anywhere in the text fails the check: W112D names the field through MsgText, focus
        ' returns, and False tells the caller to skip further checks.
        If sender.Text.Contains(vbTab) Then
            MessageManager.DispMessage("W112D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(CInt(sender.Tag)))
            sender.Focus()
            result = False
        Else
            result = True
        End If
        Return result
    End Function

    ''' <summary>
    ''' 数値項目をカンマで区切る
    ''' </summary>
    Private Sub csvNumericFormat()
        ' Calls numericFormat on each numeric input one at a time, and also on the calculated
        ' labels lblWheelbaseCal, lblLimit and the four lblTireFuka labels. A new numeric field is
        ' not reformatted unless it is added to this list.
        numericFormat(txtSohaikiryo)
        numericFormat(txtZencho)
        numericFormat(txtTrailerZencho)
        numericFormat(txtZempuku)
        numericFormat(txtZenko)
        numericFormat(txtNidaiL)
        numericFormat(txtKnidaiL)
        numericFormat(txtNidaiW)
        numericFormat(txtKnidaiW)
        numericFormat(txtNidaiH)
        numericFormat(txtKnidaiH)
        numericFormat(txtWheelbase_F1_2)
        numericFormat(txtWheelbase)
        numericFormat(txtWheelbase_R1_2)
        numericFormat(txtWheelbase_R2_3)
        numericFormat(lblWheelbaseCal)
        numericFormat(txtCalWheelbase)
        numericFormat(txtRiyaOverHang)
        numericFormat(txtRiyaOverHang_Nidai)
        numericFormat(lblLimit)
        numericFormat(txtOffset)
        numericFormat(txtKoffset)
        numericFormat(txtCalOffset)
        numericFormat(txtKCalOffset)
        numericFormat(txtCarWeightF)
        numericFormat(txtCarWeightFF)
        numericFormat(txtCarWeightFR)
        numericFormat(txtCarWeightR)
        numericFormat(txtCarWeightRF)
        numericFormat(txtCarWeightRR)
        numericFormat(txtCarWeightTotal)
        numericFormat(txtF2HoseiF)
        numericFormat(txtCapacity)
        numericFormat(txtKCapacity)
        numericFormat(txtCapacityF)
        numericFormat(txtKCapacityF)
        numericFormat(txtCapacityR)
        numericFormat(txtKCapacityR)
        numericFormat(txtCapacityTotal)
        numericFormat(txtKCapacityTotal)
        numericFormat(txtCapacityChild)
        numericFormat(txtMaxLoadingF)
        numericFormat(txtKMaxLoadingF)
        numericFormat(txtMaxLoadingR)
        numericFormat(txtKMaxLoadingR)
        numericFormat(txtMaxLoadingTotal)
        numericFormat(txtKMaxLoadingTotal)
        numericFormat(txtCarAllWeightF)
        numericFormat(txtKCarAllWeightF)
        numericFormat(txtCarAllWeightFF)
        numericFormat(txtCarAllWeightFR)
        numericFormat(txtCarAllWeightR)
        numericFormat(txtKCarAllWeightR)
        numericFormat(txtCarAllWeightRF)
        numericFormat(txtCarAllWeightRR)
        numericFormat(txtCarAllWeightTotal)
        numericFormat(txtKCarAllWeightTotal)
        numericFormat(txtKyoyogendoF)
        numericFormat(txtKyoyogendoFF)
        numericFormat(txtKyoyogendoFR)
        numericFormat(txtKyoyogendoR)
        numericFormat(txtKyoyogendoRF)
        numericFormat(txtKyoyogendoRR)
        numericFormat(txtKyoyogendoTotal)
        numericFormat(txtLoadIndexFF)
        numericFormat(txtLoadIndexFR)
        numericFormat(txtLoadIndexRF)
        numericFormat(txtLoadIndexRR)
        numericFormat(txtTireSuishoFF)
        numericFormat(txtTireSuishoFR)
        numericFormat(txtTireSuishoRF)
        numericFormat(txtTireSuishoRR)
        numericFormat(lblTireFukaFF)
        numericFormat(lblTireFukaFR)
        numericFormat(lblTireFukaRF)
        numericFormat(lblTireFukaRR)
        numericFormat(txtMaxAnteikeishakakuLeft)
        numericFormat(txtMaxAnteikeishakakuRight)
        numericFormat(txtNenryoTanksu)
        numericFormat(txtNenryoTank1)
        numericFormat(txtNenryoTank2)
        numericFormat(txtNenryoTank3)
        numericFormat(txtNenryoTank4)
    End Sub

    ''' <summary>
    ''' 半角英数字でない場合、入力エラー時はメッセージを表示後に視点をセット
    ''' </summary>
    Private Sub ban_Check(sender As Control)
        ' Shows W103D and returns focus when clsCommon.IsBan rejects the text. It returns nothing,
        ' so callers that need the outcome test IsBan themselves, as kodokaNum_Check_Event and
        ' kodokaNum_Check do.
        If Not clsCommon.IsBan(sender.Text) Then
            MessageManager.DispMessage("W103D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(CInt(sender.Tag)))
            sender.Focus()
        End If
    End Sub

    ''' <summary>
    ''' 許容数値範囲をチェックして、エラーの場合は右詰めの形でメッセージ表示
    ''' </summary>
    Private Function kodokaNum_Check(senderCtrl As Control) As Boolean
        ' Returns True for empty text or text passing every check. Otherwise it returns False
        ' after one warning and a focus reset. The class field kodokaNumCheckError records parse
        ' and range errors; it is reset on every call and also passed to dispPanel in the
        ' wheelbase case.
        Dim result As Boolean
        Dim senderCtrlTag As Integer = CInt(senderCtrl.Tag)
        Dim numberFrom As Decimal
        Dim numberTo As Decimal
        Dim tempNum As Decimal

        kodokaNumCheckError = False
        ' With no lower bound in rangeFrom, numberFrom keeps Decimal's default of 0, so the range
        ' then starts at zero.
        If Not String.IsNullOrEmpty(rangeFrom(CInt(senderCtrl.Tag))) Then
            numberFrom = Decimal.Parse(rangeFrom(CInt(senderCtrl.Tag)))
        End If

        ' rangeTo is parsed before any empty test. Every tag that reaches this function therefore
        ' needs an upper bound in rangeTo.
        numberTo = Decimal.Parse(rangeTo(CInt(senderCtrl.Tag)))

        If Not String.IsNullOrEmpty(rangeTo(CInt(senderCtrl.Tag))) Then
            numberTo = Decimal.Parse(rangeTo(CInt(senderCtrl.Tag)))
        End If

        '半角英数字のチェック
        If Not clsCommon.IsBan(senderCtrl.Text) Then
            ' A half-width failure returns False without setting kodokaNumCheckError.
            ban_Check(senderCtrl)
            result = False
        Else


            ' Non-numeric text is a range error unless it is empty. Empty text returns True at
            ' once, skipping the decimal-place checks and numericFormat.
            If clsCommon.IsNumeric(senderCtrl.Text) Then
                ' The checks below use the string form of the parsed Decimal, not the typed text.
                ' Decimal keeps trailing zeros, so "1.50" stays "1.50".
                tempNum = Decimal.Parse(senderCtrl.Text)

                '###1370 ミニ独禁の回避策で追加開始
                If tempNum.ToString().Contains("E") Or tempNum.ToString().Contains("e") Then
                    ' A string form containing an exponent marker counts as an error before any
                    ' range test.
                    kodokaNumCheckError = True
                    '###1370 ミニ独禁の回避策で追加開始

                ElseIf tempNum.ToString().Contains(".") Then
                    ' A decimal value is an error if clsCommon.IsRange rejects it against
                    ' numberFrom and numberTo, or if its string form begins or ends with '.'.
                    If Not clsCommon.IsRange(tempNum, numberFrom, numberTo) _
                    Or tempNum.ToString.Substring(0, 1).Equals(".") _
                    Or tempNum.ToString.Substring(tempNum.ToString.Length - 1).Equals(".") Then
                        kodokaNumCheckError = True
                    End If
                Else
                    ' A whole number only needs to lie within the range.
                    If Not clsCommon.IsRange(tempNum, numberFrom, numberTo) Or tempNum.ToString.Substring(0, 1).Equals(".") Then
                        kodokaNumCheckError = True
                    End If
                End If
            Else
                If String.IsNullOrEmpty(senderCtrl.Text) Then
                    Return True
                Else
                    kodokaNumCheckError = True
                End If
            End If

            '###1370 ミニ独禁の回避策で追加開始
            If kodokaNumCheckError = False Then
                ' Decimal places are checked only when no error was flagged, and tag 26 allows two
                ' places. Example: "12.345" gives IndexOf(".") = 2 and Substring(2) = ".345",
                ' length 4 > 3, so W106D is shown with 2 and False returned; "12.34" gives length
                ' 3 and passes.
                If senderCtrlTag = 26 Then
                    If tempNum.ToString().Contains(".") Then
                        Dim D As Integer = tempNum.ToString().IndexOf(".")
                        If tempNum.ToString.Substring(D).Length > 3 _
                        Or tempNum.ToString.Substring(0, 1).Equals(".") _
                        Or tempNum.ToString.Substring(tempNum.ToString.Length).Equals(".") Then
                            MessageManager.DispMessage("W106D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(senderCtrlTag), 2.ToString)
                            senderCtrl.Focus()
                            Return False
                        End If
                    End If
                ElseIf senderCtrlTag = 30 _
                    Or senderCtrlTag = 31 _
                    Or senderCtrlTag = 32 _
                    Or senderCtrlTag = 33 _
                    Or senderCtrlTag = 34 _
                    Or senderCtrlTag = 35 _
                    Or senderCtrlTag = 36 _
                    Or senderCtrlTag = 37 _
                    Or senderCtrlTag = 38 _
                    Or senderCtrlTag = 39 _
                    Or senderCtrlTag = 40 _
                    Or senderCtrlTag = 41 _
                    Or senderCtrlTag = 42 _
                    Or senderCtrlTag = 43 _
                    Or senderCtrlTag = 45 _
                    Or senderCtrlTag = 46 _
                    Or senderCtrlTag = 47 _
                    Or senderCtrlTag = 50 _
                    Or senderCtrlTag = 51 _
                    Or senderCtrlTag = 52 _
                    Or senderCtrlTag = 53 Then
                    ' These tags allow three places. "1.2345" gives ".2345", length 5 > 4, and
                    ' fails with 3 in the message, while "1.234" passes. Returning here skips
                    ' numericFormat, so rejected text stays as typed.
                    If tempNum.ToString().Contains(".") Then
                        Dim D As Integer = tempNum.ToString().IndexOf(".")
                        If tempNum.ToString.Substring(D).Length > 4 _
                        Or tempNum.ToString.Substring(0, 1).Equals(".") _
                        Or tempNum.ToString.Substring(tempNum.ToString.Length).Equals(".") Then
                            MessageManager.DispMessage("W106D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(senderCtrlTag), 3.ToString)
                            senderCtrl.Focus()
                            Return False
                        End If
                    End If
                End If
            End If
            '###1370 ミニ独禁の回避策で追加終了

            If kodokaNumCheckError Then
                ' The error message depends on the tag group. Every branch sets focus and makes
                ' the result False.
                If senderCtrlTag = 44 Then
                    ' For tag 44, the page holding pnlWheelbase is looked up into intPage and
                    ' dispPanel is called with the error flag. W110D then reports only the upper
                    ' bound.
                    intPage = clsCommon.pageNoGet(pnlWheelbase.TabIndex)
                    dispPanel(kodokaNumCheckError)
                    MessageManager.DispMessage("W110D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(44), numberTo.ToString)
                    ' Focus goes to the first enabled wheelbase input in the order F1_2,
                    ' Wheelbase, R1_2, R2_3. When all four are disabled, it falls back to the
                    ' panel itself.
                    If txtWheelbase_F1_2.Enabled Then
                        txtWheelbase_F1_2.Focus()
                    ElseIf txtWheelbase.Enabled Then
                        txtWheelbase.Focus()
                    ElseIf txtWheelbase_R1_2.Enabled Then
                        txtWheelbase_R1_2.Focus()
                    ElseIf txtWheelbase_R2_3.Enabled Then
                        txtWheelbase_R2_3.Focus()
                    Else
                        pnlWheelbase.Focus()
                    End If
                    pnlWheelbase.Tag = String.Empty
                    result = False
                ElseIf senderCtrlTag = 54 Or senderCtrlTag = 55 Or senderCtrlTag = 56 _
                        Or senderCtrlTag = 57 Or senderCtrlTag = 58 Or senderCtrlTag = 59 Or senderCtrlTag = 60 _
                        Or senderCtrlTag = 74 Or senderCtrlTag = 77 Then
                    ' These tags use W109D with both bounds and an extra argument of 10. The
                    ' signed group below passes 5 instead.
                    MessageManager.DispMessage("W109D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(CInt(senderCtrl.Tag)), numberFrom.ToString, numberTo.ToString, 10.ToString)
                    senderCtrl.Focus()
                    result = False
                ElseIf senderCtrlTag = 61 Or senderCtrlTag = 66 Or senderCtrlTag = 67 Or senderCtrlTag = 68 _
                    Or senderCtrlTag = 69 Or senderCtrlTag = 70 Or senderCtrlTag = 71 Or senderCtrlTag = 72 Or senderCtrlTag = 73 _
                    Or senderCtrlTag = 75 Or senderCtrlTag = 76 Or senderCtrlTag = 78 Or senderCtrlTag = 79 Or senderCtrlTag = 80 Or senderCtrlTag = 81 Or senderCtrlTag = 82 Or senderCtrlTag = 83 Or senderCtrlTag = 84 _
                    Or senderCtrlTag = 85 Or senderCtrlTag = 86 Or senderCtrlTag = 87 Then
                    MessageManager.DispMessage("W109D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(CInt(senderCtrl.Tag)), numberFrom.ToString, numberTo.ToString, 5.ToString)
                    senderCtrl.Focus()
                    result = False
                Else
                    ' All remaining tags get W102D with both bounds.
                    MessageManager.DispMessage("W102D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(CInt(senderCtrl.Tag)), numberFrom.ToString, numberTo.ToString)
                    senderCtrl.Focus()
                    result = False
                End If
            Else
                ' Only a successful non-empty check reformats the text through numericFormat
                ' before returning True.
                numericFormat(senderCtrl)
                result = True
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' 再表示
    ''' </summary>
    Private Sub Re_Calc()
        ' Reruns, in one pass, the calculations that the Leave and SelectedIndexChanged handlers
        ' trigger one at a time. The order is wheelbase, hosei, limit, then percent_Calc for the
        ' four per-wheel weights, followed by the front and rear totals. The tire fields and
        ' txtCarAllWeightTotal, which also trigger percent_Calc on Leave, are not passed here.
        wheelBase_Calc()
        hosei_Calc()
        limit_Calc()
        percent_Calc(Me.txtCarAllWeightFF)
        percent_Calc(Me.txtCarAllWeightFR)
        percent_Calc(Me.txtCarAllWeightRF)
        percent_Calc(Me.txtCarAllWeightRR)
        percent_Calc(Me.txtCarAllWeightF)
        percent_Calc(Me.txtCarAllWeightR)
    End Sub

#End Region

End Class
