' ER130 is a data-entry form for a new-inspection notification (新規検査等届出書). It can create, change
' or quote an entry. Load copies the baseline row drInitPreEntryRowData into a row of the work
' table and shows it in the controls. It then pages through panels using the shared intPage and
' kodokaNumCheckError. Registration and PDF output both save through registrationDataFile; output
' then switches the form to Update mode and builds the report from a row read back with getEntry.
' Closing compares the controls with the baseline row, asks before discarding changes, disposes
' the form and shows ER120.
Partial Public Class ER130
    Inherits BaseForm

    ''' <summary>
    ''' Prepares the form for the current editMode, fills the controls from the baseline row and
    ''' shows the first panel. On any exception it shows the error, sets Abort and closes the form.
    ''' </summary>
    Private Sub ER130_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' ログ書込
            clsLog.logger.Info(Me.Name & "画面開始")

            Dim dtEntryWork As DataTable

            '作業DB用データテーブルを取得する
            dtEntryWork = GetWorkDataTable()

            'コンボセット
            setCmb()

            ' カーソルを変更
            Me.Cursor = Cursors.WaitCursor

            '新規登録モードの場合
            If editMode = EnumItem.EditMode.Create Then
                ' In Create mode, checking rdoShubetsu1 raises btnShubetsu_CheckedChanged if the
                ' button was unchecked. That handler refills the axle combos and selects their
                ' first items, so the axle texts read into the baseline below reflect that reset.
                Me.Text = "ER130：新規検査等届出書入力（新規） " & Application.ProductVersion
                lblDisplayTitle.Text = "新規検査等届出書入力（新規）"

                'ファイルの種別に「新規」を設定しておく
                DirectCast(rdoShubetsu1, RadioButton).Checked = True

                rdoShubetsu1.ForeColor = Color.Blue

                '前軸車種を設定しておく
                drInitPreEntryRowData.Item(5) = 1
                ' Columns 5 to 7 of the baseline are seeded from the form's starting state. The
                ' closing check compares from column 5 onward, so an untouched new form is
                ' measured against these values.
                drInitPreEntryRowData.Item(6) = cmbZenjikusu.Text
                drInitPreEntryRowData.Item(7) = cmbKojikusu.Text

                '種別の設定
                lblShubetsu.Text = rdoShubetsu1.Text
                '更新モードの場合
            ElseIf editMode = EnumItem.EditMode.Update Then
                Me.Text = "ER130：新規検査等届出書入力（変更） " & Application.ProductVersion
                lblDisplayTitle.Text = "新規検査等届出書入力（変更）"
                '引用の場合
            ElseIf editMode = EnumItem.EditMode.Quotation Then
                Me.Text = "ER130：新規検査等届出書入力（引用） " & Application.ProductVersion
                lblDisplayTitle.Text = "新規検査等届出書入力（引用）"
            End If


            '自由入力欄clear
            txtJiyuNyuryoku.Clear()

            '作業用データテーブルに行データを追加する
            Dim drEntry As DataRow = dtEntryWork.NewRow()
            ' The new row joins the work table first and only then receives the baseline's values
            ' wholesale through ItemArray, so its column layout must match drInitPreEntryRowData.
            dtEntryWork.Rows.Add(drEntry)

            'テーブルに登録されている値を各項目に表示する 20190109
            drEntry.ItemArray = drInitPreEntryRowData.ItemArray

            ' テキストボックス等に値を設定する
            Call setEntry(drEntry)

            input_Control()

            BackColor = Color.LightYellow

            '前へボタンは使用不可
            btnPrevious.Enabled = False
            '次へボタンを使用可能にする
            btnNext.Enabled = True

            '画面の初期表示と、前へ、次へボタンを押した時の処理。
            dispPanel(kodokaNumCheckError)

        Catch ex As System.Exception
            ' Abort is neither Cancel nor None, so the FormClosing raised by Close skips the
            ' unsaved-change prompt and takes its last branch, which returns to ER120.
            clsCommon.DispSystemErrorMessage(ex)

            DialogResult = DialogResult.Abort
            Me.Close()
        Finally
            ' カーソルを元に戻す
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' intPage is shared with dispPanel, which redraws from it. This handler does not check the
    ''' range itself; Load disables this button for the first page.
    ''' </summary>
    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        Try
            '戻るページ番号を保持
            intPage -= 1

            ' 実行時と同様の処理を実行
            dispPanel(kodokaNumCheckError)
        Catch ex As System.Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves one page forward and redraws through the same dispPanel path used at load.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Try
            '次のページへ移動するために、ページ番号を保持
            intPage += 1

            ' 実行時と同様の処理を実行
            Call dispPanel(kodokaNumCheckError)
        Catch ex As System.Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Close leaves DialogResult as it is (normally None), so FormClosing runs its change check
    ''' before returning to ER120.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Try
            'ER120に遷移
            Me.Close()
        Catch ex As System.Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles every way the form closes. Cancel or None means nothing was registered, so current
    ''' values are compared with the baseline and the user confirms any loss. Any other result
    ''' closes directly. Every completed path disposes the form and shows ER120.
    ''' </summary>
    Private Sub EN130_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            'キャンセルボタンを押して遷移してきた場合
            If DialogResult = Windows.Forms.DialogResult.Cancel OrElse DialogResult = Windows.Forms.DialogResult.None Then
                '登録内容と現在の内容に変更がないか判断
                Dim EntryChangeFlg As Boolean = False

                Dim dtEntryWork As DataTable

                '作業DB用データテーブルを取得する
                dtEntryWork = GetWorkDataTable()

                '作業用データテーブルに行データを追加する
                Dim drEntry As DataRow = dtEntryWork.NewRow()
                ' The comparison below reads drEntry, so it depends on getEntry filling the row
                ' passed to it.
                dtEntryWork.Rows.Add(getEntry(drEntry))

                '内容に変更がないか判断
                For i As Integer = 5 To dtEntryWork.Columns.Count - 3
                    ' Values are compared as strings from column 5 up to the third-last column.
                    ' With 20 columns, indices 5 to 17 are checked, and the first difference ends
                    ' the loop.
                    If Not drEntry(i).ToString.Equals(drInitPreEntryRowData.Item(i).ToString()) Then
                        EntryChangeFlg = True
                        Exit For
                    End If
                Next

                '変更がある場合
                If EntryChangeFlg Then
                    '確認メッセージを表示
                    If MessageManager.DispMessage("Q104D", MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        ' ログ書込
                        clsLog.logger.Info(Me.Name & "画面終了")

                        ' Answering Yes discards the edits: the form is disposed inside its own
                        ' closing event and ER120 is shown again.
                        DialogResult = DialogResult.Cancel
                        Me.Dispose()

                        ER120.Show()
                    Else
                        ' Answering No cancels the close, so the form stays open with its edits.
                        e.Cancel = True
                    End If
                Else
                    ' ログ書込
                    clsLog.logger.Info(Me.Name & "画面終了")

                    DialogResult = DialogResult.Cancel
                    Me.Dispose()

                    ER120.Show()
                End If
            Else
                ' ログ書込
                clsLog.logger.Info(Me.Name & "画面終了")

                ' Reached after registration, which sets OK, or after a load failure set Abort.
                ' Both cases close without comparing values.
                DialogResult = DialogResult.OK
                Me.Dispose()

                ER120.Show()
            End If
        Catch ex As System.Exception
            clsCommon.DispSystemErrorMessage(ex)

            DialogResult = DialogResult.Abort
            ' On an error while closing, the form is still disposed, but ER120 is not shown again.
            Me.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' 種別ボタンを変更したとき
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnShubetsu_CheckedChanged(sender As Object, e As EventArgs) Handles rdoShubetsu3.CheckedChanged, rdoShubetsu2.CheckedChanged, rdoShubetsu1.CheckedChanged
        ' Shared CheckedChanged handler for the three type buttons. It highlights the checked
        ' button in blue, copies its text to lblShubetsu, reloads the axle combos for that type
        ' and re-evaluates which inputs are active.
        Dim ctrl As Control
        Dim rdo As RadioButton
        Dim buttonNm As String, indexStr As String
        Dim index As Integer

        Try
            ctrl = DirectCast(sender, Control)
            rdo = TryCast(sender, RadioButton)
            buttonNm = "btnShubetsu"
            ' The index is taken as the characters after the first eleven, the length of
            ' "btnShubetsu". The control names start with "rdoShubetsu", which is also eleven
            ' characters, so "rdoShubetsu2" gives "2" and index 2.
            indexStr = ctrl.Name.Substring(buttonNm.Length, ctrl.Name.Length - buttonNm.Length)

            index = CInt(indexStr)

            If rdo IsNot Nothing Then
                ' CheckedChanged fires for both the button being cleared and the one being set, so
                ' the work runs only for the checked one, once per switch.
                If rdo.Checked Then
                    rdoShubetsu1.ForeColor = Color.Black
                    rdoShubetsu2.ForeColor = Color.Black
                    rdoShubetsu3.ForeColor = Color.Black

                    '選択されたボタンによって色を変更
                    Select Case index
                        Case 1
                            lblShubetsu.Text = rdoShubetsu1.Text
                            rdoShubetsu1.ForeColor = Color.Blue
                        Case 2
                            lblShubetsu.Text = rdoShubetsu2.Text
                            rdoShubetsu2.ForeColor = Color.Blue
                        Case Else
                            lblShubetsu.Text = rdoShubetsu3.Text
                            rdoShubetsu3.ForeColor = Color.Blue
                    End Select

                    '該当の軸数をセット
                    setJikusuCmb()

                    ' setJikusuCmb refills the lists, so both axle combos are put back on their
                    ' first item before input_Control reads them.
                    cmbZenjikusu.SelectedIndex = 0
                    cmbKojikusu.SelectedIndex = 0

                    '軸数によってコントロールのアクティブ状態を変更
                    input_Control()
                End If
            End If
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Imports one entry from a user-chosen CSV file through ER410 and loads it into the form.
    ''' Parse errors are logged to a file named after the CSV.
    ''' </summary>
    Private Sub btnCsv_Click(sender As Object, e As EventArgs) Handles btnCsv.Click
        Dim ofd As OpenFileDialog
        Dim ER410CsvIF As ER410
        Dim drCsvEntry As DataRow
        Dim csvLogFileDate As String

        Try
            ofd = clsCommon.GetReadCsvDialog()
            ER410CsvIF = New ER410
            'CSVファイル側のログの年月をつける
            csvLogFileDate = DateTime.Now.ToString(dateFormat)

            ' カーソルを変更
            Me.Cursor = Cursors.WaitCursor

            ' 表示初期設定
            ofd.InitialDirectory = System.IO.Path.GetFullPath(My.Settings.CSVInputFolder)
            ofd.Title = My.Settings.CSVCmndlgTitle
            If ofd.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                ' 拡張子チェック
                If ofd.FileName.EndsWith(".csv") Or ofd.FileName.EndsWith(".csV") Or ofd.FileName.EndsWith(".cSv") Or ofd.FileName.EndsWith(".cSV") Or ofd.FileName.EndsWith(".Csv") Or ofd.FileName.EndsWith(".CsV") Or ofd.FileName.EndsWith(".CSv") Or ofd.FileName.EndsWith(".CSV") Then

                    'ERR120-List20(20190213)_check用登録画面のCSV読み込み時にエラーログに年月がつくように
                    csvErrLogPath = ofd.FileName.Replace(ofd.FileName.Substring(ofd.FileName.Length - 4), "") & "_" & csvLogFileDate & ".log"

                    ' csvErrLogPath is the chosen path with its extension text removed, then "_",
                    ' the current time in dateFormat and ".log". For example, data.csv gives
                    ' data_<date>.log in the same folder. ReadInterfaceFile returns Nothing when
                    ' its key-field check fails, and the form is then left unchanged.
                    drCsvEntry = ER410CsvIF.ReadInterfaceFile(ofd.FileName, csvErrLogPath)

                    ' 重要項目のチェックでエラーがあった場合
                    If drCsvEntry Is Nothing Then
                        Exit Sub
                    End If

                    ' 読み込んだCSVファイルの内容を設定
                    setCsvEntry(drCsvEntry)

                    ' After the CSV values are placed, input states are re-evaluated and the
                    ' numeric fields are reformatted.
                    input_Control()

                    csvNumericFormat()

                    ' 拡張子がCSVでない場合
                Else
                    ' The extension test above covers all eight casings of ".csv". Any other file
                    ' is rejected with E602D, naming the file.
                    MessageManager.DispMessage("E602D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, ofd.FileName)
                    Exit Sub

                End If

            End If


        Catch ex As FormatException
            ' A FormatException from reading the CSV is reported with the path of the log file
            ' that records it.
            MessageManager.DispMessage("E601D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, csvErrLogPath)
            Exit Sub

        Catch ex As System.Exception
            clsCommon.DispSystemErrorMessage(ex)
        Finally
            ' カーソルを元に戻す
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' [出力]ボタン(Pdf作成)イベント 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOutput_Click(sender As Object, e As EventArgs) Handles btnOutput.Click
        ' Creates the PDF for the selected type. It validates the sizes, asks for a save path,
        ' saves the entry, switches the form to Update mode and opens the finished PDF on request.
        Dim sfd As SaveFileDialog
        Dim dtToday As DateTime
        Dim datePart As String
        Dim reportFileName As String
        Dim dtEntryWork As DataTable

        Dim drForm As DataRow
        Dim bRet As Boolean
        Dim findControl As Control
        Dim strOutputName As String
        Dim ER310Report As ER310
        Dim ER320Report As ER320
        Dim ER330Report As ER330

        Try
            '保存ダイアログ用インスタンスを取得
            sfd = clsCommon.GetSavePdfDialog()

            'ファイル名の後ろの文字列を作成
            dtToday = DateTime.Now
            datePart = dtToday.ToString(dateFormat)
            reportFileName = String.Empty

            '作業DB用データテーブルを取得する
            dtEntryWork = GetWorkDataTable()

            bRet = False
            strOutputName = String.Empty

            ' カーソルを変更
            Me.Cursor = Cursors.WaitCursor

            'サイズチェック
            findControl = lblWheelbaseCal
            'サイズチェック
            If Not kodokaNum_Check(findControl) Then
                ' A failed size check ends the handler here; Finally still restores the cursor.
                Exit Sub
            End If

            ' The suggested file name follows the type. Types 1 and 3 with a rear axle count of 1
            ' or 2 use the standard name, type 2 uses the bracketed variant, and type 3 with 3
            ' rear axles uses the 3-axle trailer name.
            If rdoShubetsu1.Checked Then
                sfd.FileName = "新規検査等届出書_" & datePart & ".pdf"
            ElseIf rdoShubetsu2.Checked Then
                sfd.FileName = "新規検査等届出書（括弧書き用）_" & datePart & ".pdf"
            ElseIf rdoShubetsu3.Checked And (cmbKojikusu.Text.Equals("1") Or cmbKojikusu.Text.Equals("2")) Then
                sfd.FileName = "新規検査等届出書_" & datePart & ".pdf"
            ElseIf rdoShubetsu3.Checked And cmbKojikusu.Text.Equals("3") Then
                sfd.FileName = "新規検査等届出書（３軸トレーラ用）_" & datePart & ".pdf"
            End If

            ' 表示初期設定
            sfd.InitialDirectory = System.IO.Path.GetFullPath(My.Settings.ReportOutputFolder)
            sfd.Title = My.Settings.CmndlgTitle

            ' Cancelling the dialog changes nothing. Accepting it saves the entry before any PDF
            ' is produced, so the saved data matches what is printed.
            If sfd.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                '作業データから取得（日付複写）
                Call registrationDataFile()

                ' Once saved, the entry exists, so the form carries on as a change of it.
                editMode = EnumItem.EditMode.Update

                'ER130：新規検査等届出書入力（変更）
                Me.Text = "ER130：新規検査等届出書入力（変更） " & Application.ProductVersion
                lblDisplayTitle.Text = "新規検査等届出書入力（変更）"

                '作業DB用データテーブルの１行目を取得する
                drForm = dtEntryWork.NewRow()

                '作業用データテーブルに行データを追加する
                dtEntryWork.Rows.Add(getEntry(drForm))

                '新規検査等届出は通常の帳票と、括弧書きありの帳票の二種類存在する
                If rdoShubetsu1.Checked Then
                    ''新規検査等届出書(印刷ボタン除く)印刷処理

                    ER310Report = New ER310
                    bRet = ER310Report.CreateReport(drForm, sfd.FileName)
                    strOutputName = "新規検査等届出書"

                ElseIf rdoShubetsu2.Checked Then
                    ''新規検査等届出書(括弧書きあり)印刷処理

                    ER320Report = New ER320
                    bRet = ER320Report.CreateReport(drForm, sfd.FileName)
                    strOutputName = "新規検査等届出書（括弧書き用）"
                ElseIf rdoShubetsu3.Checked And (cmbKojikusu.Text.Equals("1") Or cmbKojikusu.Text.Equals("2")) Then
                    ' Type 3 with one or two rear axles uses the same ER310 layout as type 1. Only
                    ' three rear axles selects ER330.
                    ER310Report = New ER310
                    bRet = ER310Report.CreateReport(drForm, sfd.FileName)
                    strOutputName = "新規検査等届出書"
                ElseIf rdoShubetsu3.Checked And cmbKojikusu.Text.Equals("3") Then
                    ER330Report = New ER330
                    bRet = ER330Report.CreateReport(drForm, sfd.FileName)
                    strOutputName = "新規検査等届出書（３軸トレーラ用）"
                End If

                ' bRet stays False when no type branch matched or the report failed, and no
                ' message is shown then. After the OK message, the PDF opens in the program
                ' associated with its file type.
                If bRet Then
                    '処理終了メッセージ表示
                    If MessageManager.DispMessage("I105D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, strOutputName) = Windows.Forms.DialogResult.OK Then

                        '既定のアプリケーションで起動
                        System.Diagnostics.Process.Start(sfd.FileName)

                    End If
                End If

            End If

        Catch ex As System.Exception
            clsCommon.DispSystemErrorMessage(ex)
        Finally
            ' カーソルを元に戻す
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' [登録]ボタンイベント 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnRegistration_Click(sender As Object, e As EventArgs) Handles btnRegistration.Click
        ' Validates the sizes, confirms with Q103D (Yes by default), saves the entry and closes
        ' with OK.
        Try

            ' カーソルを変更
            Me.Cursor = Cursors.WaitCursor

            Dim findControl As Control = lblWheelbaseCal
            'サイズチェック
            If Not kodokaNum_Check(findControl) Then
                Exit Sub
            End If

            '登録確認メッセージ
            If MessageManager.DispMessage("Q103D", MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                Application.DoEvents()

                '新規検査等届出書(印刷ボタン除く)の項目を登録
                registrationDataFile()

                ' OK makes FormClosing skip the change comparison, since the data has just been
                ' saved.
                DialogResult = DialogResult.OK
                Me.Close()
            End If
        Catch ex As System.Exception
            clsCommon.DispSystemErrorMessage(ex)
        Finally
            ' カーソルを元に戻す
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' 前後軸数選択時に、コントロールのアクティブ状態を判断
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub jikusu_Leave(sender As System.Object, e As System.EventArgs) Handles cmbKojikusu.Validated, cmbZenjikusu.Validated
        ' Runs on Validated of both axle combos, so input states are updated once the chosen axle
        ' count has passed validation.
        Try
            'コントロールのアクティブ状態を判断
            input_Control()
        Catch ex As System.Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 車名コードの離脱イベントを定義
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub txtShameiCd_Leave(sender As Object, e As EventArgs) Handles txtShameiCd.Leave
        ' Handles leaving the vehicle-name code field. The code is normalised to half-width
        ' digits, checked for size and looked up in the master. txtShamei is then filled or
        ' cleared, and locked or unlocked: code "999" allows the name to be typed directly.
        Try
            Dim ctrl As Control = DirectCast(sender, Control)
            Dim Value1Name As String

            '半角数字に変換
            numericFormat(ctrl)
            ' The lookup uses the converted text, so full-width digits match the same master entry
            ' as half-width ones.
            Value1Name = InitPreEntryMaster.GetValue1(InitPreEntryMasterKbn.Shamei, ctrl.Text)

            '数値サイズチェック
            If Not kodokaNumCheckError AndAlso Not kodokaNum_Check(ctrl) Then
                ' The size check runs only while kodokaNumCheckError is False. A failed check
                ' leaves before the master handling, so txtShamei keeps its current state.
                kodokaNumCheckError = False
                Exit Sub
            End If

            ' An empty code clears and locks the name and moves focus on to the chassis-number
            ' combo.
            If Not String.IsNullOrEmpty(ctrl.Text) Then
                If Not String.IsNullOrEmpty(Value1Name) Then
                    '直接入力の制御 20190217
                    If txtShamei.Enabled Then
                        '車名コードが「999」の時
                        If ctrl.Text.Equals("999") Then
                            '直接入力の表示
                            txtShamei.Enabled = True
                            txtShamei.BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR

                            txtShamei.Focus()
                            ' While the name is already unlocked for "999", a typed name is kept;
                            ' the master value is only a default for an empty field.
                            If String.IsNullOrEmpty(txtShamei.Text) Then
                                txtShamei.Text = Value1Name
                            End If
                        Else
                            '直接入力の非表示
                            txtShamei.Enabled = False
                            txtShamei.BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR

                            ' Any other known code locks the name and overwrites it with the
                            ' master value. For example, changing from 999 to 123 replaces a typed
                            ' name.
                            cmbShadaiNoCd.Focus()
                            '車名にもマスタの値をセット
                            txtShamei.Text = Value1Name
                        End If
                    Else
                        '車名にもマスタの値をセット
                        txtShamei.Text = Value1Name

                        ' When the name was locked, it always takes the master value first; "999"
                        ' then unlocks it so that value can be edited.
                        If ctrl.Text.Equals("999") Then
                            '直接入力の制御 20190217
                            txtShamei.Enabled = True
                            txtShamei.BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR

                            txtShamei.Focus()
                        End If
                    End If
                Else
                    'マスタに登録がない場合
                    MessageManager.DispMessage("W108D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, MsgText(13))

                    ' A code not found in the master shows W108D, keeps focus on the code and
                    ' clears and locks the name.
                    ctrl.Focus()
                    '直接入力の制御 20190217
                    txtShamei.Enabled = False
                    txtShamei.Clear()
                    txtShamei.BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR
                End If
            Else
                '直接入力の制御 20190217
                txtShamei.Enabled = False
                txtShamei.Clear()
                txtShamei.BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR

                cmbShadaiNoCd.Focus()
            End If
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    '車台番号選択変更時
    Private Sub cmbShadaiNoCd_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbShadaiNoCd.SelectedIndexChanged
        ' Mirrors the chosen chassis-number code into lblShadaiNoCd and validates the code
        ' together with txtShadaiNo.
        Dim ShadaiNoCdText As String
        Dim ErrMsgID As String

        Try
            ShadaiNoCdText = cmbShadaiNoCd.Text

            ' The "国" code is shown as an empty label; every other code is shown as selected.
            If (ShadaiNoCdText.Equals("国")) Then
                lblShadaiNoCd.Text = String.Empty
            Else
                lblShadaiNoCd.Text = cmbShadaiNoCd.Text
            End If

            ' CheckShadaiNo returns a message ID on a mismatch and an empty string otherwise. The
            ' message is shown and focus moves to the number field so it can be corrected.
            ErrMsgID = clsCommon.CheckShadaiNo(cmbShadaiNoCd.Text, txtShadaiNo.Text)

            If ErrMsgID <> String.Empty Then
                MessageManager.DispMessage(ErrMsgID, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                txtShadaiNo.Focus()
            End If
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub
End Class
