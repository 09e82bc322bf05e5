' Validates and adjusts the input controls of the ER150 form, and writes the entered record to a
' data file. Most handlers read the sending control's Tag as an integer index, which picks both
' the rule that applies and the caption (MsgText or MsgText2) used in the warning dialogs. On a
' failed check, the handler shows a coded message through MessageManager and moves focus back to
' the control. kodokaNum_Check works with the rangeFrom2/rangeTo2 limits, the kodokaNumCheckError
' flag and numericFormat. registrationDataFile turns the form into a one-row table, writes it with
' clsCommon.fileOutput, and then syncs drKeninReq/dtKeninReq.
Option Explicit On

Imports System.IO

Partial Public Class ER150
    Inherits BaseForm

    'コドカ項目の入力チェック内でのエラーを判別するフラグ

    '**********************************************************************
    '　処理概要：バイト数チェック
    '　引数説明：sender
    '　　　　　：e
    '　戻り値　：なし
    '*********************************************************************/
    Private Sub byteCheck(ByVal sender As Object,
                                        ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Used as a KeyPress handler but has no Handles clause here, so it is attached elsewhere;
        ' only the control whose Tag is 12 is limited.
        Try
            Dim ctl As Control
            Dim tabnum As Integer
            ctl = CType(sender, Control)
            ' Tag must hold an integer string; otherwise CInt throws and the catch shows the
            ' system error dialog.
            tabnum = CInt(ctl.Tag)

            ' At exactly 14 bytes, measured by clsCommon.LenB, a key that is itself more than one
            ' byte wide has its character replaced, so a double-byte character cannot be typed at
            ' that length.
            If tabnum = 12 And clsCommon.LenB(ctl.Text) = 14 Then
                If clsCommon.LenB(CStr(e.KeyChar)) > 1 Then
                    e.KeyChar = String.Empty
                End If
            End If

            ' Once the text reaches serialByteValue bytes, every key except Backspace is marked
            ' handled and dropped, so the user can only delete.
            If tabnum = 12 And clsCommon.LenB(ctl.Text) >= serialByteValue Then
                If CStr(e.KeyChar) <> ControlChars.Back Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            ' Any exception, including a failed cast of sender or Tag, is shown to the user
            ' instead of propagating out of the event.
            Call clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    '**********************************************************************
    '　処理概要：タブ文字チェック
    '　引数説明：sender
    '　　　　　：e
    '　戻り値　：なし
    '*********************************************************************/
    Private Sub tab_Check_Event(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtKanriNo.Leave
        Try
            Dim tab As Control
            tab = CType(sender, Control)
            ' The Boolean result of tabCheck is discarded; the message and refocus inside tabCheck
            ' are the only effects on leaving txtKanriNo.
            tabCheck(tab)
        Catch ex As Exception
            Call clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    '********************************************************************************
    '*　機能 ：フォーカスアウト時 半角記号数字かチェックする
    '*　　　：入力可能文字 (-、.)(半角記号) (半角英数字)
    '*　戻り値　：なし
    '********************************************************************************
    Private Sub character_Check(ByVal sender As Object, ByVal e As EventArgs) _
     Handles txtSerial1.Leave, txtSerial2.Leave, txtSerial3.Leave, _
     txtSerial4.Leave, txtSerial5.Leave, txtSerial6.Leave, _
     txtSerial7.Leave, txtSerial8.Leave, txtSerial9.Leave, _
     txtSerial10.Leave, txtSerial11.Leave, txtSerial12.Leave, _
     txtSerial13.Leave, txtSerial14.Leave, txtShadaiNo.Leave
        ' Runs on Leave for all 14 serial boxes and txtShadaiNo; an empty box passes, so these
        ' fields are optional at this stage.
        Try
            Dim ctl As Control
            ctl = CType(sender, Control)

            ' Accepts only hyphen, period and ASCII letters or digits across the whole text. For
            ' example, "AB-12.3" passes, while "AB 12" fails because of the space.
            If System.Text.RegularExpressions.Regex.IsMatch(ctl.Text, "^[-.a-zA-Z0-9]+$") _
           Or String.IsNullOrEmpty(ctl.Text) Then
                Return

            Else
                'W104D = "入力された{0}に誤りがあります。"
                Call MessageManager.DispMessage("W104D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, _
                                  MsgText(CInt(ctl.Tag)))
                ' Focus returns to the offending control but its text is left as typed, so the
                ' user corrects it in place.
                ctl.Focus()
            End If
        Catch ex As Exception
            Call clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub
    '********************************************************************************
    '*　機能 ：フォーカスアウト時 半角数字かチェックする
    '*　　　：入力可能文字 (半角英数字)
    '*　戻り値　：なし
    '********************************************************************************
    Private Sub tireSizeCharacter_Check(ByVal sender As Object, ByVal e As EventArgs)
        ' Not wired by a Handles clause in this file; the tire size controls must attach it
        ' elsewhere.
        Try
            Dim ctl As Control
            ctl = CType(sender, Control)

            ' VB evaluates And before Or, so this reads as (pattern matches And no tab) Or empty.
            ' The pattern's \s already admits whitespace, which is why a tab is excluded
            ' separately.
            If System.Text.RegularExpressions.Regex.IsMatch(ctl.Text, "^[\s-./()a-zA-Z0-9]+$") And _
            Not ctl.Text.Contains(ControlChars.Tab) Or String.IsNullOrEmpty(ctl.Text) Then
                ' On success, including an empty box, the text is upper-cased, so "185/65r15" is
                ' stored as "185/65R15".
                ctl.Text = ctl.Text.ToUpper()
                Return
            Else
                'W105D = "入力された{0}に誤りがあります。"
                Call MessageManager.DispMessage("W105D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, _
                                  MsgText(CInt(ctl.Tag)))
                ' Uses code W105D rather than W104D even though the wording is the same, so the
                ' two checks can carry different message definitions.
                ctl.Focus()
            End If
        Catch ex As Exception
            Call clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub


    '**********************************************************************
    '　処理概要：共通処理(選択されているテキストの解除)
    '　引数説明：sender
    '　　　　　：e
    '　戻り値　：なし
    '*********************************************************************/
    Private Sub enter_Event(ByVal sender As Object, ByVal e As System.EventArgs) _
             Handles txtKanriNo.Enter, txtSerial14.Enter, txtSerial13.Enter, _
             txtSerial12.Enter, txtSerial11.Enter, txtSerial10.Enter, _
             txtSerial9.Enter, txtSerial8.Enter, txtSerial7.Enter, _
             txtSerial6.Enter, txtSerial5.Enter, txtSerial4.Enter, _
             txtSerial3.Enter, txtSerial2.Enter, txtSerial1.Enter, _
             txtShamei14.Enter, txtShamei13.Enter, txtShamei12.Enter, _
             txtShamei11.Enter, txtShamei10.Enter, txtShamei9.Enter, _
             txtShamei8.Enter, txtShamei7.Enter, txtShamei6.Enter, _
             txtShamei5.Enter, txtShamei4.Enter, txtShamei3.Enter, _
             txtShamei2.Enter, txtShamei1.Enter, txtShadaiNo.Enter

        ' Whichever of these boxes gains focus, every listed box has its text selected, not only
        ' the sender.
        Try
            ' SelectAll on a box without focus only sets its selection range; the highlight
            ' appears when that box is entered.
            txtKanriNo.SelectAll()

            txtShadaiNo.SelectAll()
            txtShamei1.SelectAll()
            txtShamei2.SelectAll()
            txtShamei3.SelectAll()
            txtShamei4.SelectAll()
            txtShamei5.SelectAll()
            txtShamei6.SelectAll()
            txtShamei7.SelectAll()
            txtShamei8.SelectAll()
            txtShamei9.SelectAll()
            txtShamei10.SelectAll()
            txtShamei11.SelectAll()
            txtShamei12.SelectAll()
            txtShamei13.SelectAll()
            txtShamei14.SelectAll()

            txtSerial1.SelectAll()
            txtSerial2.SelectAll()
            txtSerial3.SelectAll()
            txtSerial4.SelectAll()
            txtSerial5.SelectAll()
            txtSerial6.SelectAll()
            txtSerial7.SelectAll()
            txtSerial8.SelectAll()
            txtSerial9.SelectAll()
            txtSerial10.SelectAll()
            txtSerial11.SelectAll()
            txtSerial12.SelectAll()
            txtSerial13.SelectAll()
            txtSerial14.SelectAll()
        Catch ex As Exception
            Call clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    '********************************************************************************
    '*　機能 ：タブ文字が入力されていないかをチェックする
    '*　　　：チェック対象文字 全ての半角文字と 全ての全角文字 (タブ文字)
    '*　戻り値　：True:OK  False:NG
    '********************************************************************************
    Private Function tabCheck(ByVal sender As Control) As Boolean
        ' Rejects the text if any tab character is present, wherever it is.
        If sender.Text.Contains(ControlChars.Tab) Then
            'W112D = "入力された{0}にタブ文字が含まれています。"
            Call MessageManager.DispMessage("W112D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, _
                                      MsgText(CInt(sender.Tag)))
            sender.Focus()
            ' False tells a caller that focus has already been moved back and a message shown.
            Return False
        Else
            Return True
        End If

    End Function
    '********************************************************************************
    '*　機能 ：バンチェック
    '*　　　：チェック対象文字 全ての半角文字と 全ての全角文字 
    '*　戻り値　：なし
    '********************************************************************************
    Private Sub ban_Check(ByVal sender As Control)
        ' clsCommon.IsBan returning False is treated as the text containing forbidden characters;
        ' True means nothing more is done.
        If Not clsCommon.IsBan(sender.Text) Then

            'W103D = "入力された{0}に使用禁止文字が含まれています。"
            Call MessageManager.DispMessage("W103D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, _
                                          MsgText(CInt(sender.Tag)))
            ' No return value; callers that need a result, such as kodokaNum_Check, return their
            ' own False after calling this.
            sender.Focus()
        End If
    End Sub

    '********************************************************************************
    '*　機能 ：コドカ項目に入力されたテキストのチェックを行う
    '*　　　：コドカ0,6～10は必ず入力を行わせる必要はないため、空を許容する
    '*　　　：コドカ6～10は数値のみしか許容しないため、上限下限をDBに持たずプログラム内で行う
    '*　　　：チェック対象 "・0　数値"
    '*　　　：　　　　　　 "・1　数値 小数点第一位まで"
    '*　　　：　　　　　　 "・2　半角英数字"
    '*　　　：　　　　　　 "・3　半角英数字"
    '*　　　：　　　　　　 "・4　半角英数字"
    '*　戻り値　：True:OK  False:NG
    '********************************************************************************
    Private Function kodokaNum_Check(ByVal senderCtrl As Control) As Boolean
        ' Tag selects both the range entry in rangeFrom2/rangeTo2 and the caption in MsgText2, so
        ' all three must be indexed the same way.
        Dim tagNum As Integer = CInt(senderCtrl.Tag)
        ' The shared flag is reset on every call; it holds the outcome of the latest check only.
        kodokaNumCheckError = False
        Dim rangeFromNum As Decimal
        Dim rangeToNum As Decimal
        Dim senderNum As Decimal

        '下限
        If Not String.IsNullOrEmpty(rangeFrom2(tagNum)) Then
            ' An empty limit leaves the Decimal at its default of 0, so a missing lower or upper
            ' bound is compared as 0 and shown as "0" in the message.
            rangeFromNum = Decimal.Parse(rangeFrom2(tagNum))
        End If
        '上限
        If Not String.IsNullOrEmpty(rangeTo2(tagNum)) Then
            ' Decimal.Parse throws on non-numeric limit text; this function has no catch, so the
            ' exception goes to the caller.
            rangeToNum = Decimal.Parse(rangeTo2(tagNum))
        End If

        ' Forbidden characters are reported by ban_Check with its own message, and the range check
        ' is skipped entirely.
        If Not clsCommon.IsBan(senderCtrl.Text) Then
            Call ban_Check(senderCtrl)
            Return False
        Else
            ' The number is parsed only after clsCommon.IsNumeric accepts the text; text it
            ' rejects falls to the empty-or-error branch below.
            If clsCommon.IsNumeric(senderCtrl.Text) Then
                'テキストボックスが数字化かのチェック 
                ' E123 が含まれていればエラー
                senderNum = Decimal.Parse(senderCtrl.Text)
                ' The exponent test, and the later leading and trailing period tests, run on the
                ' parsed Decimal's ToString, not on the raw text the user typed.
                If (senderNum.ToString.Contains("E") Or senderNum.ToString.Contains("e")) Then
                    kodokaNumCheckError = True

                ElseIf senderNum.ToString.Contains(".") Then
                    ' 小数点含む場合 DBのRange外　または　数値の先頭(.)が含まれている場合　または 数値の末尾に(.)が含まれている場合
                    If Not clsCommon.IsRange(senderNum, rangeFromNum, rangeToNum) _
                        Or senderNum.ToString.Substring(0, 1).Equals(".") _
                        Or senderNum.ToString.Substring(senderNum.ToString.Length - 1).Equals(".") Then
                        ' Example: with limits 0 and 100, "12.5" is in range and starts and ends
                        ' with a digit, so no error is raised; "150.5" is out of range and sets
                        ' the flag.
                        kodokaNumCheckError = True
                    End If

                Else
                    'センダーコントロールが範囲外、または先頭が(.)の場合
                    If Not clsCommon.IsRange(senderNum, rangeFromNum, rangeToNum) Or senderNum.ToString.Substring(0, 1).Equals(".") Then
                        ' Whole numbers are only range-checked and checked for a leading period.
                        ' With limits 0 and 10, "11" sets the flag while "7" passes.
                        kodokaNumCheckError = True

                    End If
                End If

            Else
                ' An empty box is accepted immediately, before the flag test, so numericFormat is
                ' not applied to it.
                If String.IsNullOrEmpty(senderCtrl.Text) Then
                    Return True

                Else
                    '空文字以外の数字化できないものをエラーとする
                    kodokaNumCheckError = True
                End If
            End If

            ' One message covers bad format and out-of-range alike, and shows the parsed limits as
            ' the allowed range.
            If kodokaNumCheckError Then
                'W102D = "入力された{0}に誤りがあります。設定範囲：{1} 〜 {2}"
                Call MessageManager.DispMessage("W102D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, _
                                      MsgText2(CInt(senderCtrl.Tag)), rangeFromNum.ToString(), rangeToNum.ToString())
                senderCtrl.Focus()
                Return False
            Else
                ' Reformatting happens only after the value has passed, so a rejected entry keeps
                ' the user's original text.
                Call numericFormat(senderCtrl)
                Return True
            End If
        End If
    End Function

    '*******************************************************************************
    '*　機能　：コントロールの使用可能・不可能設定
    '*　戻り値：　なし
    '*******************************************************************************
    Private Sub input_Control()
        ' The 14 model combo texts are read once up front; each row below then sets the state of
        ' its own serial box and shokken combo.
        Dim katashiki1 As String = cmbKatashiki1.Text
        Dim katashiki2 As String = cmbKatashiki2.Text
        Dim katashiki3 As String = cmbKatashiki3.Text
        Dim katashiki4 As String = cmbKatashiki4.Text
        Dim katashiki5 As String = cmbKatashiki5.Text
        Dim katashiki6 As String = cmbKatashiki6.Text
        Dim katashiki7 As String = cmbKatashiki7.Text
        Dim katashiki8 As String = cmbKatashiki8.Text
        Dim katashiki9 As String = cmbKatashiki9.Text
        Dim katashiki10 As String = cmbKatashiki10.Text
        Dim katashiki11 As String = cmbKatashiki11.Text
        Dim katashiki12 As String = cmbKatashiki12.Text
        Dim katashiki13 As String = cmbKatashiki13.Text
        Dim katashiki14 As String = cmbKatashiki14.Text

        '試作時処研入力可
        setEnableControlForKodoka(txtSerial1, True)
        ' Each row follows the same rule. 試作 enables the shokken combo and leaves the serial box
        ' enabled. 組立 enables the combo but disables the serial box. Any other value clears and
        ' disables the combo.
        If katashiki1.Equals("組立") OrElse katashiki1.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken1, True)
            If katashiki1.Equals("組立") Then
                setEnableControlForKodoka(txtSerial1, False)
            End If
        Else
            ' The selection is cleared before disabling, so a disabled combo never keeps a value
            ' from an earlier model choice.
            cmbShokken1.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken1, False)
        End If
        setEnableControlForKodoka(txtSerial2, True)
        If katashiki2.Equals("組立") OrElse katashiki2.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken2, True)
            If katashiki2.Equals("組立") Then
                setEnableControlForKodoka(txtSerial2, False)
            End If
        Else
            cmbShokken2.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken2, False)
        End If
        setEnableControlForKodoka(txtSerial3, True)
        If katashiki3.Equals("組立") OrElse katashiki3.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken3, True)
            If katashiki3.Equals("組立") Then
                setEnableControlForKodoka(txtSerial3, False)
            End If
        Else
            cmbShokken3.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken3, False)
        End If
        setEnableControlForKodoka(txtSerial4, True)
        If katashiki4.Equals("組立") OrElse katashiki4.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken4, True)
            If katashiki4.Equals("組立") Then
                setEnableControlForKodoka(txtSerial4, False)
            End If
        Else
            cmbShokken4.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken4, False)
        End If
        setEnableControlForKodoka(txtSerial5, True)
        If katashiki5.Equals("組立") OrElse katashiki5.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken5, True)
            If katashiki5.Equals("組立") Then
                setEnableControlForKodoka(txtSerial5, False)
            End If
        Else
            cmbShokken5.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken5, False)
        End If
        setEnableControlForKodoka(txtSerial6, True)
        If katashiki6.Equals("組立") OrElse katashiki6.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken6, True)
            If katashiki6.Equals("組立") Then
                setEnableControlForKodoka(txtSerial6, False)
            End If
        Else
            cmbShokken6.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken6, False)
        End If
        setEnableControlForKodoka(txtSerial7, True)
        If katashiki7.Equals("組立") OrElse katashiki7.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken7, True)
            If katashiki7.Equals("組立") Then
                setEnableControlForKodoka(txtSerial7, False)
            End If
        Else
            cmbShokken7.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken7, False)
        End If
        setEnableControlForKodoka(txtSerial8, True)
        If katashiki8.Equals("組立") OrElse katashiki8.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken8, True)
            If katashiki8.Equals("組立") Then
                setEnableControlForKodoka(txtSerial8, False)
            End If
        Else
            cmbShokken8.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken8, False)
        End If
        setEnableControlForKodoka(txtSerial9, True)
        If katashiki9.Equals("組立") OrElse katashiki9.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken9, True)
            If katashiki9.Equals("組立") Then
                setEnableControlForKodoka(txtSerial9, False)
            End If
        Else
            cmbShokken9.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken9, False)
        End If
        setEnableControlForKodoka(txtSerial10, True)
        If katashiki10.Equals("組立") OrElse katashiki10.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken10, True)
            If katashiki10.Equals("組立") Then
                setEnableControlForKodoka(txtSerial10, False)
            End If
        Else
            cmbShokken10.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken10, False)
        End If
        setEnableControlForKodoka(txtSerial11, True)
        If katashiki11.Equals("組立") OrElse katashiki11.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken11, True)
            If katashiki11.Equals("組立") Then
                setEnableControlForKodoka(txtSerial11, False)
            End If
        Else
            cmbShokken11.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken11, False)
        End If
        setEnableControlForKodoka(txtSerial12, True)
        If katashiki12.Equals("組立") OrElse katashiki12.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken12, True)
            If katashiki12.Equals("組立") Then
                setEnableControlForKodoka(txtSerial12, False)
            End If
        Else
            cmbShokken12.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken12, False)
        End If
        setEnableControlForKodoka(txtSerial13, True)
        If katashiki13.Equals("組立") OrElse katashiki13.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken13, True)
            If katashiki13.Equals("組立") Then
                setEnableControlForKodoka(txtSerial13, False)
            End If
        Else
            cmbShokken13.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken13, False)
        End If
        setEnableControlForKodoka(txtSerial14, True)
        If katashiki14.Equals("組立") OrElse katashiki14.Equals("試作") Then
            setEnableControlForKodoka(cmbShokken14, True)
            If katashiki14.Equals("組立") Then
                setEnableControlForKodoka(txtSerial14, False)
            End If
        Else
            cmbShokken14.SelectedIndex = -1
            setEnableControlForKodoka(cmbShokken14, False)
        End If
    End Sub

    '*******************************************************************************
    '*　機能　：ファイル登録処理
    '*　戻り値：　なし
    '*******************************************************************************
    Private Sub registrationDataFile()
        ' The work table supplies the column layout; exactly one row, built by getEntry from the
        ' form, is added and written.
        Dim dtTemp As DataTable = GetWorkDataTable()      'データファイル格納データテーブル

        Dim drTemp As DataRow
        Dim outputFilePath As String = String.Empty
        ' NewRow only creates a row with the table's schema; it must be added to Rows before
        ' fileOutput can write it.
        drTemp = dtTemp.NewRow
        dtTemp.Rows.Add(getEntry(drTemp))

        '編集モードの場合
        If editMode = 1 Then
            ' In edit mode the existing record's column 108, which holds its file path, is reused,
            ' so the old file is overwritten.
            outputFilePath = drKeninReqRowData.Item(108).ToString   'ファイルパス
        Else
            '登録データ識別の為、日時をファイル名に含める
            Dim fileFormatString As String = DateTime.Now.ToString(dateFormat)
            ' New records get a timestamped file name in My.Settings.DataFolder2, formatted with
            ' dateFormat, so two saves in the same formatted instant would share a name.
            outputFilePath = IO.Path.Combine(My.Settings.DataFolder2, "ERT_" & fileFormatString & ".dat") 'ファイルパス
        End If

        '出力データテーブルのファイル出力が正常に完了した場合
        If clsCommon.fileOutput(dtTemp, outputFilePath, dtTemp.Columns.Count - 1) Then
            ' The path is stored in column 108 only after the write succeeds, so the written file
            ' holds whatever getEntry had placed in that column.
            drTemp(108) = outputFilePath

            If editMode = 1 Then
                ' Copying ItemArray updates the existing dtKeninReq row in place, keeping
                ' drKeninReqRowData pointing at the same row.
                drKeninReqRowData.ItemArray = drTemp.ItemArray
            Else
                ' A new record is appended to dtKeninReq, and drKeninReqRowData is switched to it
                ' so that later saves of this record can take the edit-mode path.
                drKeninReqRowData = dtKeninReq.Rows.Add(drTemp.ItemArray)
            End If
        Else
            ' A failed write throws instead of returning, leaving dtKeninReq unchanged; the caller
            ' must catch it to report the file name.
            Throw New IOException("高度化事前入力ファイルの保存に失敗しました。" &
                                                "ファイル名：" & outputFilePath)
        End If
    End Sub
End Class
