' Part of the ER130 form that saves the on-screen pre-entry data and manages page display, numeric
' formatting and enabling of controls. Saving runs in a fixed order: clearEntry blanks fields that
' do not apply to the chosen axle layout, Re_Calc recomputes derived values, and getEntry copies
' every control into a DataRow by fixed column index. That row is then written to a data file and
' mirrored into dtInitPreEntry. The enable helpers share htbDropDownCmbDts with
' cahngeDropDownStyle, which rebinds combo boxes whenever their enabled state changes.
Imports System.IO
Imports System.ComponentModel
Imports CmnVb
Imports navi_app
Imports navi_common

Partial Public Class ER130
    Inherits BaseForm

#Region "   データファイル登録処理   "
    ''' <summary>
    ''' Saves the current screen as one record. Errors are not caught here: a failed write raises an
    ''' IOException naming the target path, and the caller must handle it.
    ''' </summary>
    Private Sub registrationDataFile()
        ' 保存時
        Dim dtEntry As DataTable = GetWorkDataTable()

        Dim savePath As String = String.Empty
        ' Clearing must come before Re_Calc so that blanked fields are not used in the
        ' recalculated totals, and both must run before getEntry reads the controls.
        clearEntry()
        Re_Calc()
        ' 記録用のデータ行オブジェクトを取得
        Dim drEntry As DataRow = dtEntry.NewRow
        ' データ行オブジェクトにデータを設定
        dtEntry.Rows.Add(getEntry(drEntry))
        ' When editMode is 1, the record overwrites the file whose path was stored in column 132
        ' of the row being edited. In any other mode, a new file named "ER_" plus the current time
        ' formatted with dateFormat is created in the configured data folder.
        If editMode = 1 Then
            savePath = drInitPreEntryRowData.Item(132).ToString()
        Else
            Dim strToday As String = Date.Now.ToString(dateFormat)
            savePath = Path.Combine(My.Settings.DataFolder, "ER_" & strToday & ".dat")
        End If
        ' The third argument is the work table's column count minus one. Column 132 of the new row
        ' is filled only after the write succeeds, so the in-memory record always points at a file
        ' that was actually written.
        If clsCommon.fileOutput(dtEntry, savePath, dtEntry.Columns.Count - 1) Then
            ' データファイル保存成功時
            drEntry.Item(132) = savePath
            ' In edit mode the existing row keeps its identity and only its values are replaced.
            ' In new mode a copy of the values is added to dtInitPreEntry, and the returned row
            ' becomes the current edit target, so a later save in edit mode can find its path.
            If editMode = 1 Then
                ' インポート編集の場合

                ' 編集データ更新
                drInitPreEntryRowData.ItemArray = drEntry.ItemArray
            Else
                ' 新規インポート時
                ' 記録用テーブルにレコードを追加
                drInitPreEntryRowData = dtInitPreEntry.Rows.Add(drEntry.ItemArray)
            End If
        Else
            ' データファイル保存失敗時
            Throw New IOException("高度化事前入力ファイルの保存に失敗しました。ファイル名：" & savePath)
        End If
    End Sub
#End Region

