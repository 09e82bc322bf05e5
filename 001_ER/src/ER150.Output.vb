' Code-behind for the tow vehicle and towed vehicle entry form, covering saving with PDF output,
' saving alone, the registration office combos and loading an existing record back into the
' controls. Both buttons call registrationDataFile first. The output button then switches the form
' to change mode through editMode, rebuilds a row with getEntry and passes it to
' ER340.CreateReport. setCmb binds fourteen sets of office, type and paper combos to master
' tables, and setEntry then copies a 107-column row into those controls, so binding must come
' before loading. The column layout in setEntry repeats in blocks of seven, one block per vehicle
' slot.
Partial Public Class ER150
    Inherits BaseForm

    ''' <summary>
    ''' [出力]押下処理
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub btnOutput_Click(sender As System.Object, e As System.EventArgs) Handles btnOutput.Click
        ' Any exception from the dialog, the save, the report or opening the file is shown by
        ' DispSystemErrorMessage, and the Finally block restores the cursor in every case.
        Try
            ' The dialog comes preconfigured from clsCommon; only its file name, starting folder
            ' and title are set here.
            Dim saveDialog As SaveFileDialog = clsCommon.GetSavePdfDialog()
            Dim dtmNow As Date = Date.Now
            ' One timestamp is taken up front, so the suggested file name reflects the moment the
            ' button was pressed, not when the dialog closed.
            Dim strOutputDate As String = dtmNow.ToString(dateFormat)
            Dim strTitle As String = String.Empty
            ' The work table supplies the column schema, so the row built later from it has every
            ' column getEntry and the report expect.
            Dim wkDt As DataTable = Me.GetWorkDataTable()
            Dim wkRow As DataRow
            Dim result As Boolean
            Dim displayMes As String = String.Empty

            ' The wait cursor is set before the dialog opens and stays on after it closes, through
            ' the save and the report.
            Me.Cursor = Cursors.WaitCursor

            ' Suggested name is a fixed prefix plus the timestamp in dateFormat, so repeated
            ' outputs do not propose the same file name.
            saveDialog.FileName = "牽引車・被牽引車_" & strOutputDate & ".pdf"
            ' GetFullPath turns a relative folder in the settings into an absolute path against
            ' the process's current directory, which the dialog needs as its starting folder.
            saveDialog.InitialDirectory = IO.Path.GetFullPath(My.Settings.ReportOutputFolder)
            saveDialog.Title = My.Settings.CmndlgTitle2

            '保存ダイアログの表示
            If (saveDialog.ShowDialog = Windows.Forms.DialogResult.OK) Then
                ' Processes pending window messages so the form can repaint where the closed
                ' dialog was before the save and report run on the UI thread.
                Application.DoEvents()
                '登録処理
                registrationDataFile()
                'モードを編集に変更
                editMode = 1
                ' From here on the form title and heading show change mode, matching editMode = 1
                ' above, because the record now exists after registrationDataFile.
                Me.Text = "ER150：牽引車・被牽引車入力（変更） " & Application.ProductVersion
                lblDisplayTitle.Text = "牽引車・被牽引車入力（変更）"
                '帳票出力
                '行作成
                wkRow = wkDt.NewRow()
                '行編集
                wkDt.Rows.Add(getEntry(wkRow))
                ' The report is built from the row just added to the work table, not from the
                ' saved data, so it shows exactly what getEntry read from the controls.
                Dim report As New ER340
                ' The chosen path comes straight from the dialog. If CreateReport returns False,
                ' no message appears and no file opens, but the save and the mode change above
                ' have already happened.
                result = report.CreateReport(wkRow, saveDialog.FileName)

                ' This text is the only argument passed with message I105D.
                displayMes = "牽引車・被牽引車"
                '登録完了メッセージを表示する。
                If result Then
                    ' The PDF opens only after the user acknowledges the completion message with
                    ' OK.
                    If MessageManager.DispMessage("I105D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, New String() {displayMes}) = Windows.Forms.DialogResult.OK Then
                        ' Process.Start with a file path opens it in whatever application the
                        ' system associates with .pdf files.
                        System.Diagnostics.Process.Start(saveDialog.FileName)
                    End If
                End If

            End If
        Catch ex As Exception
            ' Errors are shown here instead of propagating, so the button handler never ends the
            ' application.
            clsCommon.DispSystemErrorMessage(ex)
        Finally
            ' Runs on success, on cancel and after an error, so the wait cursor never stays on.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' [登録]押下処理
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub btnRegistration_Click(sender As System.Object, e As System.EventArgs) Handles btnRegistration.Click
        ' Same save routine as the output button, but with a Yes/No confirmation first and no
        ' report.
        Try
            ' The wait cursor is set before the confirmation box, so it shows while the question
            ' is open. The Finally block resets it either way.
            Me.Cursor = Cursors.WaitCursor

            ' Message Q106D takes an empty argument array. Any answer other than Yes leaves the
            ' form open and saves nothing.
            If (MessageManager.DispMessage("Q106D", MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1, New String() {}) = Windows.Forms.DialogResult.Yes) Then
                ' Gives the form a chance to repaint after the message box closes, before the save
                ' runs.
                Application.DoEvents()
                '登録処理
                registrationDataFile()
                ' A caller that opened this form with ShowDialog receives OK and can tell that a
                ' save took place. Cancelling at the prompt or an exception leaves this unset.
                DialogResult = System.Windows.Forms.DialogResult.OK
                ' If registrationDataFile throws, execution jumps to the Catch and the form stays
                ' open with the user's input intact.
                Me.Close()
            End If
        Catch ex As Exception
            ' Reports the failure without closing the form, so the user can retry.
            clsCommon.DispSystemErrorMessage(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' 陸運局選択イベント
    ''' </summary>
    ''' <param name="sender">イベント発生オブジェクト</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Private Sub cmbShokken_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbShokken1.SelectionChangeCommitted, cmbShokken2.SelectionChangeCommitted, cmbShokken3.SelectionChangeCommitted, cmbShokken4.SelectionChangeCommitted, cmbShokken5.SelectionChangeCommitted, cmbShokken6.SelectionChangeCommitted, cmbShokken7.SelectionChangeCommitted, cmbShokken8.SelectionChangeCommitted, cmbShokken9.SelectionChangeCommitted, cmbShokken10.SelectionChangeCommitted, cmbShokken11.SelectionChangeCommitted, cmbShokken12.SelectionChangeCommitted, cmbShokken13.SelectionChangeCommitted, cmbShokken14.SelectionChangeCommitted
        ' One handler serves all fourteen office combos and tells them apart only by the number at
        ' the end of the sender's name.
        Try
            ' Only Name and Text are used, so the sender is treated as a plain Control.
            Dim cmb As Control = DirectCast(sender, Control)
            Dim prefix As String = "lblShokken"
            ' The "lblShokken" prefix only supplies a length, and "cmbShokken" has the same 10
            ' characters. For example, cmbShokken7 gives Substring(10, 1) = "7", then CInt gives
            ' 7, minus one gives index 6 into the zero-based dakokuLabels. A name without digits
            ' after the prefix makes CInt throw, and the Catch below reports it.
            Dim index As Integer = CInt(cmb.Name.Substring(prefix.Length, cmb.Name.Length - prefix.Length)) - 1
            ' The combo's Text is its display text, from the Value1 column bound in setCmb, not
            ' the code in SelectedValue.
            If Not String.IsNullOrEmpty(cmb.Text) Then
                ' The entry "国" deliberately produces a blank label, the same rule setEntry
                ' applies when it fills lblShokken1 to lblShokken14 from the row.
                If cmb.Text.Equals("国") Then
                    dakokuLabels(index).Text = String.Empty
                Else
                    dakokuLabels(index).Text = cmb.Text
                End If
            Else
                ' An empty selection also clears the label, so an earlier choice never remains
                ' shown.
                dakokuLabels(index).Text = String.Empty
            End If
        Catch ex As Exception
            ' A bad index, such as a label array shorter than fourteen, is reported here instead
            ' of crashing the handler.
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' 編集モード時を考慮、編集した値を画面に設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setEntry(wkRow As DataRow)
        ' In new-entry mode (editMode 0) nothing is copied, and every control keeps the state it
        ' had after setCmb and form initialisation.
        If editMode = 0 Then
            Exit Sub
        End If
        '原紙検印 
        If Not String.IsNullOrEmpty(wkRow(5).ToString) Then
            '項番5
            Select Case CInt(wkRow(5).ToString)
                ' Column 5 is expected to be numeric. A non-numeric value makes CInt throw, and
                ' since setEntry has no Try the exception goes to its caller. A number other than
                ' 1 or 2 leaves both radio buttons as they were.
                Case 1
                    CType(rdoKeninShu1, RadioButton).Checked = True
                Case 2
                    CType(rdoKeninShu2, RadioButton).Checked = True
            End Select
        Else
            ' An empty column 5 falls back to the first option, so one of the two radio buttons is
            ' always checked after an empty value.
            CType(rdoKeninShu1, RadioButton).Checked = True
        End If
        '車台番号
        '項番6
        txtShadaiNo.Text = wkRow(6).ToString
        ' Column 2 is read only for its first character. Column 6 alone fills the chassis number
        ' text box.
        Dim cdvalue As String = wkRow(2).ToString
        If cdvalue <> String.Empty Then
            ' The combo is set only when the first character passes Utility.IsZenkaku. Otherwise
            ' cmbShadaiNoCd keeps its current selection.
            If navi_app.common.Utility.IsZenkaku(cdvalue.Substring(0, 1)) Then
                ' Assigning Text selects the item whose display text (Value1, bound in setCmb)
                ' matches this one character. If no item matches, no item is selected.
                cmbShadaiNoCd.Text = cdvalue.Substring(0, 1)
            End If
        End If
        '管理No
        '項番7
        txtKanriNo.Text = wkRow(7).ToString
        '車名CD1
        '項番8
        txtShameiCd1.Text = wkRow(8).ToString
        '車名1
        '項番9
        txtShamei1.Text = wkRow(9).ToString
        '型式・類別区分1
        '項番10
        cmbKatashiki1.SelectedValue = wkRow(10).ToString
        'シリアルNo1
        '項番12
        txtSerial1.Text = wkRow(12).ToString
        '陸運局1(略称)
        '項番11
        cmbShokken1.SelectedValue = wkRow(11).ToString
        '項番13
        If wkRow(13).ToString.Equals("国") Then
            ' Slot 1 uses columns 8 to 14, and each later slot starts seven columns further on.
            ' The office combo at column 11 comes before the serial at column 12, and the label at
            ' column 13 after it. For slot 3 the base is 8 + 7 × 2 = 22: code 22, name 23, type
            ' 24, office 25, serial 26, office label 27, paper 28.
            lblShokken1.Text = String.Empty
        Else
            ' The label is set explicitly because assigning SelectedValue from code does not raise
            ' SelectionChangeCommitted, so cmbShokken_SelectionChangeCommitted would not fill it.
            lblShokken1.Text = wkRow(13).ToString
        End If
        '登録用紙1
        '項番14
        cmbNR1.SelectedValue = wkRow(14).ToString

        '車名CD2
        '項番15
        txtShameiCd2.Text = wkRow(15).ToString
        '車名2
        '項番16
        txtShamei2.Text = wkRow(16).ToString
        '型式・類別区分2
        '項番17
        cmbKatashiki2.SelectedValue = wkRow(17).ToString
        'シリアルNo2
        '項番19
        txtSerial2.Text = wkRow(19).ToString
        '陸運局2(略称)
        '項番18
        cmbShokken2.SelectedValue = wkRow(18).ToString
        '項番20
        If wkRow(20).ToString.Equals("国") Then
            ' Same "国" rule for slot 2, label column 20 (base 15 + 5).
            lblShokken2.Text = String.Empty
        Else
            lblShokken2.Text = wkRow(20).ToString
        End If
        '登録用紙2
        '項番21
        cmbNR2.SelectedValue = wkRow(21).ToString


        '車名CD3
        '項番22
        txtShameiCd3.Text = wkRow(22).ToString
        '車名3
        '項番23
        txtShamei3.Text = wkRow(23).ToString
        '型式・類別区分3
        '項番24
        cmbKatashiki3.SelectedValue = wkRow(24).ToString
        'シリアルNo3
        '項番26
        txtSerial3.Text = wkRow(26).ToString
        '陸運局3(略称)
        '項番25
        cmbShokken3.SelectedValue = wkRow(25).ToString
        '項番27
        If wkRow(27).ToString.Equals("国") Then
            ' Slot 3 label from column 27 (base 22 + 5).
            lblShokken3.Text = String.Empty
        Else
            lblShokken3.Text = wkRow(27).ToString
        End If
        '登録用紙3
        '項番28
        cmbNR3.SelectedValue = wkRow(28).ToString

        '車名CD4
        '項番29
        txtShameiCd4.Text = wkRow(29).ToString
        '車名4
        '項番30
        txtShamei4.Text = wkRow(30).ToString
        '型式・類別区分4
        '項番31
        cmbKatashiki4.SelectedValue = wkRow(31).ToString
        'シリアルNo4
        '項番33
        txtSerial4.Text = wkRow(33).ToString
        '陸運局4(略称)
        '項番32
        cmbShokken4.SelectedValue = wkRow(32).ToString
        '項番34
        If wkRow(34).ToString.Equals("国") Then
            ' Slot 4 label from column 34 (base 29 + 5).
            lblShokken4.Text = String.Empty
        Else
            lblShokken4.Text = wkRow(34).ToString
        End If
        '登録用紙4
        '項番35
        cmbNR4.SelectedValue = wkRow(35).ToString

        '車名CD5
        '項番36
        txtShameiCd5.Text = wkRow(36).ToString
        '車名5
        '項番37
        txtShamei5.Text = wkRow(37).ToString
        '型式・類別区分5
        '項番38
        cmbKatashiki5.SelectedValue = wkRow(38).ToString
        'シリアルNo5
        '項番40
        txtSerial5.Text = wkRow(40).ToString
        '陸運局5(略称)
        '項番39
        cmbShokken5.SelectedValue = wkRow(39).ToString
        '項番41
        If wkRow(41).ToString.Equals("国") Then
            ' Slot 5 label from column 41 (base 36 + 5).
            lblShokken5.Text = String.Empty
        Else
            lblShokken5.Text = wkRow(41).ToString
        End If
        '登録用紙5
        '項番42
        cmbNR5.SelectedValue = wkRow(42).ToString

        '車名CD6
        '項番43
        txtShameiCd6.Text = wkRow(43).ToString
        '車名6
        '項番44
        txtShamei6.Text = wkRow(44).ToString
        '型式・類別区分6
        '項番45
        cmbKatashiki6.SelectedValue = wkRow(45).ToString
        'シリアルNo6
        '項番47
        txtSerial6.Text = wkRow(47).ToString
        '陸運局6(略称)
        '項番46
        cmbShokken6.SelectedValue = wkRow(46).ToString
        '項番48
        If wkRow(48).ToString.Equals("国") Then
            ' Slot 6 label from column 48 (base 43 + 5).
            lblShokken6.Text = String.Empty
        Else
            lblShokken6.Text = wkRow(48).ToString
        End If
        '登録用紙6
        '項番49
        cmbNR6.SelectedValue = wkRow(49).ToString

        '車名CD7
        '項番50
        txtShameiCd7.Text = wkRow(50).ToString
        '車名7
        '項番51
        txtShamei7.Text = wkRow(51).ToString
        '型式・類別区分7
        '項番52
        cmbKatashiki7.SelectedValue = wkRow(52).ToString
        'シリアルNo7
        '項番54
        txtSerial7.Text = wkRow(54).ToString
        '陸運局7(略称)
        '項番53
        cmbShokken7.SelectedValue = wkRow(53).ToString
        '項番55
        If wkRow(55).ToString.Equals("国") Then
            ' Slot 7 label from column 55 (base 50 + 5).
            lblShokken7.Text = String.Empty
        Else
            lblShokken7.Text = wkRow(55).ToString
        End If
        '登録用紙7
        '項番56
        cmbNR7.SelectedValue = wkRow(56).ToString

        '車名CD8
        '項番57
        txtShameiCd8.Text = wkRow(57).ToString
        '車名8
        '項番58
        txtShamei8.Text = wkRow(58).ToString
        '型式・類別区分8
        '項番59
        cmbKatashiki8.SelectedValue = wkRow(59).ToString
        'シリアルNo8
        '項番61
        txtSerial8.Text = wkRow(61).ToString
        '陸運局8(略称)
        '項番60
        cmbShokken8.SelectedValue = wkRow(60).ToString
        '項番62
        If wkRow(62).ToString.Equals("国") Then
            ' Slot 8 label from column 62 (base 57 + 5).
            lblShokken8.Text = String.Empty
        Else
            lblShokken8.Text = wkRow(62).ToString
        End If
        '登録用紙8
        '項番63
        cmbNR8.SelectedValue = wkRow(63).ToString

        '車名CD9
        '項番64
        txtShameiCd9.Text = wkRow(64).ToString
        '車名9
        '項番65
        txtShamei9.Text = wkRow(65).ToString
        '型式・類別区分9
        '項番66
        cmbKatashiki9.SelectedValue = wkRow(66).ToString
        'シリアルNo9
        '項番68
        txtSerial9.Text = wkRow(68).ToString
        '陸運局9(略称)
        '項番67
        cmbShokken9.SelectedValue = wkRow(67).ToString
        '項番69
        If wkRow(69).ToString.Equals("国") Then
            ' Slot 9 label from column 69 (base 64 + 5).
            lblShokken9.Text = String.Empty
        Else
            lblShokken9.Text = wkRow(69).ToString
        End If
        '登録用紙9
        '項番70
        cmbNR9.SelectedValue = wkRow(70).ToString

        '車名CD10
        '項番71
        txtShameiCd10.Text = wkRow(71).ToString
        '車名10
        '項番72
        txtShamei10.Text = wkRow(72).ToString
        '型式・類別区分10
        '項番73
        cmbKatashiki10.SelectedValue = wkRow(73).ToString
        'シリアルNo10
        '項番75
        txtSerial10.Text = wkRow(75).ToString
        '陸運局10(略称)
        '項番74
        cmbShokken10.SelectedValue = wkRow(74).ToString
        '項番76
        If wkRow(76).ToString.Equals("国") Then
            ' Slot 10 label from column 76 (base 71 + 5).
            lblShokken10.Text = String.Empty
        Else
            lblShokken10.Text = wkRow(76).ToString
        End If
        '登録用紙10
        '項番77
        cmbNR10.SelectedValue = wkRow(77).ToString

        '車名CD11
        '項番78
        txtShameiCd11.Text = wkRow(78).ToString
        '車名11
        '項番79
        txtShamei11.Text = wkRow(79).ToString
        '型式・類別区分11
        '項番80
        cmbKatashiki11.SelectedValue = wkRow(80).ToString
        'シリアルNo11
        '項番82
        txtSerial11.Text = wkRow(82).ToString
        '陸運局11(略称)
        '項番81
        cmbShokken11.SelectedValue = wkRow(81).ToString
        '項番83
        If wkRow(83).ToString.Equals("国") Then
            ' Slot 11 label from column 83 (base 78 + 5).
            lblShokken11.Text = String.Empty
        Else
            lblShokken11.Text = wkRow(83).ToString
        End If
        '登録用紙11
        '項番84
        cmbNR11.SelectedValue = wkRow(84).ToString

        '車名CD12
        '項番85
        txtShameiCd12.Text = wkRow(85).ToString
        '車名12
        '項番86
        txtShamei12.Text = wkRow(86).ToString
        '型式・類別区分12
        '項番87
        cmbKatashiki12.SelectedValue = wkRow(87).ToString
        'シリアルNo12
        '項番89
        txtSerial12.Text = wkRow(89).ToString
        '陸運局12(略称)
        '項番88
        cmbShokken12.SelectedValue = wkRow(88).ToString
        '項番90
        If wkRow(90).ToString.Equals("国") Then
            ' Slot 12 label from column 90 (base 85 + 5).
            lblShokken12.Text = String.Empty
        Else
            lblShokken12.Text = wkRow(90).ToString
        End If
        '登録用紙12
        '項番91
        cmbNR12.SelectedValue = wkRow(91).ToString

        '車名CD13
        '項番92
        txtShameiCd13.Text = wkRow(92).ToString
        '車名13
        '項番93
        txtShamei13.Text = wkRow(93).ToString
        '型式・類別区分13
        '項番94
        cmbKatashiki13.SelectedValue = wkRow(94).ToString
        'シリアルNo13
        '項番96
        txtSerial13.Text = wkRow(96).ToString
        '陸運局13(略称)
        '項番95
        cmbShokken13.SelectedValue = wkRow(95).ToString
        '項番97
        If wkRow(97).ToString.Equals("国") Then
            ' Slot 13 label from column 97 (base 92 + 5).
            lblShokken13.Text = String.Empty
        Else
            lblShokken13.Text = wkRow(97).ToString
        End If
        '登録用紙13
        '項番98
        cmbNR13.SelectedValue = wkRow(98).ToString

        '車名CD14
        '項番99
        txtShameiCd14.Text = wkRow(99).ToString
        '車名14
        '項番100
        txtShamei14.Text = wkRow(100).ToString
        '型式・類別区分14
        '項番101
        cmbKatashiki14.SelectedValue = wkRow(101).ToString
        'シリアルNo14
        '項番103
        txtSerial14.Text = wkRow(103).ToString
        '陸運局14(略称)
        '項番102
        cmbShokken14.SelectedValue = wkRow(102).ToString
        '項番104
        If wkRow(104).ToString.Equals("国") Then
            ' Slot 14 label from column 104 (base 99 + 5), the last slot. Its paper column 105 and
            ' the handover text in column 106 mean the row needs at least 107 columns.
            lblShokken14.Text = String.Empty
        Else
            lblShokken14.Text = wkRow(104).ToString
        End If
        '登録用紙14
        '項番105
        cmbNR14.SelectedValue = wkRow(105).ToString

        ' The code boxes and name boxes are collected in the same slot order, so index i in both
        ' lists always refers to the same vehicle slot.
        Dim cdList As List(Of TextBox) = New List(Of TextBox)
        cdList.Add(txtShameiCd1)
        cdList.Add(txtShameiCd2)
        cdList.Add(txtShameiCd3)
        cdList.Add(txtShameiCd4)
        cdList.Add(txtShameiCd5)
        cdList.Add(txtShameiCd6)
        cdList.Add(txtShameiCd7)
        cdList.Add(txtShameiCd8)
        cdList.Add(txtShameiCd9)
        cdList.Add(txtShameiCd10)
        cdList.Add(txtShameiCd11)
        cdList.Add(txtShameiCd12)
        cdList.Add(txtShameiCd13)
        cdList.Add(txtShameiCd14)

        ' Must stay in step with cdList, since the loop below pairs them only by position.
        Dim shameiList As List(Of TextBox) = New List(Of TextBox)
        shameiList.Add(txtShamei1)
        shameiList.Add(txtShamei2)
        shameiList.Add(txtShamei3)
        shameiList.Add(txtShamei4)
        shameiList.Add(txtShamei5)
        shameiList.Add(txtShamei6)
        shameiList.Add(txtShamei7)
        shameiList.Add(txtShamei8)
        shameiList.Add(txtShamei9)
        shameiList.Add(txtShamei10)
        shameiList.Add(txtShamei11)
        shameiList.Add(txtShamei12)
        shameiList.Add(txtShamei13)
        shameiList.Add(txtShamei14)

        ' Runs after all code boxes have been filled from the row, so it checks the loaded codes.
        For i = 0 To (cdList.Count - 1)
            '車名が「999」の場合、車名を入力可能に
            If cdList(i).Text = "999" Then
                ' Only enables the name box, and only for code "999". Boxes for other codes are
                ' never disabled here and keep whatever state they already had.
                shameiList(i).Enabled = True
                ' The background colour is changed together with Enabled, so an editable name box
                ' looks different from the locked ones.
                shameiList(i).BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR
            End If
        Next


        '申送り
        txtMoushiokuri.Text = wkRow(106).ToString
    End Sub

    ''' <summary>
    ''' コンボボックスの設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setCmb()

        ' Any failure is reported once. Combos after the failing call stay unbound, and setEntry
        ' would then find nothing to select in them.
        Try

            '陸運局
            Dim rikuun As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ' The chassis number combo uses the same office master as the fourteen office combos.
            ' setEntry later matches it by display text.
            rikuun = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            ' Here the display and value members are set before DataSource, unlike the other
            ' combos. The binding result is the same: Value1 is shown and Cd is the value.
            cmbShadaiNoCd.DisplayMember = rikuun.Value1Column.ColumnName
            cmbShadaiNoCd.ValueMember = rikuun.CdColumn.ColumnName
            ' Each combo is bound to the result of its own GetMasterTable call. Combos bound to
            ' one and the same table object share a currency position in WinForms, so a selection
            ' in one would move the others.
            cmbShadaiNoCd.DataSource = rikuun

            Dim rikuun1 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun1 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            ' setEntry assigns SelectedValue from row codes, which match against the Cd column set
            ' as ValueMember here. The handler reads Text, which comes from the Value1 column.
            cmbShokken1.DataSource = rikuun1
            cmbShokken1.DisplayMember = rikuun1.Value1Column.ColumnName
            cmbShokken1.ValueMember = rikuun1.CdColumn.ColumnName

            Dim rikuun2 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun2 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken2.DataSource = rikuun2
            cmbShokken2.DisplayMember = rikuun2.Value1Column.ColumnName
            cmbShokken2.ValueMember = rikuun2.CdColumn.ColumnName

            Dim rikuun3 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun3 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken3.DataSource = rikuun3
            cmbShokken3.DisplayMember = rikuun3.Value1Column.ColumnName
            cmbShokken3.ValueMember = rikuun3.CdColumn.ColumnName

            Dim rikuun4 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun4 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken4.DataSource = rikuun4
            cmbShokken4.DisplayMember = rikuun4.Value1Column.ColumnName
            cmbShokken4.ValueMember = rikuun4.CdColumn.ColumnName

            Dim rikuun5 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun5 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken5.DataSource = rikuun5
            cmbShokken5.DisplayMember = rikuun5.Value1Column.ColumnName
            cmbShokken5.ValueMember = rikuun5.CdColumn.ColumnName

            Dim rikuun6 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun6 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken6.DataSource = rikuun6
            cmbShokken6.DisplayMember = rikuun6.Value1Column.ColumnName
            cmbShokken6.ValueMember = rikuun6.CdColumn.ColumnName

            Dim rikuun7 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun7 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken7.DataSource = rikuun7
            cmbShokken7.DisplayMember = rikuun7.Value1Column.ColumnName
            cmbShokken7.ValueMember = rikuun7.CdColumn.ColumnName

            Dim rikuun8 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun8 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken8.DataSource = rikuun8
            cmbShokken8.DisplayMember = rikuun8.Value1Column.ColumnName
            cmbShokken8.ValueMember = rikuun8.CdColumn.ColumnName

            Dim rikuun9 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun9 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken9.DataSource = rikuun9
            cmbShokken9.DisplayMember = rikuun9.Value1Column.ColumnName
            cmbShokken9.ValueMember = rikuun9.CdColumn.ColumnName

            Dim rikuun10 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun10 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken10.DataSource = rikuun10
            cmbShokken10.DisplayMember = rikuun10.Value1Column.ColumnName
            cmbShokken10.ValueMember = rikuun10.CdColumn.ColumnName

            Dim rikuun11 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun11 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken11.DataSource = rikuun11
            cmbShokken11.DisplayMember = rikuun11.Value1Column.ColumnName
            cmbShokken11.ValueMember = rikuun11.CdColumn.ColumnName

            Dim rikuun12 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun12 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken12.DataSource = rikuun12
            cmbShokken12.DisplayMember = rikuun12.Value1Column.ColumnName
            cmbShokken12.ValueMember = rikuun12.CdColumn.ColumnName

            Dim rikuun13 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun13 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken13.DataSource = rikuun13
            cmbShokken13.DisplayMember = rikuun13.Value1Column.ColumnName
            cmbShokken13.ValueMember = rikuun13.CdColumn.ColumnName

            Dim rikuun14 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            rikuun14 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbShokken14.DataSource = rikuun14
            cmbShokken14.DisplayMember = rikuun14.Value1Column.ColumnName
            cmbShokken14.ValueMember = rikuun14.CdColumn.ColumnName

            '類別
            Dim ruibetu1 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ' The fourteen type combos follow the same pattern with the Katashiki master. setEntry
            ' fills them from columns 10, 17 and so on, every seventh column.
            ruibetu1 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki1.DataSource = ruibetu1
            cmbKatashiki1.DisplayMember = ruibetu1.Value1Column.ColumnName
            cmbKatashiki1.ValueMember = ruibetu1.CdColumn.ColumnName

            Dim ruibetu2 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu2 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki2.DataSource = ruibetu2
            cmbKatashiki2.DisplayMember = ruibetu2.Value1Column.ColumnName
            cmbKatashiki2.ValueMember = ruibetu2.CdColumn.ColumnName

            Dim ruibetu3 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu3 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki3.DataSource = ruibetu3
            cmbKatashiki3.DisplayMember = ruibetu3.Value1Column.ColumnName
            cmbKatashiki3.ValueMember = ruibetu3.CdColumn.ColumnName

            Dim ruibetu4 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu4 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki4.DataSource = ruibetu4
            cmbKatashiki4.DisplayMember = ruibetu4.Value1Column.ColumnName
            cmbKatashiki4.ValueMember = ruibetu4.CdColumn.ColumnName

            Dim ruibetu5 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu5 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki5.DataSource = ruibetu5
            cmbKatashiki5.DisplayMember = ruibetu5.Value1Column.ColumnName
            cmbKatashiki5.ValueMember = ruibetu5.CdColumn.ColumnName

            Dim ruibetu6 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu6 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki6.DataSource = ruibetu6
            cmbKatashiki6.DisplayMember = ruibetu6.Value1Column.ColumnName
            cmbKatashiki6.ValueMember = ruibetu6.CdColumn.ColumnName

            Dim ruibetu7 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu7 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki7.DataSource = ruibetu7
            cmbKatashiki7.DisplayMember = ruibetu7.Value1Column.ColumnName
            cmbKatashiki7.ValueMember = ruibetu7.CdColumn.ColumnName

            Dim ruibetu8 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu8 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki8.DataSource = ruibetu8
            cmbKatashiki8.DisplayMember = ruibetu8.Value1Column.ColumnName
            cmbKatashiki8.ValueMember = ruibetu8.CdColumn.ColumnName

            Dim ruibetu9 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu9 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki9.DataSource = ruibetu9
            cmbKatashiki9.DisplayMember = ruibetu9.Value1Column.ColumnName
            cmbKatashiki9.ValueMember = ruibetu9.CdColumn.ColumnName

            Dim ruibetu10 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu10 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki10.DataSource = ruibetu10
            cmbKatashiki10.DisplayMember = ruibetu10.Value1Column.ColumnName
            cmbKatashiki10.ValueMember = ruibetu10.CdColumn.ColumnName

            Dim ruibetu11 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu11 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki11.DataSource = ruibetu11
            cmbKatashiki11.DisplayMember = ruibetu11.Value1Column.ColumnName
            cmbKatashiki11.ValueMember = ruibetu11.CdColumn.ColumnName

            Dim ruibetu12 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu12 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki12.DataSource = ruibetu12
            cmbKatashiki12.DisplayMember = ruibetu12.Value1Column.ColumnName
            cmbKatashiki12.ValueMember = ruibetu12.CdColumn.ColumnName

            Dim ruibetu13 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu13 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki13.DataSource = ruibetu13
            cmbKatashiki13.DisplayMember = ruibetu13.Value1Column.ColumnName
            cmbKatashiki13.ValueMember = ruibetu13.CdColumn.ColumnName

            Dim ruibetu14 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ruibetu14 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashiki14.DataSource = ruibetu14
            cmbKatashiki14.DisplayMember = ruibetu14.Value1Column.ColumnName
            cmbKatashiki14.ValueMember = ruibetu14.CdColumn.ColumnName

            '登録用紙
            Dim toroku1 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            ' The fourteen paper combos use the NRUmu master. setEntry fills them from columns 14,
            ' 21 and so on up to 105.
            toroku1 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR1.DataSource = toroku1
            cmbNR1.DisplayMember = toroku1.Value1Column.ColumnName
            cmbNR1.ValueMember = toroku1.CdColumn.ColumnName

            Dim toroku2 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku2 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR2.DataSource = toroku2
            cmbNR2.DisplayMember = toroku2.Value1Column.ColumnName
            cmbNR2.ValueMember = toroku2.CdColumn.ColumnName

            Dim toroku3 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku3 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR3.DataSource = toroku3
            cmbNR3.DisplayMember = toroku3.Value1Column.ColumnName
            cmbNR3.ValueMember = toroku3.CdColumn.ColumnName

            Dim toroku4 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku4 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR4.DataSource = toroku4
            cmbNR4.DisplayMember = toroku4.Value1Column.ColumnName
            cmbNR4.ValueMember = toroku4.CdColumn.ColumnName

            Dim toroku5 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku5 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR5.DataSource = toroku5
            cmbNR5.DisplayMember = toroku5.Value1Column.ColumnName
            cmbNR5.ValueMember = toroku5.CdColumn.ColumnName

            Dim toroku6 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku6 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR6.DataSource = toroku6
            cmbNR6.DisplayMember = toroku6.Value1Column.ColumnName
            cmbNR6.ValueMember = toroku6.CdColumn.ColumnName

            Dim toroku7 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku7 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR7.DataSource = toroku7
            cmbNR7.DisplayMember = toroku7.Value1Column.ColumnName
            cmbNR7.ValueMember = toroku7.CdColumn.ColumnName

            Dim toroku8 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku8 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR8.DataSource = toroku8
            cmbNR8.DisplayMember = toroku8.Value1Column.ColumnName
            cmbNR8.ValueMember = toroku8.CdColumn.ColumnName

            Dim toroku9 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku9 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR9.DataSource = toroku9
            cmbNR9.DisplayMember = toroku9.Value1Column.ColumnName
            cmbNR9.ValueMember = toroku9.CdColumn.ColumnName

            Dim toroku10 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku10 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR10.DataSource = toroku10
            cmbNR10.DisplayMember = toroku10.Value1Column.ColumnName
            cmbNR10.ValueMember = toroku10.CdColumn.ColumnName

            Dim toroku11 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku11 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR11.DataSource = toroku11
            cmbNR11.DisplayMember = toroku11.Value1Column.ColumnName
            cmbNR11.ValueMember = toroku11.CdColumn.ColumnName

            Dim toroku12 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku12 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR12.DataSource = toroku12
            cmbNR12.DisplayMember = toroku12.Value1Column.ColumnName
            cmbNR12.ValueMember = toroku12.CdColumn.ColumnName

            Dim toroku13 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku13 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR13.DataSource = toroku13
            cmbNR13.DisplayMember = toroku13.Value1Column.ColumnName
            cmbNR13.ValueMember = toroku13.CdColumn.ColumnName

            Dim toroku14 As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            toroku14 = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NRUmu)
            cmbNR14.DataSource = toroku14
            cmbNR14.DisplayMember = toroku14.Value1Column.ColumnName
            cmbNR14.ValueMember = toroku14.CdColumn.ColumnName
        Catch ex As Exception
            ' Binding errors are reported here instead of propagating to the caller that set up
            ' the form.
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub


End Class
