' Loads a vehicle entry record into the ER130 input controls and binds the form's combo boxes to
' the entry master tables. setCmb binds most combos from InitPreEntryMaster and
' InitPreEntryTireSizeMaster. setJikusuCmb binds the two axle-count combos through filtered
' DataViews chosen by the type radio buttons. setCsvEntry and setEntry then copy a DataRow into
' the controls by column position, using two different column layouts. Combos must be bound before
' either setter runs, because WinForms refuses a SelectedValue assignment while ValueMember is
' empty. The Leave and SelectedIndexChanged handlers keep the body-shape name field and the engine
' label in step with what the user picks.
Imports GrapeCity.ActiveReports.Document

Partial Public Class ER130
    Inherits BaseForm


#Region "コントロールが離れるときのイベント"
    ''' <summary>
    ''' When focus leaves the body-shape code box, this formats the code and looks it up in the
    ''' master. It then decides whether txtShataiKeijo is locked and filled with the master name or
    ''' opened for free entry (code 999). It also decides where focus goes next.
    ''' </summary>
    Private Sub txtShataiKeijoCd_Leave(sender As Object, e As EventArgs) Handles txtShataiKeijoCd.Leave
        Try

            ' The sender is used for formatting, the check call and refocusing after a warning, so
            ' the handler is not tied to txtShataiKeijoCd alone.
            Dim abstractControl As Control = DirectCast(sender, Control)
            numericFormat(abstractControl)

            '車体形状チェック
            Dim ret As String = InitPreEntryMaster.GetValue1(InitPreEntryMasterKbn.ShataiKeijo, txtShataiKeijoCd.Text)
            ' The flag is tested first. Only when it is not set does kodokaNum_Check run, and a
            ' failed check ends the handler before the name field is touched.
            If Not kodokaNumCheckError AndAlso Not kodokaNum_Check(abstractControl) Then
                kodokaNumCheckError = False
                Exit Sub
            End If

            ' There are three outcomes. An empty code clears and locks the name field. A code
            ' missing from the master shows a warning. A known code fills the name field, and what
            ' happens next depends on whether the field is already editable.
            If Not String.IsNullOrEmpty(txtShataiKeijoCd.Text) Then
                If Not String.IsNullOrEmpty(ret) Then
                    ' Branching on the field's current Enabled state keeps text the user has
                    ' already typed. While the field is open for 999, leaving the code box again
                    ' must not overwrite that entry with the master name.
                    If txtShataiKeijo.Enabled Then
                        ' Code 999 keeps the field open and moves focus into it. The master name
                        ' is written only when the field is still empty, so a typed name survives
                        ' repeated visits to the code box.
                        If txtShataiKeijoCd.Text.Equals("999") Then
                            txtShataiKeijo.Enabled = True
                            txtShataiKeijo.BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR
                            txtShataiKeijo.Focus()
                            If String.IsNullOrEmpty(txtShataiKeijo.Text) Then
                                txtShataiKeijo.Text = ret
                            End If
                        Else
                            ' Any other code locks the field, shows the output colour and always
                            ' replaces the text with the master name. Focus skips ahead to the
                            ' engine model combo.
                            txtShataiKeijo.Enabled = False
                            txtShataiKeijo.BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR
                            cmbGendokiKatashikiCd.Focus()
                            txtShataiKeijo.Text = ret
                        End If
                    Else
                        ' The field was locked, so the master name is written first. If the code
                        ' is 999, the field is then unlocked and focused. For example, typing 999
                        ' into a fresh form shows the master name for 999 as an editable default.
                        txtShataiKeijo.Text = ret
                        If txtShataiKeijoCd.Text.Equals("999") Then
                            txtShataiKeijo.Enabled = True
                            txtShataiKeijo.BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR
                            txtShataiKeijo.Focus()
                        End If
                    End If

                Else
                    ' The code is not empty but has no master entry. The user gets warning W108D
                    ' with message text 22, focus returns to the code box, and the name field is
                    ' cleared and locked so no stale name stays beside a bad code.
                    MessageManager.DispMessage("W108D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, New String() {MsgText(22)})
                    abstractControl.Focus()
                    txtShataiKeijo.Enabled = False
                    txtShataiKeijo.Clear()
                    txtShataiKeijo.BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR

                End If
            Else
                ' An empty code clears and locks the name field and moves on to the engine model
                ' combo without any warning.
                txtShataiKeijo.Enabled = False
                txtShataiKeijo.Clear()
                txtShataiKeijo.BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR
                cmbGendokiKatashikiCd.Focus()

            End If

        Catch ex As Exception
            ' Errors are shown through the common system-error dialog rather than escaping the
            ' event handler.
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' This mirrors the selected engine-model code into its label. It also runs when code sets the
    ''' combo's Text to an item, for example while loading a record.
    ''' </summary>
    Private Sub cmbGendokiKatashiki_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGendokiKatashikiCd.SelectedIndexChanged
        Try
            ' The selection "国" leaves the label empty. Every other value, including free text, is
            ' copied as it stands.
            If cmbGendokiKatashikiCd.Text.Equals("国") Then
                lblGendokiKatashikiCd.Text = String.Empty
            Else
                lblGendokiKatashikiCd.Text = cmbGendokiKatashikiCd.Text
            End If

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

#End Region


#Region "Public Sub"

    ''' <summary>
    ''' データセットしたデータをコントロールに設定する
    ''' </summary>
    Private Sub setCsvEntry(ByVal wkRow As DataRow)
        '種別
        Select Case CInt(wkRow(0).ToString)

            ' Column 0 selects one of the three type radio buttons. Values other than 1, 2 or 3
            ' leave the radios unchanged. An empty or non-numeric column makes CInt throw, and
            ' with no Try in this method the exception reaches the caller.
            Case 1
                rdoShubetsu1.Checked = True

            Case 2
                rdoShubetsu2.Checked = True

            Case 3
                rdoShubetsu3.Checked = True

        End Select

        '前軸数
        cmbZenjikusu.SelectedValue = wkRow(1).ToString
        '後軸数
        cmbKojikusu.SelectedValue = wkRow(2).ToString
        '氏名
        txtName.Text = wkRow(3).ToString
        'TEL
        txtTel.Text = wkRow(4).ToString
        '住所
        txtAddress.Text = wkRow(5).ToString
        '車名コード
        txtShameiCd.Text = wkRow(6).ToString
        '車名
        txtShamei.Enabled = False
        ' The name field is locked and coloured as output before the code is tested, so a 999
        ' state left by an earlier record does not carry over.
        txtShamei.BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR
        ' Only code 999 takes the free-text name from column 7. Any other code ignores column 7
        ' and shows the master name for the code instead.
        If txtShameiCd.Text.Equals("999") Then
            txtShamei.Enabled = True
            txtShamei.BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR
            txtShamei.Text = wkRow(7).ToString
        Else
            txtShamei.Text = InitPreEntryMaster.GetValue1(InitPreEntryMasterKbn.Shamei, txtShameiCd.Text)
        End If
        '車台No
        txtShadaiNo.Text = wkRow(9).ToString
        ' The CSV layout holds the frame-number text in column 9 and its code in column 8, the
        ' reverse of the order they are assigned here.
        cmbShadaiNoCd.Text = wkRow(8).ToString
        '型式コード
        cmbKatashikiCd.Text = wkRow(10).ToString
        '型式
        If cmbKatashikiCd.Text.Equals("改") Or String.IsNullOrEmpty(cmbKatashikiCd.Text) Then
            ' The model code "改" or an empty code allows a free-text model from column 11. Any
            ' other code clears and locks the model field, so column 11 is discarded.
            txtKatashiki.Enabled = True
            txtKatashiki.BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR
            txtKatashiki.Text = wkRow(11).ToString
        Else
            txtKatashiki.Clear()
            txtKatashiki.Enabled = False
            txtKatashiki.BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR
        End If
        '種別
        cmbShubetsu.SelectedValue = wkRow(12).ToString
        '用途
        cmbYoto.SelectedValue = wkRow(13).ToString
        '車体形状コード
        txtShataiKeijoCd.Text = wkRow(14).ToString
        ' Same pattern as the vehicle name. The field is reset to locked first. Code 999 takes the
        ' shape text from column 15, and other codes show the master name.
        txtShataiKeijo.Enabled = False
        txtShataiKeijo.BackColor = clsConst.COLORS.CTRL_OUTPUT_BACKCOLOR
        If txtShataiKeijoCd.Text.Equals("999") Then
            txtShataiKeijo.Enabled = True
            txtShataiKeijo.BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR
            txtShataiKeijo.Text = wkRow(15).ToString
        Else
            txtShataiKeijo.Text = InitPreEntryMaster.GetValue1(InitPreEntryMasterKbn.ShataiKeijo, txtShataiKeijoCd.Text)
        End If
        '原動機型式
        cmbGendokiKatashikiCd.Text = wkRow(16).ToString
        ' Setting the engine-model combo's Text can change its selected item, which runs
        ' cmbGendokiKatashiki_SelectedIndexChanged and refreshes the label before the model text
        ' is filled.
        txtGendokiKatashiki.Text = wkRow(17).ToString
        '総排気量
        txtSohaikiryo.Text = wkRow(18).ToString
        '単位
        cmbTani.SelectedValue = wkRow(19).ToString
        '燃料・動力の種類
        cmbNenryoShurui.DropDownStyle = ComboBoxStyle.DropDown
        ' Fuel code 99 means a free-text fuel in column 21, which is shown as it stands. Other
        ' codes are turned into their master name. The DropDown style set just above is what lets
        ' the combo hold text that is not in its list.
        If wkRow(20).ToString.Equals("99") Then
            cmbNenryoShurui.Text = wkRow(21).ToString
        Else
            cmbNenryoShurui.Text = InitPreEntryMaster.GetValue1(InitPreEntryMasterKbn.NenryoShurui, wkRow(20).ToString)
        End If

        '前長
        txtZencho.Text = wkRow(22).ToString
        'トレーラ前長
        txtTrailerZencho.Text = wkRow(23).ToString
        '前幅
        txtZempuku.Text = wkRow(24).ToString
        '前高
        txtZenko.Text = wkRow(25).ToString
        '荷台長
        txtNidaiL.Text = wkRow(26).ToString
        '荷台幅
        txtNidaiW.Text = wkRow(27).ToString
        '荷台高
        txtNidaiH.Text = wkRow(28).ToString
        '車室長
        txtKnidaiL.Text = wkRow(29).ToString
        '車室幅
        txtKnidaiW.Text = wkRow(30).ToString
        '車室高
        txtKnidaiH.Text = wkRow(31).ToString

        '軸距 F-F1/2
        txtWheelbase_F1_2.Text = wkRow(32).ToString
        '軸距F-R1
        txtWheelbase.Text = wkRow(33).ToString
        '軸距 R1/2-r
        txtWheelbase_R1_2.Text = wkRow(34).ToString
        '軸距 R2/3-r
        txtWheelbase_R2_3.Text = wkRow(35).ToString
        '軸距計算値
        txtCalWheelbase.Text = wkRow(36).ToString

        '理N後使用状態
        txtRiyaOverHang.Text = wkRow(37).ToString
        '理N使用状態
        txtRiyaOverHang_Nidai.Text = wkRow(38).ToString
        '理N後判定
        cmbOverHangJudg.SelectedValue = wkRow(39).ToString

        '前後F-OFH(F)
        txtOffset.Text = wkRow(40).ToString
        'K前後F-OFH(F)
        txtKoffset.Text = wkRow(41).ToString
        '自動前後F-OHF(F)
        txtCalOffset.Text = wkRow(42).ToString
        'K自動前後F-OHF(F)
        txtKCalOffset.Text = wkRow(43).ToString

        '車両重量F
        txtCarWeightF.Text = wkRow(44).ToString
        '車両重量F FF
        txtCarWeightFF.Text = wkRow(45).ToString
        '車両重量F FR
        txtCarWeightFR.Text = wkRow(46).ToString
        '車両重量R
        txtCarWeightR.Text = wkRow(47).ToString
        '車両重量R RF
        txtCarWeightRF.Text = wkRow(48).ToString
        '車両重量R RR
        txtCarWeightRR.Text = wkRow(49).ToString
        '車両重量総合
        txtCarWeightTotal.Text = wkRow(50).ToString

        '2補正適用後のF
        txtF2HoseiF.Text = wkRow(51).ToString

        '乗車定員
        txtCapacity.Text = wkRow(52).ToString
        'K乗車定員
        txtKCapacity.Text = wkRow(53).ToString
        '乗車定員前
        txtCapacityF.Text = wkRow(54).ToString
        '乗車定員後
        txtCapacityR.Text = wkRow(55).ToString
        '乗車定員計
        txtCapacityTotal.Text = wkRow(56).ToString
        'K乗車定員前
        txtKCapacityF.Text = wkRow(57).ToString
        'K乗車定員後
        txtKCapacityR.Text = wkRow(58).ToString
        'K乗車定員計
        txtKCapacityTotal.Text = wkRow(59).ToString

        '最大積載量前
        txtMaxLoadingF.Text = wkRow(60).ToString
        '最大積載量後
        txtMaxLoadingR.Text = wkRow(61).ToString
        '最大積載量計
        txtMaxLoadingTotal.Text = wkRow(62).ToString
        'K最大積載量前
        txtKMaxLoadingF.Text = wkRow(63).ToString
        'K最大積載量後
        txtKMaxLoadingR.Text = wkRow(64).ToString
        'K最大積載量計
        txtKMaxLoadingTotal.Text = wkRow(65).ToString

        '車両総重量F
        txtCarAllWeightF.Text = wkRow(66).ToString
        '車両総重量F FF
        txtCarAllWeightFF.Text = wkRow(67).ToString
        '車両総重量F FR
        txtCarAllWeightFR.Text = wkRow(68).ToString
        '車両総重量R
        txtCarAllWeightR.Text = wkRow(69).ToString
        '車両総重量R RF
        txtCarAllWeightRF.Text = wkRow(70).ToString
        '車両総重量総量R RR
        txtCarAllWeightRR.Text = wkRow(71).ToString
        '車両総重量計
        txtCarAllWeightTotal.Text = wkRow(72).ToString

        'K車両総重量F
        txtKCarAllWeightF.Text = wkRow(73).ToString
        'K車両総重量R
        txtKCarAllWeightR.Text = wkRow(74).ToString
        'K車両総重量計
        txtKCarAllWeightTotal.Text = wkRow(75).ToString

        '共用限度F
        txtKyoyogendoF.Text = wkRow(76).ToString
        '共用限度F FF
        txtKyoyogendoFF.Text = wkRow(77).ToString
        '共用限度F FR
        txtKyoyogendoFR.Text = wkRow(78).ToString
        '共用限度R
        txtKyoyogendoR.Text = wkRow(79).ToString
        '共用限度R RF
        txtKyoyogendoRF.Text = wkRow(80).ToString
        '共用限度R RR
        txtKyoyogendoRR.Text = wkRow(81).ToString
        '共用限度計
        txtKyoyogendoTotal.Text = wkRow(82).ToString

        'タイヤサイズ FF
        cmbTireSizeFF.DropDownStyle = ComboBoxStyle.DropDown
        ' The style is switched to DropDown so that a tire size absent from the master list can
        ' still be shown. A DropDownList combo only accepts the text of its items.
        cmbTireSizeFF.Text = wkRow(83).ToString
        '荷重指数 FF
        txtLoadIndexFF.Text = wkRow(84).ToString
        '速度記号 FF
        txtSpeedMarkFF.Text = wkRow(85).ToString
        'タイヤサイズ FR
        cmbTireSizeFR.DropDownStyle = ComboBoxStyle.DropDown
        ' Same DropDown switch for the front-rear tire, so any stored size can be displayed.
        cmbTireSizeFR.Text = wkRow(86).ToString
        '荷重指数 FR
        txtLoadIndexFR.Text = wkRow(87).ToString
        '速度記号 FR
        txtSpeedMarkFR.Text = wkRow(88).ToString

        'タイヤサイズ RF
        cmbTireSizeRF.DropDownStyle = ComboBoxStyle.DropDown
        ' Same DropDown switch for the rear-front tire.
        cmbTireSizeRF.Text = wkRow(89).ToString
        '荷重指数 RF
        txtLoadIndexRF.Text = wkRow(90).ToString
        '速度記号 RF
        txtSpeedMarkRF.Text = wkRow(91).ToString
        'タイヤサイズ RR
        cmbTireSizeRR.DropDownStyle = ComboBoxStyle.DropDown
        ' Same DropDown switch for the rear-rear tire.
        cmbTireSizeRR.Text = wkRow(92).ToString
        '荷重指数 RR
        txtLoadIndexRR.Text = wkRow(93).ToString
        '速度記号 RR
        txtSpeedMarkRR.Text = wkRow(94).ToString

        '軸重FF
        txtTireSuishoFF.Text = wkRow(95).ToString
        '軸重FR
        txtTireSuishoFR.Text = wkRow(96).ToString
        '軸重RF
        txtTireSuishoRF.Text = wkRow(97).ToString
        '軸重RR
        txtTireSuishoRR.Text = wkRow(98).ToString

        '車体の色
        cmbCarColor.Text = wkRow(99).ToString

        '前安定-最大安定傾斜角θL
        txtMaxAnteikeishakakuLeft.Text = wkRow(100).ToString
        '前安定-最大安定傾斜角θR
        txtMaxAnteikeishakakuRight.Text = wkRow(101).ToString
        '前安定最大安定傾斜角基準
        cmbMaxAnteikeishakakuKijun.Text = wkRow(102).ToString

        '前軸重量配分率F基準
        cmbFKajuwariaikijun.Text = wkRow(103).ToString

        '装置型
        cmbShoonki.Text = wkRow(104).ToString

        '燃料タンク容軸
        txtNenryoTanksu.Text = wkRow(105).ToString
        '燃料タンク容量１
        txtNenryoTank1.Text = wkRow(106).ToString
        '燃料タンク容量２
        txtNenryoTank2.Text = wkRow(107).ToString
        '燃料タンク容量３
        txtNenryoTank3.Text = wkRow(108).ToString
        '燃料タンク容量４
        txtNenryoTank4.Text = wkRow(109).ToString

        'ＬＰＧタンクの有効期限
        cmbYukokigen.SelectedValue = wkRow(110).ToString

        '乗車定員小人
        txtCapacityChild.Text = wkRow(111).ToString

    End Sub

    ''' <summary>
    ''' データセットしたデータをコントロールに設定する
    ''' （通常時）
    ''' </summary>
    Private Sub setEntry(ByVal wkRow As DataRow)
        ' Nothing is loaded when editMode is 0. This layout differs from setCsvEntry throughout
        ' (type in column 5, name in 9, address before TEL), so indices cannot be copied between
        ' the two methods.
        If editMode <> 0 Then
            ' An empty type column is skipped here, unlike setCsvEntry, so CInt only sees
            ' non-empty text. A non-numeric value still throws.
            If Not String.IsNullOrEmpty(wkRow(5).ToString) Then
                '種別
                Select Case CInt(wkRow(5).ToString)

                    Case 1
                        rdoShubetsu1.Checked = True

                    Case 2
                        rdoShubetsu2.Checked = True

                    Case 3
                        rdoShubetsu3.Checked = True

                End Select
            End If
            '前軸数
            cmbZenjikusu.SelectedValue = wkRow(6).ToString
            '後軸数
            cmbKojikusu.SelectedValue = wkRow(7).ToString
            '管理番号
            txtKanriNo.Text = wkRow(8).ToString
            '氏名
            txtName.Text = wkRow(9).ToString
            '住所
            txtAddress.Text = wkRow(10).ToString
            'TEL
            txtTel.Text = wkRow(11).ToString
            '車名コード
            txtShameiCd.Text = wkRow(12).ToString
            '車名
            If txtShameiCd.Text.Equals("999") Then
                ' Here 999 only unlocks the name field, and the stored name in column 13 is shown
                ' for every code with no master lookup. Non-999 codes do not relock the field, so
                ' it keeps whatever Enabled state it already had.
                txtShamei.Enabled = True
                txtShamei.BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR
            End If
            ' The stored name is assigned after the enable step, so it is shown whether or not the
            ' field was unlocked.
            txtShamei.Text = wkRow(13).ToString
            '車台No
            cmbShadaiNoCd.SelectedValue = wkRow(14).ToString
            txtShadaiNo.Text = wkRow(15).ToString
            ' The frame-number label is filled from the stored row (column 16) rather than derived
            ' from the selected code.
            lblShadaiNoCd.Text = wkRow(16).ToString

            '型式
            cmbKatashikiCd.SelectedValue = wkRow(17).ToString
            ' Unlike setCsvEntry, the model text is loaded from column 18 for every model code,
            ' and the field's Enabled state is not changed.
            txtKatashiki.Text = wkRow(18).ToString
            '種別
            cmbShubetsu.SelectedValue = wkRow(19).ToString
            '用途
            cmbYoto.SelectedValue = wkRow(20).ToString
            '車体形状コード
            txtShataiKeijoCd.Text = wkRow(21).ToString
            ' Same rule as the vehicle name: 999 unlocks the shape field, other codes leave its
            ' state alone, and the stored shape text from column 22 is shown in every case.
            If txtShataiKeijoCd.Text.Equals("999") Then
                txtShataiKeijo.Enabled = True
                txtShataiKeijo.BackColor = clsConst.COLORS.CTRL_KODOKA_BACKCOLOR
            End If
            txtShataiKeijo.Text = wkRow(22).ToString
            '原動機型式
            txtGendokiKatashiki.Text = wkRow(24).ToString
            '総排気量
            txtSohaikiryo.Text = wkRow(26).ToString
            '単位
            cmbTani.SelectedValue = wkRow(27).ToString
            '燃料・動力の種類
            cmbNenryoShurui.DropDownStyle = ComboBoxStyle.DropDown
            ' The DropDown style lets the stored fuel text appear even when it matches no master
            ' item. The text is taken directly from column 29 with no lookup.
            cmbNenryoShurui.Text = wkRow(29).ToString
            '前長
            txtZencho.Text = wkRow(30).ToString
            'トレーラ前長
            txtTrailerZencho.Text = wkRow(31).ToString
            '前幅
            txtZempuku.Text = wkRow(32).ToString
            '前高
            txtZenko.Text = wkRow(33).ToString
            '荷台長
            txtNidaiL.Text = wkRow(34).ToString
            '荷台幅
            txtNidaiW.Text = wkRow(35).ToString
            '荷台高
            txtNidaiH.Text = wkRow(36).ToString
            '車室長
            txtKnidaiL.Text = wkRow(37).ToString
            '車室幅
            txtKnidaiW.Text = wkRow(38).ToString
            '車室高
            txtKnidaiH.Text = wkRow(39).ToString

            '軸距 F-F1/2
            txtWheelbase_F1_2.Text = wkRow(40).ToString
            '軸距F-R1
            txtWheelbase.Text = wkRow(41).ToString
            '軸距 R1/2-r
            txtWheelbase_R1_2.Text = wkRow(42).ToString
            '軸距 R2/3-r
            txtWheelbase_R2_3.Text = wkRow(43).ToString
            '軸距計算値【チェック】
            lblWheelbaseCal.Text = wkRow(44).ToString
            '軸距計算結果
            txtCalWheelbase.Text = wkRow(45).ToString

            '理N後使用状態
            txtRiyaOverHang.Text = wkRow(46).ToString
            '理N使用状態
            txtRiyaOverHang_Nidai.Text = wkRow(47).ToString
            '上限値【チェック】
            lblLimit.Text = wkRow(48).ToString
            '理N後判定
            cmbOverHangJudg.SelectedValue = wkRow(49).ToString

            '前後F-OFH(F)
            txtOffset.Text = wkRow(50).ToString
            'K前後F-OFH(F)
            txtKoffset.Text = wkRow(51).ToString
            '自動前後F-OHF(F)
            txtCalOffset.Text = wkRow(52).ToString
            'K自動前後F-OHF(F)
            txtKCalOffset.Text = wkRow(53).ToString

            '車両重量F
            txtCarWeightF.Text = wkRow(54).ToString
            '車両重量F FF
            txtCarWeightFF.Text = wkRow(55).ToString
            '車両重量F FR
            txtCarWeightFR.Text = wkRow(56).ToString

            '車両重量R
            txtCarWeightR.Text = wkRow(57).ToString
            '車両重量R RF
            txtCarWeightRF.Text = wkRow(58).ToString
            '車両重量R RR
            txtCarWeightRR.Text = wkRow(59).ToString

            '車両重量総合
            txtCarWeightTotal.Text = wkRow(60).ToString

            '2補正適用前のF
            txtF2HoseiF.Text = wkRow(61).ToString
            '2補正適用後のR
            lblF2HoseiR.Text = wkRow(62).ToString
            '2補正適用後の計
            lblF2HoseiTotal.Text = wkRow(63).ToString

            '乗車定員
            txtCapacity.Text = wkRow(64).ToString
            'K乗車定員
            txtKCapacity.Text = wkRow(65).ToString
            '乗車定員前
            txtCapacityF.Text = wkRow(66).ToString
            '乗車定員後
            txtCapacityR.Text = wkRow(67).ToString
            '乗車定員計
            txtCapacityTotal.Text = wkRow(68).ToString
            'K乗車定員前
            txtKCapacityF.Text = wkRow(69).ToString
            'K乗車定員後
            txtKCapacityR.Text = wkRow(70).ToString
            'K乗車定員計
            txtKCapacityTotal.Text = wkRow(71).ToString

            '乗車定員小人
            txtCapacityChild.Text = wkRow(129).ToString

            '最大積載量前
            txtMaxLoadingF.Text = wkRow(72).ToString
            '最大積載量後
            txtMaxLoadingR.Text = wkRow(73).ToString
            '最大積載量計
            txtMaxLoadingTotal.Text = wkRow(74).ToString
            'K最大積載量前
            txtKMaxLoadingF.Text = wkRow(75).ToString
            'K最大積載量後
            txtKMaxLoadingR.Text = wkRow(76).ToString
            'K最大積載量計
            txtKMaxLoadingTotal.Text = wkRow(77).ToString

            '車両総重量F
            txtCarAllWeightF.Text = wkRow(78).ToString
            '車両総重量F FF
            txtCarAllWeightFF.Text = wkRow(79).ToString
            '車両総重量F FR
            txtCarAllWeightFR.Text = wkRow(80).ToString
            '車両総重量R
            txtCarAllWeightR.Text = wkRow(81).ToString
            '車両総重量R RF
            txtCarAllWeightRF.Text = wkRow(82).ToString
            '車両総重量R RR
            txtCarAllWeightRR.Text = wkRow(83).ToString

            '車両総重量計
            txtCarAllWeightTotal.Text = wkRow(84).ToString

            'K車両総重量F
            txtKCarAllWeightF.Text = wkRow(85).ToString
            'K車両総重量R
            txtKCarAllWeightR.Text = wkRow(86).ToString
            'K車両総重量計
            txtKCarAllWeightTotal.Text = wkRow(87).ToString

            '共用限度F
            txtKyoyogendoF.Text = wkRow(88).ToString
            '共用限度F FF
            txtKyoyogendoFF.Text = wkRow(89).ToString
            '共用限度F FR
            txtKyoyogendoFR.Text = wkRow(90).ToString
            '共用限度R
            txtKyoyogendoR.Text = wkRow(91).ToString
            '共用限度R RF
            txtKyoyogendoRF.Text = wkRow(92).ToString
            '共用限度R RR
            txtKyoyogendoRR.Text = wkRow(93).ToString
            '共用限度計
            txtKyoyogendoTotal.Text = wkRow(94).ToString

            'タイヤサイズ FF
            cmbTireSizeFF.DropDownStyle = ComboBoxStyle.DropDown
            ' DropDown style so a stored tire size not in the master list can still be shown. The
            ' same applies to the three other tire combos below.
            cmbTireSizeFF.Text = wkRow(95).ToString
            '荷重指数 FF
            txtLoadIndexFF.Text = wkRow(96).ToString
            '速度記号 FF
            txtSpeedMarkFF.Text = wkRow(97).ToString
            'タイヤサイズ FR
            cmbTireSizeFR.DropDownStyle = ComboBoxStyle.DropDown
            cmbTireSizeFR.Text = wkRow(98).ToString
            '荷重指数 FR
            txtLoadIndexFR.Text = wkRow(99).ToString
            '速度記号 FR
            txtSpeedMarkFR.Text = wkRow(100).ToString

            'タイヤサイズ RF
            cmbTireSizeRF.DropDownStyle = ComboBoxStyle.DropDown
            cmbTireSizeRF.Text = wkRow(101).ToString
            '荷重指数 RF
            txtLoadIndexRF.Text = wkRow(102).ToString
            '速度記号 RF
            txtSpeedMarkRF.Text = wkRow(103).ToString
            'タイヤサイズ RR
            cmbTireSizeRR.DropDownStyle = ComboBoxStyle.DropDown
            cmbTireSizeRR.Text = wkRow(104).ToString
            '荷重指数 RR
            txtLoadIndexRR.Text = wkRow(105).ToString
            '速度記号 RR
            txtSpeedMarkRR.Text = wkRow(106).ToString


            '軸重FF
            txtTireSuishoFF.Text = wkRow(107).ToString
            '軸重FR
            txtTireSuishoFR.Text = wkRow(108).ToString
            '軸重RF
            txtTireSuishoRF.Text = wkRow(109).ToString
            '軸重RR
            txtTireSuishoRR.Text = wkRow(110).ToString

            '輪荷重FF
            lblTireFukaFF.Text = wkRow(111).ToString
            '輪荷重FR
            lblTireFukaFR.Text = wkRow(112).ToString
            '輪荷重RF
            lblTireFukaRF.Text = wkRow(113).ToString
            '輪荷重RR
            lblTireFukaRR.Text = wkRow(114).ToString

            '車体の色
            cmbCarColor.SelectedValue = wkRow(115).ToString
            '前安定-最大安定傾斜角θL
            txtMaxAnteikeishakakuLeft.Text = wkRow(116).ToString
            '前安定-最大安定傾斜角θR
            txtMaxAnteikeishakakuRight.Text = wkRow(117).ToString
            '前安定最大安定傾斜角基準
            cmbMaxAnteikeishakakuKijun.SelectedValue = wkRow(118).ToString

            '前軸重量配分率F
            lblFKajuwariai.Text = wkRow(119).ToString
            '前軸重量配分率F基準
            cmbFKajuwariaikijun.SelectedValue = wkRow(120).ToString

            '装置型
            cmbShoonki.Text = wkRow(121).ToString

            '燃料タンク容軸
            txtNenryoTanksu.Text = wkRow(122).ToString
            '燃料タンク容量１
            txtNenryoTank1.Text = wkRow(123).ToString
            '燃料タンク容量２
            txtNenryoTank2.Text = wkRow(124).ToString
            '燃料タンク容量３
            txtNenryoTank3.Text = wkRow(125).ToString
            '燃料タンク容量４
            txtNenryoTank4.Text = wkRow(126).ToString

            'ＬＰＧタンクの有効期限
            cmbYukokigen.SelectedValue = wkRow(127).ToString

            '自由入力
            txtJiyuNyuryoku.Text = wkRow(130).ToString

        End If
    End Sub

    ''' <summary>
    ''' コンボボックス項目設定（軸数）
    ''' </summary>
    Private Sub setJikusuCmb()
        '前軸数
        Dim ds115 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Zenjikusu)
        ' Each axle combo is bound through a new DataView, so the RowFilter below narrows only
        ' what the combo shows and leaves the master table itself unfiltered.
        Dim dv115 As New DataView(ds115)
        cmbZenjikusu.DisplayMember = ds115.Value1Column.ColumnName
        ' DisplayMember and ValueMember are set before DataSource, so the combo binds once with
        ' the right columns.
        cmbZenjikusu.ValueMember = ds115.CdColumn.ColumnName

        '後軸数
        Dim ds116 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Kojikusu)
        Dim dv116 As New DataView(ds116)
        cmbKojikusu.DisplayMember = ds116.Value1Column.ColumnName
        cmbKojikusu.ValueMember = ds116.CdColumn.ColumnName

        ' The filter depends on the radio buttons at call time, so this method must run again
        ' after the type changes. Type 1 or 2 limits both combos to Value1 "1" or "2". Otherwise
        ' front axles are limited to "0" and rear axles to "1", "2" or "3". The literal column
        ' name Value1 must match the master table's Value1 column.
        If rdoShubetsu1.Checked = True Or rdoShubetsu2.Checked = True Then
            dv115.RowFilter = String.Format("Value1 = '{0}' Or Value1 = '{1}' ", "1", "2")
            dv116.RowFilter = String.Format("Value1 = '{0}' Or Value1 = '{1}' ", "1", "2")
        Else
            dv115.RowFilter = String.Format("Value1 = '{0}'", "0")
            dv116.RowFilter = String.Format("Value1 = '{0}' Or Value1 = '{1}' Or Value1 = '{2}' ", "1", "2", "3")
        End If

        ' The views are attached last, after filtering. A SelectedValue set earlier that falls
        ' outside the new filter is then no longer selectable.
        cmbZenjikusu.DataSource = dv115
        cmbKojikusu.DataSource = dv116
    End Sub

    ''' <summary>
    ''' コンボボックスのセット
    ''' </summary>
    Private Sub setCmb()
        ' The whole setup sits in one Try. An exception part-way leaves every later combo unbound
        ' and shows the system error dialog instead of propagating.
        Try

            '単位
            Dim ds110 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Tani)
            cmbTani.DataSource = ds110
            cmbTani.DisplayMember = ds110.Value1Column.ColumnName
            cmbTani.ValueMember = ds110.CdColumn.ColumnName
            '車台No
            Dim ds111 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            ' The frame-number combo and the engine-model combo below both bind to the
            ' ShokkenDakoku master kind, so they offer the same code list.
            cmbShadaiNoCd.DisplayMember = ds111.Value1Column.ColumnName
            cmbShadaiNoCd.ValueMember = ds111.CdColumn.ColumnName
            cmbShadaiNoCd.DataSource = ds111
            '原動機型式
            Dim ds112 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbGendokiKatashikiCd.DisplayMember = ds112.Value1Column.ColumnName
            cmbGendokiKatashikiCd.ValueMember = ds112.CdColumn.ColumnName
            cmbGendokiKatashikiCd.DataSource = ds112
            '種別
            Dim ds113 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Shubetsu)
            cmbShubetsu.DataSource = ds113
            cmbShubetsu.DisplayMember = ds113.Value1Column.ColumnName
            cmbShubetsu.ValueMember = ds113.CdColumn.ColumnName
            '燃料種類
            Dim ds114 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.NenryoShurui)
            cmbNenryoShurui.DataSource = ds114
            cmbNenryoShurui.DisplayMember = ds114.Value1Column.ColumnName
            cmbNenryoShurui.ValueMember = ds114.CdColumn.ColumnName
            'htbDropDownCmbDtsに追加
            htbDropDownCmbDts.Add(cmbNenryoShurui.Name, ds114)

            '用途
            Dim ds117 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Yoto)
            cmbYoto.DataSource = ds117
            cmbYoto.DisplayMember = ds117.Value1Column.ColumnName
            cmbYoto.ValueMember = ds117.CdColumn.ColumnName
            '型式
            Dim ds118 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Katashiki)
            cmbKatashikiCd.DataSource = ds118
            cmbKatashikiCd.DisplayMember = ds118.Value1Column.ColumnName
            cmbKatashikiCd.ValueMember = ds118.CdColumn.ColumnName
            '車体の色
            Dim ds122 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.CarColor)
            cmbCarColor.DataSource = ds122
            cmbCarColor.DisplayMember = ds122.Value1Column.ColumnName
            cmbCarColor.ValueMember = ds122.CdColumn.ColumnName

            '理ｎオーバーハング後の判定
            Dim ds136 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.RiyaOverHang)
            cmbOverHangJudg.DataSource = ds136
            cmbOverHangJudg.DisplayMember = ds136.Value1Column.ColumnName
            cmbOverHangJudg.ValueMember = ds136.CdColumn.ColumnName

            'F軸重量配分率の基準
            Dim dsbunpu As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.FKajuwariaikijun)
            cmbFKajuwariaikijun.DataSource = dsbunpu
            cmbFKajuwariaikijun.DisplayMember = dsbunpu.Value1Column.ColumnName
            cmbFKajuwariaikijun.ValueMember = dsbunpu.CdColumn.ColumnName

            '最大安定傾斜角の基準
            Dim dsMaxAnteikeishakakuKijun As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.MaxAnteikeishakakuKijun)
            cmbMaxAnteikeishakakuKijun.DataSource = dsMaxAnteikeishakakuKijun
            cmbMaxAnteikeishakakuKijun.DisplayMember = dsMaxAnteikeishakakuKijun.Value1Column.ColumnName
            cmbMaxAnteikeishakakuKijun.ValueMember = dsMaxAnteikeishakakuKijun.CdColumn.ColumnName

            '装置型
            Dim ds138 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Shoonki)
            cmbShoonki.DataSource = ds138
            cmbShoonki.DisplayMember = ds138.Value1Column.ColumnName
            cmbShoonki.ValueMember = ds138.CdColumn.ColumnName

            'ＬＰＧタンクの有効期限
            Dim ds137 As InitPreEntryMasterDs.InitPreEntryMasterDataTable = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.Yukokigen)
            cmbYukokigen.DataSource = ds137
            cmbYukokigen.DisplayMember = ds137.Value1Column.ColumnName
            cmbYukokigen.ValueMember = ds137.CdColumn.ColumnName

            'タイヤサイズFF
            Dim ds135FF As InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable = InitPreEntryTireSizeMaster.GetMasterTable
            ' The tire-size combos set only DisplayMember, with no ValueMember, which matches
            ' setEntry and setCsvEntry driving them through Text rather than SelectedValue. Each
            ' of the four combos gets its own GetMasterTable call and its own entry in
            ' htbDropDownCmbDts.
            cmbTireSizeFF.DataSource = ds135FF
            cmbTireSizeFF.DisplayMember = ds135FF.Value1Column.ColumnName
            'htbDropDownCmbDtsに追加
            htbDropDownCmbDts.Add(cmbTireSizeFF.Name, ds135FF)
            'タイヤサイズFR
            Dim ds135FR As InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable = InitPreEntryTireSizeMaster.GetMasterTable
            cmbTireSizeFR.DataSource = ds135FR
            cmbTireSizeFR.DisplayMember = ds135FR.Value1Column.ColumnName
            'htbDropDownCmbDtsに追加
            htbDropDownCmbDts.Add(cmbTireSizeFR.Name, ds135FR)
            'タイヤサイズRF
            Dim ds135RF As InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable = InitPreEntryTireSizeMaster.GetMasterTable
            cmbTireSizeRF.DataSource = ds135RF
            cmbTireSizeRF.DisplayMember = ds135RF.Value1Column.ColumnName
            'htbDropDownCmbDtsに追加
            htbDropDownCmbDts.Add(cmbTireSizeRF.Name, ds135RF)
            'タイヤサイズRR
            Dim ds135RR As InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable = InitPreEntryTireSizeMaster.GetMasterTable
            cmbTireSizeRR.DataSource = ds135RR
            cmbTireSizeRR.DisplayMember = ds135RR.Value1Column.ColumnName
            'htbDropDownCmbDtsに追加
            htbDropDownCmbDts.Add(cmbTireSizeRR.Name, ds135RR)
        Catch ex As Exception
            ' Any failure while binding is reported through the common system-error dialog, and
            ' the form continues with whatever combos were bound before the failure.
            clsCommon.DispSystemErrorMessage(ex)
        End Try

    End Sub

#End Region

End Class