#Region "   データ行オブジェクトへのデータ設定   "
    ''' <summary>
    ''' Copies the form's controls into wkRow by fixed column index and returns the same row. The
    ''' index order defines the record layout written by fileOutput, so changing a number here
    ''' changes the file format. Text boxes store their raw Text, while most combo boxes store
    ''' SelectedValue, which is the code column when the box is bound to master data.
    ''' </summary>
    Private Function getEntry(ByVal wkRow As DataRow) As DataRow
        Dim now As DateTime = Date.Now

        wkRow(0) = txtKanriNo.Text
        wkRow(1) = now.ToString(dateFormat)

        ' Column 2 joins three parts with no separator. For example, prefix "AB", number "123" and
        ' suffix "X" give "AB123X". The same parts are also kept separately in columns 14 to 16.
        wkRow(2) = cmbShadaiNoCd.Text & txtShadaiNo.Text & lblShadaiNoCd.Text

        wkRow(3) = txtShamei.Text
        wkRow(4) = txtKatashiki.Text

        ' 種別
        If rdoShubetsu1.Checked = True Then
            ' The type is stored as 1, 2 or 3 according to the checked radio button. This is the
            ' same choice clearEntry uses as its limit.
            wkRow(5) = 1
        ElseIf rdoShubetsu2.Checked = True Then
            wkRow(5) = 2
        ElseIf rdoShubetsu3.Checked = True Then
            wkRow(5) = 3
        Else
            ' If no type is checked, an empty string is saved instead of a number, so the save
            ' still completes.
            wkRow(5) = String.Empty
            ' ここには来ないはず。処理を継続させる為ブランク保存
        End If

        wkRow(6) = cmbZenjikusu.SelectedValue
        wkRow(7) = cmbKojikusu.SelectedValue

        ' 高圧ガス関連法規届出者住所 
        wkRow(8) = txtKanriNo.Text
        wkRow(9) = txtName.Text
        wkRow(10) = txtAddress.Text
        wkRow(11) = txtTel.Text

        ' ボディメーカー
        wkRow(12) = txtShameiCd.Text
        wkRow(13) = txtShamei.Text

        ' 車台番号
        wkRow(14) = cmbShadaiNoCd.SelectedValue
        wkRow(15) = txtShadaiNo.Text
        wkRow(16) = lblShadaiNoCd.Text

        wkRow(17) = cmbKatashikiCd.SelectedValue
        ' 細目型式
        wkRow(18) = txtKatashiki.Text
        wkRow(19) = cmbShubetsu.SelectedValue

        ' 燃料の種類
        wkRow(20) = cmbYoto.SelectedValue

        ' 車体形状
        wkRow(21) = txtShataiKeijoCd.Text
        wkRow(22) = txtShataiKeijo.Text

        ' 原動機型式
        wkRow(24) = txtGendokiKatashiki.Text

        ' 総排気量の項目名
        wkRow(26) = txtSohaikiryo.Text
        ' 総排気量の単位
        wkRow(27) = cmbTani.SelectedValue

        ' 燃料の種類(名称)
        If Not String.IsNullOrEmpty(cmbNenryoShurui.Text) Then
            ' The fuel name typed or chosen is looked up in the master list to get its code. If
            ' the name is not in the list, the code "99" is stored while column 29 keeps the typed
            ' name. If the combo box is empty, column 28 is not assigned at all.
            Dim value2 As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.NenryoShurui, cmbNenryoShurui.Text)

            If String.IsNullOrEmpty(value2) Then
                wkRow(28) = "99"
            Else
                wkRow(28) = value2
            End If
        End If
        wkRow(29) = cmbNenryoShurui.Text

        ' 寸法
        wkRow(30) = txtZencho.Text
        wkRow(31) = txtTrailerZencho.Text
        wkRow(32) = txtZempuku.Text
        wkRow(33) = txtZenko.Text

        wkRow(34) = txtNidaiL.Text
        wkRow(35) = txtNidaiW.Text
        wkRow(36) = txtNidaiH.Text

        wkRow(37) = txtKnidaiL.Text
        wkRow(38) = txtKnidaiW.Text
        wkRow(39) = txtKnidaiH.Text

        wkRow(40) = txtWheelbase_F1_2.Text
        wkRow(41) = txtWheelbase.Text
        wkRow(42) = txtWheelbase_R1_2.Text
        wkRow(43) = txtWheelbase_R2_3.Text

        wkRow(44) = lblWheelbaseCal.Text
        wkRow(45) = txtCalWheelbase.Text

        wkRow(46) = txtRiyaOverHang.Text
        wkRow(47) = txtRiyaOverHang_Nidai.Text
        wkRow(48) = lblLimit.Text
        wkRow(49) = cmbOverHangJudg.SelectedValue

        wkRow(50) = txtOffset.Text
        wkRow(51) = txtKoffset.Text
        wkRow(52) = txtCalOffset.Text
        wkRow(53) = txtKCalOffset.Text

        ' 車両総重量
        wkRow(54) = txtCarWeightF.Text
        wkRow(55) = txtCarWeightFF.Text
        wkRow(56) = txtCarWeightFR.Text
        wkRow(57) = txtCarWeightR.Text
        wkRow(58) = txtCarWeightRF.Text
        wkRow(59) = txtCarWeightRR.Text
        wkRow(60) = txtCarWeightTotal.Text
        wkRow(61) = txtF2HoseiF.Text
        wkRow(62) = lblF2HoseiR.Text
        wkRow(63) = lblF2HoseiTotal.Text

        ' 乗車定員
        wkRow(64) = txtCapacity.Text
        wkRow(65) = txtKCapacity.Text
        wkRow(66) = txtCapacityF.Text
        wkRow(67) = txtCapacityR.Text
        wkRow(68) = txtCapacityTotal.Text
        wkRow(69) = txtKCapacityF.Text
        wkRow(70) = txtKCapacityR.Text
        wkRow(71) = txtKCapacityTotal.Text
        ' Column 129 sits out of numeric order but belongs with the other seating-capacity values.
        wkRow(129) = txtCapacityChild.Text

        ' 最大積載量
        wkRow(72) = txtMaxLoadingF.Text
        wkRow(73) = txtMaxLoadingR.Text
        wkRow(74) = txtMaxLoadingTotal.Text
        wkRow(75) = txtKMaxLoadingF.Text
        wkRow(76) = txtKMaxLoadingR.Text
        wkRow(77) = txtKMaxLoadingTotal.Text

        ' 車両重量に最大積載量を加えたもの
        wkRow(78) = txtCarAllWeightF.Text
        wkRow(79) = txtCarAllWeightFF.Text
        wkRow(80) = txtCarAllWeightFR.Text
        wkRow(81) = txtCarAllWeightR.Text
        wkRow(82) = txtCarAllWeightRF.Text
        wkRow(83) = txtCarAllWeightRR.Text
        wkRow(84) = txtCarAllWeightTotal.Text
        wkRow(85) = txtKCarAllWeightF.Text
        wkRow(86) = txtKCarAllWeightR.Text
        wkRow(87) = txtKCarAllWeightTotal.Text

        ' 許容限度
        wkRow(88) = txtKyoyogendoF.Text
        wkRow(89) = txtKyoyogendoFF.Text
        wkRow(90) = txtKyoyogendoFR.Text
        wkRow(91) = txtKyoyogendoR.Text
        wkRow(92) = txtKyoyogendoRF.Text
        wkRow(93) = txtKyoyogendoRR.Text
        wkRow(94) = txtKyoyogendoTotal.Text

        ' タイヤの荷重の負担能力を表わすインデックス
        ' サイズ
        wkRow(95) = cmbTireSizeFF.Text

        ' ｲﾝﾃﾞｯｸｽ
        wkRow(96) = txtLoadIndexFF.Text

        ' 速度ﾏｰｸ
        wkRow(97) = txtSpeedMarkFF.Text

        ' サイズ
        wkRow(98) = cmbTireSizeFR.Text

        ' ｲﾝﾃﾞｯｸｽ
        wkRow(99) = txtLoadIndexFR.Text

        ' 速度ﾏｰｸ
        wkRow(100) = txtSpeedMarkFR.Text

        ' サイズ
        wkRow(101) = cmbTireSizeRF.Text

        ' ｲﾝﾃﾞｯｸｽ
        wkRow(102) = txtLoadIndexRF.Text

        ' 速度ﾏｰｸ
        wkRow(103) = txtSpeedMarkRF.Text

        ' サイズ
        wkRow(104) = cmbTireSizeRR.Text

        ' ｲﾝﾃﾞｯｸｽ
        wkRow(105) = txtLoadIndexRR.Text

        ' 速度ﾏｰｸ
        wkRow(106) = txtSpeedMarkRR.Text

        ' タイヤの数
        wkRow(107) = txtTireSuishoFF.Text
        wkRow(108) = txtTireSuishoFR.Text
        wkRow(109) = txtTireSuishoRF.Text
        wkRow(110) = txtTireSuishoRR.Text

        ' タイヤの外径
        wkRow(111) = lblTireFukaFF.Text
        wkRow(112) = lblTireFukaFR.Text
        wkRow(113) = lblTireFukaRF.Text
        wkRow(114) = lblTireFukaRR.Text

        wkRow(115) = cmbCarColor.SelectedValue

        wkRow(116) = txtMaxAnteikeishakakuLeft.Text
        wkRow(117) = txtMaxAnteikeishakakuRight.Text
        ' 最大安定傾斜角測定項目
        wkRow(118) = cmbMaxAnteikeishakakuKijun.SelectedValue

        ' 車台に対する車両総重量の荷重等の割合
        wkRow(119) = lblFKajuwariai.Text

        wkRow(120) = cmbFKajuwariaikijun.SelectedValue

        wkRow(121) = cmbShoonki.Text
        ' 燃料装置
        wkRow(122) = txtNenryoTanksu.Text
        wkRow(123) = txtNenryoTank1.Text
        wkRow(124) = txtNenryoTank2.Text
        wkRow(125) = txtNenryoTank3.Text
        wkRow(126) = txtNenryoTank4.Text

        ' 有効期限
        wkRow(127) = cmbYukokigen.SelectedValue
        ' 自由入力
        wkRow(130) = txtJiyuNyuryoku.Text

        ' 規制計測値使用チェックの設定
        If Not String.IsNullOrEmpty(txtSohaikiryo.Text) Then
            ' Column 128 is set to 0 only when a displacement value is present. Otherwise the
            ' column keeps whatever value the new row already had.
            wkRow(128) = 0
        End If

        ' Column 131 falls back to a fixed one-character literal when there is no management
        ' number, so that column is never left empty.
        If String.IsNullOrEmpty(txtKanriNo.Text) Then
            wkRow(131) = "熙"
        Else
            wkRow(131) = txtKanriNo.Text
        End If

        ' The same row object that was passed in is returned, so the caller's reference and the
        ' added row are one instance.
        Return wkRow
    End Function
