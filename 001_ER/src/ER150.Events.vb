' Drives an entry screen whose 14 rows each hold a name text box, a label, a combo box and a
' serial text box, kept in index-matched arrays built on load. On load the screen title follows
' the shared edit mode, and the shared request row is copied into a fresh work row and shown on
' screen. Previous and Next change the shared page counter, then redraw through dispPanel. On
' close, the on-screen values are compared with the shared row to ask before discarding edits, and
' ER140 is shown again. A choice in a row's combo enables or clears the matching serial and combo
' controls.
Partial Public Class ER150
    Inherits BaseForm

    ' フォームロード時
    Private Sub ER150_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            clsLog.logger.Info(Name & "画面開始")

            ' ワークデータテーブル取得
            Dim dtWork As DataTable = GetWorkDataTable()

            shameiTexts = New TextBox(serialByteValue - 1) {}
            ' Index i holds the control of row i+1, and the selection handler at the end reaches
            ' these arrays by that index.
            shameiTexts = New TextBox() {txtShamei1, txtShamei2, txtShamei3, txtShamei4, txtShamei5, txtShamei6, txtShamei7, txtShamei8, txtShamei9, txtShamei10, txtShamei11, txtShamei12, txtShamei13, txtShamei14}

            dakokuLabels = New Label(serialByteValue - 1) {}
            dakokuLabels = New Label() {lblShokken1, lblShokken2, lblShokken3, lblShokken4, lblShokken5, lblShokken6, lblShokken7, lblShokken8, lblShokken9, lblShokken10, lblShokken11, lblShokken12, lblShokken13, lblShokken14}

            dakokuCombos = New ComboBox(serialByteValue - 1) {}

            dakokuCombos = New ComboBox() {cmbShokken1, cmbShokken2, cmbShokken3, cmbShokken4, cmbShokken5, cmbShokken6, cmbShokken7, cmbShokken8, cmbShokken9, cmbShokken10, cmbShokken11, cmbShokken12, cmbShokken13, cmbShokken14}

            serialTexts = New TextBox(serialByteValue - 1) {}
            serialTexts = New TextBox() {txtSerial1, txtSerial2, txtSerial3, txtSerial4, txtSerial5, txtSerial6, txtSerial7, txtSerial8, txtSerial9, txtSerial10, txtSerial11, txtSerial12, txtSerial13, txtSerial14}

            setCmb()

            ' The wait cursor is reset in Finally, so it returns to default even when loading
            ' fails.
            Me.Cursor = Cursors.WaitCursor

            '新規モードの時
            If modCommon.editMode = EnumItem.EditMode.Create Then
                Me.Text = "ER150：牽引車・被牽引車入力（新規） " + Application.ProductVersion
                Me.lblDisplayTitle.Text = "牽引車・被牽引車入力（新規）"

                'デフォルト：健診種別：社員（１）にをチェックする
                DirectCast(rdoKeninShu1, RadioButton).Checked = True
                rdoKeninShu1.ForeColor = Color.Blue
                ' Column 5 of the shared row is set to match the radio button checked by default,
                ' before the row is copied at 54.
                modCommon.drKeninReqRowData(5) = 1

                '変更モードの時
            ElseIf modCommon.editMode = EnumItem.EditMode.Update Then
                Me.Text = "ER150：牽引車・被牽引車入力（変更） " + Application.ProductVersion

                Me.lblDisplayTitle.Text = "牽引車・被牽引車入力（変更）"
                '引用モードの時
            ElseIf modCommon.editMode = EnumItem.EditMode.Quotation Then
                Me.Text = "ER150：牽引車・被牽引車入力（引用） " + Application.ProductVersion
                Me.lblDisplayTitle.Text = "牽引車・被牽引車入力（引用）"
            End If

            ' The row is added to the table first, and its values are then copied in from the
            ' shared row through ItemArray. The shared row is then used unchanged as the baseline
            ' for the change check on close.
            Dim newRow As DataRow = dtWork.NewRow()
            dtWork.Rows.Add(newRow)
            newRow.ItemArray = modCommon.drKeninReqRowData.ItemArray

            'データを画面にセットする
            setEntry(newRow)

            ' Runs after setEntry, so it sees the controls already filled with the loaded values.
            input_Control()

            'フォームの背景色の設定
            Me.BackColor = Color.LightYellow

            '初期表示するパネル情報
            Me.btnPrevious.Enabled = False
            ' The first page is shown, so only forward navigation is offered at the start.
            Me.btnNext.Enabled = True
            dispPanel(kodokaNumCheckError)

        Catch ex As Exception
            'キャッチした例外の内容をログに出力する
            '共通の例外処理
            clsCommon.DispSystemErrorMessage(ex)
            ' Abort marks the failed load for the caller, and Close still passes through
            ' FormClosing, which reports anything that is not Cancel or None without asking.
            DialogResult = DialogResult.Abort
            Me.Close()
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ' 「戻る」ボタンクリック
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        Try

            '前のページ数欄パネル表示
            intPage -= 1
            ' The counter is lowered before the call, because dispPanel chooses the page from it.
            dispPanel(kodokaNumCheckError)

        Catch ex As Exception
            'キャッチした例外の内容をログに出力する
            '共通の例外処理
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ' 「次へ」ボタンクリック
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Try
            '次のページ数欄パネル表示
            intPage += 1
            ' This mirrors the Previous handler, with the counter raised before the redraw.
            dispPanel(kodokaNumCheckError)

        Catch ex As Exception
            'キャッチした例外の内容をログに出力する
            '共通の例外処理
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ' 「閉じる」ボタンクリック
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Try

            ' Closing here normally leaves DialogResult unset, so FormClosing runs the
            ' unsaved-edit check.
            Me.Close()

        Catch ex As Exception
            'キャッチした例外の内容をログに出力する
            '共通の例外処理
            clsCommon.DispSystemErrorMessage(ex)
        End Try

    End Sub

    ' 画面を閉じる時の処理
    Private Sub EN150_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        Try
            ' Only a Cancel result checks for unsaved edits (None too: Mono leaves a modal Close at
            ' None); any other result closes without asking and is reported as OK.
            If DialogResult.Cancel.Equals(DialogResult) OrElse DialogResult.None.Equals(DialogResult) Then
                Dim isUpdate As Boolean = False
                ' The work table supplies only the column layout, and getEntry fills a new row
                ' from the current controls.
                Dim dtCheckChange As DataTable = GetWorkDataTable()

                Dim newRow As DataRow = dtCheckChange.NewRow()
                dtCheckChange.Rows.Add(getEntry(newRow))

                ' Columns from 5 up to three before the last are compared as strings, and the
                ' first difference ends the loop. For example, with 20 columns, columns 5 to 17
                ' are compared, while columns 0 to 4 and the last two are ignored.
                For i As Integer = 5 To dtCheckChange.Columns.Count - 3
                    If Not newRow(i).ToString.Equals(modCommon.drKeninReqRowData(i).ToString) Then
                        isUpdate = True
                        Exit For
                    End If
                Next

                If isUpdate Then
                    '画面で変更した項目がある場合

                    'メッセージID:Q104="データが更新されています。終了してもよろしいですか？"
                    If MessageManager.DispMessage("Q104D", MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        clsLog.logger.Info(Name & "画面終了")
                        ' Cancel is reported to the caller both when edits are discarded and when
                        ' nothing changed.
                        Me.DialogResult = DialogResult.Cancel
                        ' メモリ開放
                        MyBase.Dispose()
                        '①の行き先
                        ER140.Show()
                    Else
                        e.Cancel = True
                    End If

                Else
                    clsLog.logger.Info(Name & "画面終了")
                    Me.DialogResult = DialogResult.Cancel
                    ' メモリ開放
                    MyBase.Dispose()
                    '②の行き先
                    ER140.Show()
                End If
            Else
                clsLog.logger.Info(Name & "画面終了")
                ' Any other result, such as one set by a save path, closes without comparing and
                ' is reported as OK.
                Me.DialogResult = DialogResult.OK
                MyBase.Dispose()
                ER140.Show()
            End If

        Catch ex As Exception
            'キャッチした例外の内容をログに出力する
            '共通の例外処理
            clsCommon.DispSystemErrorMessage(ex)
            ' If closing fails, Abort is reported, and the form is disposed without showing ER140.
            DialogResult = DialogResult.Abort
            MyBase.Dispose()
        End Try

    End Sub


    ' 形式選択イベント
    Private Sub cmbKatashiki_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKatashiki1.SelectionChangeCommitted, cmbKatashiki2.SelectionChangeCommitted, cmbKatashiki3.SelectionChangeCommitted, cmbKatashiki4.SelectionChangeCommitted, cmbKatashiki5.SelectionChangeCommitted, cmbKatashiki6.SelectionChangeCommitted, cmbKatashiki7.SelectionChangeCommitted, cmbKatashiki8.SelectionChangeCommitted, cmbKatashiki9.SelectionChangeCommitted, cmbKatashiki10.SelectionChangeCommitted, cmbKatashiki11.SelectionChangeCommitted, cmbKatashiki12.SelectionChangeCommitted, cmbKatashiki13.SelectionChangeCommitted, cmbKatashiki14.SelectionChangeCommitted

        Try

            Dim cmbCtrl As Control = DirectCast(sender, Control)
            Dim ctrlPrefix As String = "cmbKatashiki"
            ' The row index comes from the digits after the prefix. For example, "cmbKatashiki12"
            ' gives "12", so the index is 11. A name without a numeric suffix throws, and the
            ' exception is handled by the Catch.
            Dim intKey As Integer = CInt(cmbCtrl.Name.Substring(ctrlPrefix.Length, cmbCtrl.Name.Length - ctrlPrefix.Length)) - 1
            If Not String.IsNullOrEmpty(cmbCtrl.Text) Then
                Dim shamei As String = cmbCtrl.Text
                ' Any non-empty choice first enables the serial box, and "組立" switches it off
                ' again just after.
                setEnableControlForKodoka(serialTexts(intKey), True)

                ' Only "組立" and "試作" enable the row's combo. "組立" also blanks and locks the serial
                ' box, while "試作" keeps it editable.
                If shamei.Equals("組立") OrElse shamei.Equals("試作") Then
                    setEnableControlForKodoka(dakokuCombos(intKey), True)
                    If shamei.Equals("組立") Then
                        serialTexts(intKey).Text = Nothing
                        setEnableControlForKodoka(serialTexts(intKey), False)
                    End If
                Else
                    ' Any other choice clears the row's combo selection and label and disables the
                    ' combo, so no stale value is left.
                    dakokuCombos(intKey).SelectedIndex = -1
                    setEnableControlForKodoka(dakokuCombos(intKey), False)
                    dakokuLabels(intKey).Text = Nothing
                End If
            Else
                ' An empty choice clears the combo and label the same way, but leaves the serial
                ' box's enabled state as it was.
                dakokuCombos(intKey).SelectedIndex = -1
                setEnableControlForKodoka(dakokuCombos(intKey), False)
                dakokuLabels(intKey).Text = Nothing
            End If

        Catch ex As Exception
            'キャッチした例外の内容をログに出力する
            '共通の例外処理
            clsCommon.DispSystemErrorMessage(ex)

        End Try

    End Sub

End Class