#End Region

#Region "   クリア処理   "
    ''' <summary>
    ''' Blanks the inputs that do not apply to the selected type and axle combination before a save.
    ''' Without a checked type it returns at once, so neither parenthesesClear nor the type-3 fixed
    ''' values are applied.
    ''' </summary>
    Private Sub clearEntry()
        Dim limit As Integer = 0

        ' The axle codes are read before parenthesesClear runs, so the branch below uses the
        ' values the user had selected on entry.
        Dim zenjikusuCd As String = cmbZenjikusu.Text
        Dim kojikusuCd As String = cmbKojikusu.Text

        If rdoShubetsu1.Checked = True Then
            limit = 1
        ElseIf rdoShubetsu2.Checked = True Then
            limit = 2
        ElseIf rdoShubetsu3.Checked = True Then
            limit = 3
        Else
            Return
        End If
        ' limit is 1, 2 or 3, matching the checked type radio button.
        parenthesesClear(limit)

        ' The front axle code "0" with rear codes "1" to "3" clears the engine, displacement,
        ' fuel, capacity and fuel-tank fields, plus the per-axle fields. Higher rear codes keep
        ' more per-axle fields. For example, rear "3" clears only the FF slot, while rear "1"
        ' clears FF, FR, RF and RR.
        If zenjikusuCd.Equals("0") Then

            If kojikusuCd.Equals("1") Then

                cmbGendokiKatashikiCd.Text = String.Empty 'クリア
                txtGendokiKatashiki.Clear() 'クリア
                txtSohaikiryo.Clear() 'クリア
                cmbTani.Text = String.Empty 'クリア
                cmbNenryoShurui.Text = String.Empty 'クリア

                txtWheelbase_F1_2.Clear() 'クリア
                txtWheelbase_R1_2.Clear() 'クリア
                txtWheelbase_R2_3.Clear() 'クリア

                txtCarWeightFF.Clear() 'クリア
                txtCarWeightFR.Clear() 'クリア
                txtCarWeightRF.Clear() 'クリア
                txtCarWeightRR.Clear() 'クリア

                txtF2HoseiF.Clear() 'クリア

                txtCapacity.Clear() 'クリア
                txtCapacityF.Clear() 'クリア
                txtCapacityR.Clear() 'クリア
                txtCapacityTotal.Clear() 'クリア
                txtCapacityChild.Clear() 'クリア

                txtCarAllWeightFF.Clear() 'クリア
                txtCarAllWeightFR.Clear() 'クリア
                txtCarAllWeightRF.Clear() 'クリア
                txtCarAllWeightRR.Clear() 'クリア

                txtKyoyogendoFF.Clear() 'クリア
                txtKyoyogendoFR.Clear() 'クリア
                txtKyoyogendoRF.Clear() 'クリア

                cmbTireSizeFF.Text = String.Empty 'クリア
                txtLoadIndexFF.Clear() 'クリア
                txtSpeedMarkFF.Clear() 'クリア
                cmbTireSizeFR.Text = String.Empty 'クリア
                txtLoadIndexFR.Clear() 'クリア
                txtSpeedMarkFR.Clear() 'クリア
                cmbTireSizeRF.Text = String.Empty 'クリア
                txtLoadIndexRF.Clear() 'クリア
                txtSpeedMarkRF.Clear() 'クリア

                txtTireSuishoFF.Clear() 'クリア
                txtTireSuishoFR.Clear() 'クリア
                txtTireSuishoRF.Clear() 'クリア

                txtNenryoTanksu.Clear() 'クリア
                txtNenryoTank1.Clear() 'クリア
                txtNenryoTank2.Clear() 'クリア
                txtNenryoTank3.Clear() 'クリア
                txtNenryoTank4.Clear() 'クリア

            ElseIf kojikusuCd.Equals("2") Then

                cmbGendokiKatashikiCd.Text = String.Empty 'クリア
                txtGendokiKatashiki.Clear() 'クリア
                txtSohaikiryo.Clear() 'クリア
                cmbTani.Text = String.Empty 'クリア
                cmbNenryoShurui.Text = String.Empty 'クリア

                txtWheelbase_F1_2.Clear() 'クリア
                txtWheelbase_R2_3.Clear() 'クリア

                txtCarWeightFF.Clear() 'クリア
                txtCarWeightFR.Clear() 'クリア

                txtF2HoseiF.Clear() 'クリア

                txtCapacity.Clear() 'クリア
                txtCapacityF.Clear() 'クリア
                txtCapacityR.Clear() 'クリア
                txtCapacityTotal.Clear() 'クリア
                txtCapacityChild.Clear() 'クリア

                txtCarAllWeightFF.Clear() 'クリア
                txtCarAllWeightFR.Clear() 'クリア

                txtKyoyogendoFF.Clear() 'クリア
                txtKyoyogendoFR.Clear() 'クリア

                cmbTireSizeFF.Text = String.Empty 'クリア
                txtLoadIndexFF.Clear() 'クリア
                txtSpeedMarkFF.Clear() 'クリア
                cmbTireSizeFR.Text = String.Empty 'クリア
                txtLoadIndexFR.Clear() 'クリア
                txtSpeedMarkFR.Clear() 'クリア

                txtTireSuishoFF.Clear() 'クリア
                txtTireSuishoFR.Clear() 'クリア

                txtNenryoTanksu.Clear() 'クリア
                txtNenryoTank1.Clear() 'クリア
                txtNenryoTank2.Clear() 'クリア
                txtNenryoTank3.Clear() 'クリア
                txtNenryoTank4.Clear() 'クリア

            ElseIf kojikusuCd.Equals("3") Then

                cmbGendokiKatashikiCd.Text = String.Empty 'クリア
                txtGendokiKatashiki.Clear() 'クリア
                txtSohaikiryo.Clear() 'クリア
                cmbTani.Text = String.Empty 'クリア
                cmbNenryoShurui.Text = String.Empty 'クリア

                txtWheelbase_F1_2.Clear() 'クリア

                txtCarWeightFF.Clear() 'クリア

                txtF2HoseiF.Clear() 'クリア

                txtCapacity.Clear() 'クリア
                txtCapacityF.Clear() 'クリア
                txtCapacityR.Clear() 'クリア
                txtCapacityTotal.Clear() 'クリア
                txtCapacityChild.Clear() 'クリア

                txtCarAllWeightFF.Clear() 'クリア

                txtKyoyogendoFF.Clear() 'クリア

                cmbTireSizeFF.Text = String.Empty 'クリア
                txtLoadIndexFF.Clear() 'クリア
                txtSpeedMarkFF.Clear() 'クリア

                txtTireSuishoFF.Clear() 'クリア

                txtNenryoTanksu.Clear() 'クリア
                txtNenryoTank1.Clear() 'クリア
                txtNenryoTank2.Clear() 'クリア
                txtNenryoTank3.Clear() 'クリア
                txtNenryoTank4.Clear() 'クリア

            End If

        ElseIf zenjikusuCd.Equals("1") Then

            ' With front code "1", the trailer length and the per-axle fields beyond the layout
            ' are cleared. Engine and capacity fields are kept.
            If kojikusuCd.Equals("1") Then

                txtTrailerZencho.Clear() 'クリア

                txtWheelbase_F1_2.Clear() 'クリア
                txtWheelbase_R1_2.Clear() 'クリア
                txtWheelbase_R2_3.Clear() 'クリア

                txtCarWeightFF.Clear() 'クリア
                txtCarWeightFR.Clear() 'クリア
                txtCarWeightRF.Clear() 'クリア
                txtCarWeightRR.Clear() 'クリア

                txtF2HoseiF.Clear() 'クリア

                txtCarAllWeightFF.Clear() 'クリア
                txtCarAllWeightFR.Clear() 'クリア
                txtCarAllWeightRF.Clear() 'クリア
                txtCarAllWeightRR.Clear() 'クリア

                txtKyoyogendoFR.Clear() 'クリア
                txtKyoyogendoRF.Clear() 'クリア

                cmbTireSizeFR.Text = String.Empty 'クリア
                txtLoadIndexFR.Clear() 'クリア
                txtSpeedMarkFR.Clear() 'クリア
                cmbTireSizeRF.Text = String.Empty 'クリア
                txtLoadIndexRF.Clear() 'クリア
                txtSpeedMarkRF.Clear() 'クリア

                txtTireSuishoFR.Clear() 'クリア
                txtTireSuishoRF.Clear() 'クリア

            ElseIf kojikusuCd.Equals("2") Then

                txtTrailerZencho.Clear() 'クリア

                txtWheelbase_F1_2.Clear() 'クリア
                txtWheelbase_R2_3.Clear() 'クリア

                txtCarWeightFF.Clear() 'クリア
                txtCarWeightFR.Clear() 'クリア

                txtF2HoseiF.Clear() 'クリア

                txtCarAllWeightFF.Clear() 'クリア
                txtCarAllWeightFR.Clear() 'クリア

                txtKyoyogendoFR.Clear() 'クリア

                cmbTireSizeFR.Text = String.Empty 'クリア
                txtLoadIndexFR.Clear() 'クリア
                txtSpeedMarkFR.Clear() 'クリア

                txtTireSuishoFR.Clear() 'クリア

            End If
        ElseIf zenjikusuCd.Equals("2") Then

            ' With front code "2", only rear-side slots and the trailer length are cleared. Any
            ' code pair not listed here clears nothing beyond parenthesesClear.
            If kojikusuCd.Equals("1") Then

                txtTrailerZencho.Clear() 'クリア

                txtWheelbase_R1_2.Clear() 'クリア
                txtWheelbase_R2_3.Clear() 'クリア

                txtCarWeightRF.Clear() 'クリア
                txtCarWeightRR.Clear() 'クリア

                txtCarAllWeightRF.Clear() 'クリア
                txtCarAllWeightRR.Clear() 'クリア

                txtKyoyogendoRF.Clear() 'クリア
                cmbTireSizeRF.Text = String.Empty 'クリア
                txtLoadIndexRF.Clear() 'クリア
                txtSpeedMarkRF.Clear() 'クリア

                txtTireSuishoRF.Clear() 'クリア

            ElseIf kojikusuCd.Equals("2") Then

                txtTrailerZencho.Clear() 'クリア

                txtWheelbase_R2_3.Clear() 'クリア

            End If
        End If

        ' 種別が「3」のとき固定値を設定
        If rdoShubetsu3.Checked Then

            ' For type 3 the fuel box is forced to "－" and the muffler box is emptied. Each box is
            ' enabled first, because enabling binds it to master data in DropDown style, where any
            ' text can be set. Restoring the previous state afterwards rebuilds a disabled box's
            ' list as an empty entry plus the current text, so the new value stays shown.
            Dim bEnabled As Boolean
            bEnabled = cmbNenryoShurui.Enabled
            setEnableControlForKodoka(cmbNenryoShurui, True)
            cmbNenryoShurui.Text = "－"
            setEnableControlForKodoka(cmbNenryoShurui, bEnabled)

            bEnabled = cmbShoonki.Enabled
            setEnableControlForKodoka(cmbShoonki, True)
            cmbShoonki.Text = String.Empty 'クリア
            setEnableControlForKodoka(cmbShoonki, bEnabled)
        End If

    End Sub
#End Region

#Region "   書式設定処理  "

    ''' <summary>
    ''' Shows the panel for the page held in intPage, updates the "n／4" label and sets the Previous
    ''' and Next buttons. When kodokaNumCheckError is True the focus is left alone, so it stays on
    ''' the field that failed the check.
    ''' </summary>
    Private Sub dispPanel(ByVal kodokaNumCheckError As Boolean)

        Select Case intPage
            Case 1
                pnlPage1Top.Visible = True
                pnlPage1Bottom.Visible = True
                pnlPage2.Visible = False
                pnlPage3.Visible = False
                pnlPage4.Visible = False
                ' The page label always uses a total of 4. For example, page 3 shows "3／4".
                lblPage.Text = CStr(intPage) & "／" & CStr(4)
                If kodokaNumCheckError = False Then
                    If rdoShubetsu1.Checked = True Then
                        rdoShubetsu1.Focus()
                    ElseIf rdoShubetsu2.Checked = True Then
                        rdoShubetsu2.Focus()
                    ElseIf rdoShubetsu3.Checked = True Then
                        rdoShubetsu3.Focus()
                    End If
                End If
            Case 2
                pnlPage1Top.Visible = False
                pnlPage1Bottom.Visible = False
                pnlPage2.Visible = True
                pnlPage3.Visible = False
                pnlPage4.Visible = False
                lblPage.Text = CStr(intPage) & "／" & CStr(4)
                If kodokaNumCheckError = False Then
                    txtZencho.Focus()
                End If
            Case 3
                pnlPage1Top.Visible = False
                pnlPage1Bottom.Visible = False
                pnlPage2.Visible = False
                pnlPage3.Visible = True
                pnlPage4.Visible = False
                lblPage.Text = CStr(intPage) & "／" & CStr(4)
                If kodokaNumCheckError = False Then
                    txtCarWeightF.Focus()
                End If
            Case 4
                pnlPage1Top.Visible = False
                pnlPage1Bottom.Visible = False
                pnlPage2.Visible = False
                pnlPage3.Visible = False
                pnlPage4.Visible = True
                lblPage.Text = CStr(intPage) & "／" & CStr(4)
                If kodokaNumCheckError = False Then
                    txtCarWeightF.Focus()
                End If
        End Select

        ' Both buttons start enabled, and only the first and last pages disable one. An intPage
        ' outside 1 to 4 changes no panel and leaves both buttons enabled.
        btnPrevious.Enabled = True
        btnNext.Enabled = True

        If intPage.Equals(1) Then
            btnPrevious.Enabled = False
            btnNext.Enabled = True
        ElseIf intPage.Equals(4) Then
            btnPrevious.Enabled = True
            btnNext.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' 数値項目の桁数をそろえる
    ''' </summary>
    ''' <param name="ctrl"></param>
    ''' <remarks></remarks>
    Private Sub numericFormat(ByVal ctrl As Control)

        ' The default format "0" applies to any Tag not listed below. It rounds to a whole number
        ' and removes leading zeros.
        Dim strFormat As String = "0"
        ' The control's Tag must hold a number, because it is converted before the text is
        ' checked. The numbers chosen here match column indexes used in getEntry.
        Dim no As Integer = CInt(ctrl.Tag)

        ' Empty or non-numeric text is left as typed, so invalid input is not formatted away.
        If String.IsNullOrEmpty(ctrl.Text) Or Not IsNumeric(ctrl.Text) Then
            Exit Sub
        End If

        If no = 12 Or no = 21 Then
            strFormat = "000"
        ElseIf no = 26 Then
            strFormat = "000.00"
        ElseIf no = 30 _
            Or no = 31 _
            Or no = 34 _
            Or no = 37 _
            Or no = 40 _
            Or no = 41 _
            Or no = 42 _
            Or no = 43 _
            Or no = 45 Then
            strFormat = "00.000"
        ElseIf no = 32 _
            Or no = 33 _
            Or no = 35 _
            Or no = 38 _
            Or no = 36 _
            Or no = 39 _
            Or no = 46 _
            Or no = 47 _
            Or no = 50 _
            Or no = 51 _
            Or no = 52 _
            Or no = 53 Then
            strFormat = "0.000"
        ElseIf no = 44 _
            Or no = 48 Then
            strFormat = "000.000"
        ElseIf no = 111 _
            Or no = 112 _
            Or no = 113 _
            Or no = 114 Then
            strFormat = "00000000.0"
        End If

        ' Format pads the value to the pattern, so the trimming below removes the padding again.
        ' For example, "1.5" with "00.000" becomes "01.500".
        ctrl.Text = Format(CDec(ctrl.Text), strFormat)
        ' A result without a decimal point is kept as formatted, so integer patterns such as "000"
        ' keep their padding. For example, "5" stays "005".
        Dim lognStr As String() = Split(ctrl.Text, ".")
        If lognStr.Length = 1 Then
            Exit Sub
        Else
            ' A value equal to the pattern itself, that is zero, becomes "0" plus the fraction.
            ' For example, "00.000" becomes "0" & ".000", giving "0.000".
            If ctrl.Text.Equals(strFormat) Then
                ctrl.Text = CStr(CInt(ctrl.Text)) & ctrl.Text.TrimStart("0"c)
            Else
                ' A positive value below 1 keeps one leading zero. For example, "00.500" becomes
                ' "0" & ".500", giving "0.500". A negative value is left as formatted, because
                ' TrimStart stops at the minus sign.
                If CInt(lognStr(0)) = 0 And Not ctrl.Text.Contains("-") Then
                    ctrl.Text = CStr(CInt(lognStr(0))) & ctrl.Text.TrimStart("0"c)
                Else
                    ' Values of 1 or more lose all leading zeros. For example, "01.500" becomes
                    ' "1.500", and "00000123.4" becomes "123.4".
                    ctrl.Text = ctrl.Text.TrimStart("0"c)
                End If
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' コントロールの使用可否設定
    ''' </summary>
    ''' <param name="ctrl">対象コントロール</param>
    ''' <param name="enabled">使用可</param>
    ''' <remarks></remarks>
    Private Sub setEnableControl( _
      ByVal ctrl As Control, _
      ByVal enabled As Boolean)

        ' Uses the input background color for enabled controls and the output color for disabled
        ' ones.
        If enabled Then
            setEnableControl(ctrl, enabled, clsConst.COLORS.CTRL_INPUT_BACKCOLOR)
        Else
            setEnableControl(ctrl, enabled, clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR)
        End If
    End Sub

    ''' <summary>
    ''' Same as setEnableControl, except that enabled controls get the color reserved for the kodoka
    ''' input fields.
    ''' </summary>
    Private Sub setEnableControlForKodoka( _
      ByVal ctrl As Control, _
      ByVal enabled As Boolean)

        If enabled Then
            setEnableControl(ctrl, enabled, clsConst.COLORS.CTRL_KODOKA_BACKCOLOR)
        Else
            setEnableControl(ctrl, enabled, clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR)
        End If
    End Sub

    ''' <summary>
    ''' コントロールの使用可否設定
    ''' </summary>
    ''' <param name="ctrl">対象コントロール</param>
    ''' <param name="enabled">使用可</param>
    ''' <param name="color">背景色</param>
    ''' <remarks></remarks>
    Private Sub setEnableControl( _
      ByVal ctrl As Control, _
      ByVal enabled As Boolean, _
      ByVal color As Color)

        ' 対象コントロールの使用可否設定
        ctrl.Enabled = enabled

        ' A DataGridView is colored through its default row cell style, so its cells rather than
        ' its border area change color.
        If TypeOf ctrl Is DataGridView Then
            CType(ctrl, DataGridView).RowsDefaultCellStyle.BackColor = color
        Else
            ctrl.BackColor = color
        End If

        ' Combo boxes also change style and data source, so every enable or disable call on a
        ' combo box can reset its list.
        If TypeOf ctrl Is ComboBox Then
            cahngeDropDownStyle(CType(ctrl, ComboBox), enabled)
        End If

    End Sub

    ''' <summary>
    ''' Switches a combo box between an editable list bound to its master table and a locked list
    ''' holding only the current text. The master table comes from htbDropDownCmbDts, keyed by the
    ''' control's Name, and the box is left unchanged when no table is registered there.
    ''' </summary>
    Private Sub cahngeDropDownStyle( _
      ByVal ctrl As ComboBox, _
      ByVal enabled As Boolean)

        ' The tags 95, 98, 101 and 104 are the tire-size columns in getEntry. These boxes use the
        ' tire-size master table and set only DisplayMember, so their saved value is the Text
        ' rather than a code.
        If CInt(ctrl.Tag) = 95 _
      Or CInt(ctrl.Tag) = 98 _
      Or CInt(ctrl.Tag) = 101 _
      Or CInt(ctrl.Tag) = 104 Then
            Dim myDt As InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable
            myDt = CType(htbDropDownCmbDts(ctrl.Name), InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable)

            If myDt IsNot Nothing Then
                ' The text is saved before DataSource is replaced, because rebinding changes the
                ' selection, and it is written back afterwards.
                Dim text As String = ctrl.Text

                If enabled Then
                    ctrl.DropDownStyle = ComboBoxStyle.DropDown
                    ctrl.DataSource = myDt
                    ctrl.DisplayMember = myDt.Value1Column.ColumnName
                Else
                    ctrl.DropDownStyle = ComboBoxStyle.DropDownList
                    ' When disabled, the list is reduced to an empty entry and the old text, so
                    ' DropDownList style can still show the value or be cleared.
                    ctrl.DataSource = New String() {String.Empty, text}
                End If
                ctrl.Text = text
            End If
        Else
            Dim myDt As InitPreEntryMasterDs.InitPreEntryMasterDataTable
            myDt = CType(htbDropDownCmbDts(ctrl.Name), InitPreEntryMasterDs.InitPreEntryMasterDataTable)
            If myDt IsNot Nothing Then
                Dim text As String = ctrl.Text

                If enabled Then
                    ctrl.DropDownStyle = ComboBoxStyle.DropDown
                    ctrl.DataSource = myDt
                    ctrl.DisplayMember = myDt.Value1Column.ColumnName
                    ' The other combo boxes also bind ValueMember to the code column, which is
                    ' what getEntry reads through SelectedValue.
                    ctrl.ValueMember = myDt.CdColumn.ColumnName
                Else
                    ctrl.DropDownStyle = ComboBoxStyle.DropDownList
                    ctrl.DataSource = New String() {String.Empty, text}
                End If
                ctrl.Text = text
            End If
        End If

    End Sub

    ''' <summary>
    ''' 原動機型式選択ボタンクリック時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDakokuGenkata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDakokuGenkata.Click
        ' Any exception is shown in the system error dialog and not passed on, so the form stays
        ' open.
        Try
            Dim frmDakokuGenkata As New ER160

            ' The current engine model is passed into ER160 and read back only when the dialog
            ' returns OK. Cancel leaves the text box unchanged.
            frmDakokuGenkata.TargetKatashiki = txtGendokiKatashiki.Text

            If frmDakokuGenkata.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtGendokiKatashiki.Text = frmDakokuGenkata.TargetKatashiki
                ' A non-empty result that is not half-width alphanumeric, ignoring dots, locks the
                ' text box with the output color. Any other result, including empty, leaves it
                ' editable with the kodoka color.
                If frmDakokuGenkata.TargetKatashiki <> String.Empty AndAlso
                    Not navi_app.common.Utility.IsHankakuEiSu(txtGendokiKatashiki.Text.Replace(".", ""), True) Then
                    txtGendokiKatashiki.Enabled = False
                    txtGendokiKatashiki.BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR
                Else
                    txtGendokiKatashiki.Enabled = True
                    txtGendokiKatashiki.BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR
                End If
            End If
            frmDakokuGenkata.Dispose()

        Catch ex As Exception
            ' エラー内容をダイアログに表示
            clsCommon.DispSystemErrorMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Checks the chassis number together with its prefix code whenever the text box loses focus.
    ''' </summary>
    Private Sub txtShadaiNo_Validating(sender As Object, e As CancelEventArgs) Handles txtShadaiNo.Validating
        Try

            ' CheckShadaiNo returns an empty string when the value is acceptable and a message
            ' text otherwise.
            Dim errorMassage As String = clsCommon.CheckShadaiNo(cmbShadaiNoCd.Text, txtShadaiNo.Text)

            If errorMassage <> String.Empty Then
                MessageManager.DispMessage(errorMassage, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                ' Cancelling keeps the focus in the chassis-number box until the value passes. If
                ' the check itself throws, the error is shown and focus is allowed to move.
                e.Cancel = True
            End If

        Catch ex As Exception
            ' エラー内容をダイアログに表示
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub
End Class
