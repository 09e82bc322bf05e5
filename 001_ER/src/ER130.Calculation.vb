' Manages the ER130 input form: it enables or disables inputs, derives wheelbase, overhang limit,
' F2 correction and load-rate labels, and checks weight steps. input_Control first enables every
' field. It then disables fields by body type (the three radio buttons) and by the two axle-count
' combo texts, and finishes with Re_Calc. wheelBase_Calc writes lblWheelbaseCal and then calls
' limit_Calc, which reads that label, so the wheelbase must be derived before the limit. The other
' helpers each read the form's text boxes and write result labels, so they share the controls
' rather than passing values.
Imports navi_app
Imports navi_app.MessageManager

Partial Public Class ER130
    Inherits BaseForm

#Region "プライベートメソッド"

    ''' <summary>
    ''' 入力可否設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub input_Control()
        ' Zero means no body type is chosen. In that case the method returns before changing
        ' anything, so 1 to 3 is the only range passed to parenthesesSetting.
        Dim shubetsu As Integer = 0
        ' Both axle counts are read once as raw combo text and compared as exact strings. A text
        ' that matches none of the tested values leaves every field enabled after the first pass.
        Dim zenjikuStr As String = cmbZenjikusu.Text
        Dim kojikuStr As String = cmbKojikusu.Text

        ' Radio buttons are tested in order Ⅰ, Ⅱ, Ⅲ, and the first checked one decides the type.
        If rdoShubetsu1.Checked Then
            'Ⅰ型
            shubetsu = 1
        ElseIf rdoShubetsu2.Checked Then
            'Ⅱ型
            shubetsu = 2
        ElseIf rdoShubetsu3.Checked Then
            'Ⅲ型
            shubetsu = 3
        Else
            ' With no type selected, the enable state, parentheses fields and Re_Calc are all left
            ' as they were.
            Exit Sub
        End If

        '先ずは全て入力可能にする
        setEnableControlForKodoka(cmbGendokiKatashikiCd, True)    '原動機型式コード
        ' First pass: everything is made editable, so the later axle-specific passes only ever
        ' switch fields off. Reordering these blocks would leave fields from a previous selection
        ' disabled.
        setEnableControlForKodoka(txtGendokiKatashiki, True)    '原動機型式
        ' The engine model box is disabled again right after being enabled when its text, with
        ' dots removed, fails IsHankakuEiSu. This check runs on every call, so the box follows its
        ' current contents.
        If navi_app.common.Utility.IsHankakuEiSu(txtGendokiKatashiki.Text.Replace(".", ""), True) = False Then
            Call setEnableControlForKodoka(txtGendokiKatashiki, False)

        End If
        btnDakokuGenkata.Enabled = True
        setEnableControlForKodoka(txtSohaikiryo, True)    '総排気量
        setEnableControlForKodoka(cmbTani, True)    '単位
        setEnableControlForKodoka(cmbNenryoShurui, True)    '燃料種類
        setEnableControlForKodoka(txtTrailerZencho, True)    'トレーラ前長
        setEnableControlForKodoka(txtKnidaiL, True)    '車体寸法(L)
        setEnableControlForKodoka(txtKnidaiW, True)    '車体寸法(W)
        setEnableControlForKodoka(txtKnidaiH, True)    '車体寸法(H)

        '前軸距
        setEnableControlForKodoka(txtWheelbase_F1_2, True)    '前1-前2軸距
        '後軸距
        setEnableControlForKodoka(txtWheelbase_R1_2, True)    '後1-後2軸距
        setEnableControlForKodoka(txtWheelbase_R2_3, True)    '後2-後3軸距

        'OFFSET
        setEnableControlForKodoka(txtKoffset, True)    'Koffset
        '計算オフセット
        setEnableControl(txtKCalOffset, True)    'KCalOffset

        '自動車重量（前軸重)
        setEnableControlForKodoka(txtCarWeightFF, True)    '前FF
        setEnableControlForKodoka(txtCarWeightFR, True)    '前FR
        '自動車重量（後軸重)
        setEnableControlForKodoka(txtCarWeightRF, True)    '後RF
        setEnableControlForKodoka(txtCarWeightRR, True)    '後RR
        'F2補正
        setEnableControl(txtF2HoseiF, True)

        '乗車定員  末尾に車重を求める時使用する時計廻り用の配列に設定する番号をコメントに書く
        setEnableControlForKodoka(txtCapacity, True)    '( 69)
        setEnableControlForKodoka(txtKCapacity, True)    '(178)
        setEnableControlForKodoka(txtCapacityF, True)    '( 70)
        setEnableControlForKodoka(txtCapacityR, True)    '( 71)
        setEnableControlForKodoka(txtCapacityTotal, True)    '( 72)
        setEnableControlForKodoka(txtKCapacityF, True)    '(174)
        setEnableControlForKodoka(txtKCapacityR, True)    '(175)
        setEnableControlForKodoka(txtKCapacityTotal, True)    '(176)
        setEnableControlForKodoka(txtCapacityChild, True)    '(177)

        '初年月
        cmbShoonki.Enabled = Not rdoShubetsu3.Checked
        '最大積載量
        setEnableControlForKodoka(txtKMaxLoadingF, True)    '(258)
        setEnableControlForKodoka(txtKMaxLoadingR, True)    '(259)
        setEnableControlForKodoka(txtKMaxLoadingTotal, True)    '(260)

        '車両総重量（前軸重)
        setEnableControlForKodoka(txtCarAllWeightFF, True)    'CarAllWeightFF (81._Toukeidata)
        setEnableControlForKodoka(txtCarAllWeightFR, True)    'CarAllWeightFR (82._Toukeidata)
        '車両総重量（後軸重)
        setEnableControlForKodoka(txtCarAllWeightRF, True)    'CarAllWeightRF (83._Toukeidata)
        setEnableControlForKodoka(txtCarAllWeightRR, True)    'CarAllWeightRR (84._Toukeidata)

        '車検証記載額
        setEnableControlForKodoka(txtKCarAllWeightF, True)    '(261)
        setEnableControlForKodoka(txtKCarAllWeightR, True)    '(262)
        setEnableControlForKodoka(txtKCarAllWeightTotal, True)    '(263)

        '共用限度
        setEnableControlForKodoka(txtKyoyogendoFF, True)    '(85._Toukeidata)
        setEnableControlForKodoka(txtKyoyogendoFR, True)    '(86._Toukeidata)
        setEnableControlForKodoka(txtKyoyogendoRF, True)    '(87._Toukeidata)

        'タイヤサイズ
        setEnableControlForKodoka(cmbTireSizeFF, True)      'TireSizeFF     (265)
        setEnableControlForKodoka(txtLoadIndexFF, True)     'LoadIndexFF    (378)
        setEnableControlForKodoka(txtSpeedMarkFF, True)     'SpeedMarkFF   (379)

        setEnableControlForKodoka(cmbTireSizeFR, True)      'TireSizeFR     (266)
        setEnableControlForKodoka(txtLoadIndexFR, True)     'LoadIndexFR    (382)
        setEnableControlForKodoka(txtSpeedMarkFR, True)     'SpeedMarkFR   (383)

        setEnableControlForKodoka(cmbTireSizeRF, True)      'TireSizeRF     (269)
        setEnableControlForKodoka(txtLoadIndexRF, True)     'LoadIndexRF    (384)
        setEnableControlForKodoka(txtSpeedMarkRF, True)     'SpeedMarkRF   (385)

        setEnableControlForKodoka(cmbTireSizeRR, True)      'TireSizeRR     (270)
        setEnableControlForKodoka(txtLoadIndexRR, True)     'LoadIndexRR    (387)
        setEnableControlForKodoka(txtSpeedMarkRR, True)     'SpeedMarkRR   (388)

        '適正空気圧
        setEnableControlForKodoka(txtTireSuishoFF, True)    'TireSuishoFF
        setEnableControlForKodoka(txtTireSuishoFR, True)    'TireSuishoFR
        setEnableControlForKodoka(txtTireSuishoRF, True)    'TireSuishoRF

        setEnableControl(txtNenryoTanksu, True)    'EnergySourceCapacityTank_Num

        setEnableControl(txtNenryoTank1, True)    'EnergySourceCapacityTank1
        setEnableControl(txtNenryoTank2, True)    'EnergySourceCapacityTank2
        setEnableControl(txtNenryoTank3, True)    'EnergySourceCapacityTank3
        setEnableControl(txtNenryoTank4, True)    'EnergySourceCapacityTank4


        '括弧必要な型ではオフセット、車体寸法を編集不可にする
        Call parenthesesSetting(shubetsu)

        '次に各タイプに応じた入力不可項目を設定
        If zenjikuStr.Equals("0") Then
            '【ALL】
            If kojikuStr.Equals("1") Then
                '【前一軸式】
                setEnableControlForKodoka(cmbGendokiKatashikiCd, False)    '原動機型式コード
                ' Axle setting "0" with rear count "1" disables the widest set: engine, fuel, all
                ' inter-axle distances, all vehicle and gross weights, passengers, shared limits,
                ' every tyre field and the fuel tanks. The type-dependent parentheses fields have
                ' already been handled before this point.
                setEnableControlForKodoka(txtGendokiKatashiki, False)    '原動機型式
                btnDakokuGenkata.Enabled = False    '原型打刻
                setEnableControlForKodoka(txtSohaikiryo, False)    '総排気量
                setEnableControlForKodoka(cmbTani, False)    '単位
                setEnableControlForKodoka(cmbNenryoShurui, False)    '燃料の種類
                setEnableControlForKodoka(txtWheelbase_F1_2, False)    '軸距(前1-前2軸)
                setEnableControlForKodoka(txtWheelbase_R1_2, False)    '軸距(後1-後2軸)
                setEnableControlForKodoka(txtWheelbase_R2_3, False)    '軸距(後2-後3軸)
                setEnableControlForKodoka(txtCarWeightFF, False)    '自動車重量(前FF軸重)
                setEnableControlForKodoka(txtCarWeightFR, False)    '自動車重量(前FR軸重)
                setEnableControlForKodoka(txtCarWeightRF, False)    '自動車重量(RF軸重)
                setEnableControlForKodoka(txtCarWeightRR, False)    '自動車重量(RR軸重)
                setEnableControlForKodoka(txtF2HoseiF, False)    'F2補正

                setEnableControlForKodoka(txtCapacity, False)    '乗車定員
                setEnableControlForKodoka(txtCapacityF, False)    '乗車定員(前軸重)
                setEnableControlForKodoka(txtCapacityR, False)    '乗車定員(後軸重)
                setEnableControlForKodoka(txtCapacityTotal, False)    '乗車定員(計)
                setEnableControlForKodoka(txtCapacityChild, False)    '乗車定員(子供)
                setEnableControlForKodoka(txtCarAllWeightFF, False)    '車両総重量(前FF軸重)
                setEnableControlForKodoka(txtCarAllWeightFR, False)    '車両総重量(前FR軸重)
                setEnableControlForKodoka(txtCarAllWeightRF, False)    '車両総重量(後RF軸重)
                setEnableControlForKodoka(txtCarAllWeightRR, False)    '車両総重量(後RR軸重)

                setEnableControlForKodoka(txtKyoyogendoFF, False)    '共用限度(前FF)
                setEnableControlForKodoka(txtKyoyogendoFR, False)    '共用限度(前FR)
                setEnableControlForKodoka(txtKyoyogendoRF, False)    '共用限度(RF)
                setEnableControlForKodoka(cmbTireSizeFF, False)    'タイヤサイズ(前FF軸)
                setEnableControlForKodoka(txtLoadIndexFF, False)    '荷重記号(前FF軸)
                setEnableControlForKodoka(txtSpeedMarkFF, False)    '速度記号(前FF軸)
                setEnableControlForKodoka(cmbTireSizeFR, False)    'タイヤサイズ(前FR軸)
                setEnableControlForKodoka(txtLoadIndexFR, False)    '荷重記号(前FR軸)
                setEnableControlForKodoka(txtSpeedMarkFR, False)    '速度記号(前FR軸)

                setEnableControlForKodoka(cmbTireSizeRF, False)    'タイヤサイズ(後RF軸)
                setEnableControlForKodoka(txtLoadIndexRF, False)    '荷重記号(後RF軸)
                setEnableControlForKodoka(txtSpeedMarkRF, False)    '速度記号(後RF軸)
                setEnableControlForKodoka(txtTireSuishoFF, False)    'タイヤ空気圧(前FF軸)
                setEnableControlForKodoka(txtTireSuishoFR, False)    'タイヤ空気圧(前FR軸)
                setEnableControlForKodoka(txtTireSuishoRF, False)    'タイヤ空気圧(後RF軸)
                setEnableControlForKodoka(txtNenryoTanksu, False)    '燃料タンク個数
                setEnableControlForKodoka(txtNenryoTank1, False)    '燃料タンク容量(1つ目)
                setEnableControlForKodoka(txtNenryoTank2, False)    '燃料タンク容量(2つ目)
                setEnableControlForKodoka(txtNenryoTank3, False)    '燃料タンク容量(3つ目)
                setEnableControlForKodoka(txtNenryoTank4, False)    '燃料タンク容量(4つ目)

            ElseIf kojikuStr.Equals("2") Then
                '【前二軸式】
                setEnableControlForKodoka(cmbGendokiKatashikiCd, False)    '原動機型式コード
                ' Rear count "2" keeps the rear 1-2 distance and the rear weights (RF/RR)
                ' editable. The rear tyre fields are not switched off here either.
                setEnableControlForKodoka(txtGendokiKatashiki, False)    '原動機型式
                btnDakokuGenkata.Enabled = False    '原型打刻
                setEnableControlForKodoka(txtSohaikiryo, False)    '総排気量
                setEnableControlForKodoka(cmbTani, False)    '単位
                setEnableControlForKodoka(cmbNenryoShurui, False)    '燃料の種類
                setEnableControlForKodoka(txtWheelbase_F1_2, False)    '軸距(前1-前2軸)
                setEnableControlForKodoka(txtWheelbase_R2_3, False)    '軸距(後2-後3軸)
                setEnableControlForKodoka(txtCarWeightFF, False)    '自動車重量(前FF軸重)
                setEnableControlForKodoka(txtCarWeightFR, False)    '自動車重量(前FR軸重)
                setEnableControlForKodoka(txtF2HoseiF, False)    'F2補正

                setEnableControlForKodoka(txtCapacity, False)    '乗車定員
                setEnableControlForKodoka(txtCapacityF, False)    '乗車定員(前軸重)
                setEnableControlForKodoka(txtCapacityR, False)    '乗車定員(後軸重)
                setEnableControlForKodoka(txtCapacityTotal, False)    '乗車定員(計)
                setEnableControlForKodoka(txtCapacityChild, False)    '乗車定員(子供)
                setEnableControlForKodoka(txtCarAllWeightFF, False)    '車両総重量(前FF軸重)
                setEnableControlForKodoka(txtCarAllWeightFR, False)    '車両総重量(前FR軸重)

                setEnableControlForKodoka(txtKyoyogendoFF, False)    '共用限度(前FF)
                setEnableControlForKodoka(txtKyoyogendoFR, False)    '共用限度(前FR)
                setEnableControlForKodoka(cmbTireSizeFF, False)    'タイヤサイズ(前FF軸)
                setEnableControlForKodoka(txtLoadIndexFF, False)    '荷重記号(前FF軸)
                setEnableControlForKodoka(txtSpeedMarkFF, False)    '速度記号(前FF軸)
                setEnableControlForKodoka(cmbTireSizeFR, False)    'タイヤサイズ(前FR軸)
                setEnableControlForKodoka(txtLoadIndexFR, False)    '荷重記号(前FR軸)
                setEnableControlForKodoka(txtSpeedMarkFR, False)    '速度記号(前FR軸)

                setEnableControlForKodoka(txtTireSuishoFF, False)    'タイヤ空気圧(前FF軸)
                setEnableControlForKodoka(txtTireSuishoFR, False)    'タイヤ空気圧(前FR軸)
                setEnableControlForKodoka(txtNenryoTanksu, False)    '燃料タンク個数
                setEnableControlForKodoka(txtNenryoTank1, False)    '燃料タンク容量(1つ目)
                setEnableControlForKodoka(txtNenryoTank2, False)    '燃料タンク容量(2つ目)
                setEnableControlForKodoka(txtNenryoTank3, False)    '燃料タンク容量(3つ目)
                setEnableControlForKodoka(txtNenryoTank4, False)    '燃料タンク容量(4つ目)

            ElseIf kojikuStr.Equals("3") Then
                '【前三軸式】
                setEnableControlForKodoka(cmbGendokiKatashikiCd, False)    '原動機型式コード
                ' Rear count "3" keeps all rear distances and most FR/RF/RR fields editable; only
                ' FF-side items and common engine/fuel fields are disabled. This count is handled
                ' only under axle setting "0".
                setEnableControlForKodoka(txtGendokiKatashiki, False)    '原動機型式
                btnDakokuGenkata.Enabled = False    '原型打刻
                setEnableControlForKodoka(txtSohaikiryo, False)    '総排気量
                setEnableControlForKodoka(cmbTani, False)    '単位
                setEnableControlForKodoka(cmbNenryoShurui, False)    '燃料の種類
                setEnableControlForKodoka(txtWheelbase_F1_2, False)    '軸距(前1-前2軸)
                setEnableControlForKodoka(txtCarWeightFF, False)    '自動車重量(前FF軸重)
                setEnableControlForKodoka(txtF2HoseiF, False)    'F2補正

                setEnableControlForKodoka(txtCapacity, False)    '乗車定員
                setEnableControlForKodoka(txtCapacityF, False)    '乗車定員(前軸重)
                setEnableControlForKodoka(txtCapacityR, False)    '乗車定員(後軸重)
                setEnableControlForKodoka(txtCapacityTotal, False)    '乗車定員(計)
                setEnableControlForKodoka(txtCapacityChild, False)    '乗車定員(子供)
                setEnableControlForKodoka(txtCarAllWeightFF, False)    '車両総重量(前FF軸重)

                setEnableControlForKodoka(txtKyoyogendoFF, False)    '共用限度(前FF)
                setEnableControlForKodoka(cmbTireSizeFF, False)    'タイヤサイズ(前FF軸)
                setEnableControlForKodoka(txtLoadIndexFF, False)    '荷重記号(前FF軸)
                setEnableControlForKodoka(txtSpeedMarkFF, False)    '速度記号(前FF軸)

                setEnableControlForKodoka(txtTireSuishoFF, False)    'タイヤ空気圧(前FF軸)
                setEnableControlForKodoka(txtNenryoTanksu, False)    '燃料タンク個数
                setEnableControlForKodoka(txtNenryoTank1, False)    '燃料タンク容量(1つ目)
                setEnableControlForKodoka(txtNenryoTank2, False)    '燃料タンク容量(2つ目)
                setEnableControlForKodoka(txtNenryoTank3, False)    '燃料タンク容量(3つ目)
                setEnableControlForKodoka(txtNenryoTank4, False)    '燃料タンク容量(4つ目)
            End If
        ElseIf zenjikuStr.Equals("1") Then
            '【前軸】
            If kojikuStr.Equals("1") Then
                '【前一軸式】
                setEnableControlForKodoka(txtTrailerZencho, False)    'トレーラー前長
                ' Setting "1" keeps the engine and fuel fields editable but disables the trailer
                ' front length, all inter-axle distances and the weights. F2 correction is
                ' switched off through setEnableControl here, not setEnableControlForKodoka.
                setEnableControlForKodoka(txtWheelbase_F1_2, False)    '軸距(前1-前2軸)
                setEnableControlForKodoka(txtWheelbase_R1_2, False)    '軸距(後1-後2軸)
                setEnableControlForKodoka(txtWheelbase_R2_3, False)    '軸距(後2-後3軸)
                setEnableControlForKodoka(txtCarWeightFF, False)    '自動車重量(前FF軸重)
                setEnableControlForKodoka(txtCarWeightFR, False)    '自動車重量(前FR軸重)
                setEnableControlForKodoka(txtCarWeightRF, False)    '自動車重量(RF軸重)
                setEnableControlForKodoka(txtCarWeightRR, False)    '自動車重量(RR軸重)
                setEnableControl(txtF2HoseiF, False)    'F2補正

                setEnableControlForKodoka(txtCarAllWeightFF, False)    '車両総重量(前FF軸重)
                setEnableControlForKodoka(txtCarAllWeightFR, False)    '車両総重量(前FR軸重)
                setEnableControlForKodoka(txtCarAllWeightRF, False)    '車両総重量(後RF軸重)
                setEnableControlForKodoka(txtCarAllWeightRR, False)    '車両総重量(後RR軸重)

                setEnableControlForKodoka(txtKyoyogendoFR, False)    '共用限度(前FR)
                setEnableControlForKodoka(txtKyoyogendoRF, False)    '共用限度(RF)
                setEnableControlForKodoka(cmbTireSizeFR, False)    'タイヤサイズ(前FR軸)
                setEnableControlForKodoka(txtLoadIndexFR, False)    '荷重記号(前FR軸)
                setEnableControlForKodoka(txtSpeedMarkFR, False)    '速度記号(前FR軸)

                setEnableControlForKodoka(cmbTireSizeRF, False)    'タイヤサイズ(後RF軸)
                setEnableControlForKodoka(txtLoadIndexRF, False)    '荷重記号(後RF軸)
                setEnableControlForKodoka(txtSpeedMarkRF, False)    '速度記号(後RF軸)
                setEnableControlForKodoka(txtTireSuishoFR, False)    'タイヤ空気圧(前FR軸)
                setEnableControlForKodoka(txtTireSuishoRF, False)    'タイヤ空気圧(後RF軸)
            ElseIf kojikuStr.Equals("2") Then
                '【前二軸式】
                setEnableControlForKodoka(txtTrailerZencho, False)    'トレーラー前長
                ' Compared with the one-axle case, the rear 1-2 distance, rear weights and RF/RR
                ' tyre items stay editable.
                setEnableControlForKodoka(txtWheelbase_F1_2, False)    '軸距(前1-前2軸)
                setEnableControlForKodoka(txtWheelbase_R2_3, False)    '軸距(後2-後3軸)
                setEnableControlForKodoka(txtCarWeightFF, False)    '自動車重量(前FF軸重)
                setEnableControlForKodoka(txtCarWeightFR, False)    '自動車重量(前FR軸重)
                setEnableControl(txtF2HoseiF, False)    'F2補正

                setEnableControlForKodoka(txtCarAllWeightFF, False)    '車両総重量(前FF軸重)
                setEnableControlForKodoka(txtCarAllWeightFR, False)    '車両総重量(前FR軸重)

                setEnableControlForKodoka(txtKyoyogendoFR, False)    '共用限度(前FR)
                setEnableControlForKodoka(cmbTireSizeFR, False)    'タイヤサイズ(前FR軸)
                setEnableControlForKodoka(txtLoadIndexFR, False)    '荷重記号(前FR軸)
                setEnableControlForKodoka(txtSpeedMarkFR, False)    '速度記号(前FR軸)

                setEnableControlForKodoka(txtTireSuishoFR, False)    'タイヤ空気圧(前FR軸)
            End If
        ElseIf zenjikuStr.Equals("2") Then
            '【後軸】
            If kojikuStr.Equals("1") Then
                '【前一軸式】
                setEnableControlForKodoka(txtTrailerZencho, False)    'トレーラー前長
                ' Setting "2" disables only rear-side items (R distances, RF/RR weights, RF tyre
                ' items), so front fields and the F1-2 distance remain editable.
                setEnableControlForKodoka(txtWheelbase_R1_2, False)    '軸距(後1-後2軸)
                setEnableControlForKodoka(txtWheelbase_R2_3, False)    '軸距(後2-後3軸)
                setEnableControlForKodoka(txtCarWeightRF, False)    '自動車重量(RF軸重)
                setEnableControlForKodoka(txtCarWeightRR, False)    '自動車重量(RR軸重)

                setEnableControlForKodoka(txtCarAllWeightRF, False)    '車両総重量(後RF軸重)
                setEnableControlForKodoka(txtCarAllWeightRR, False)    '車両総重量(後RR軸重)

                setEnableControlForKodoka(txtKyoyogendoRF, False)    '共用限度(RF)

                setEnableControlForKodoka(cmbTireSizeRF, False)    'タイヤサイズ(後RF軸)
                setEnableControlForKodoka(txtLoadIndexRF, False)    '荷重記号(後RF軸)
                setEnableControlForKodoka(txtSpeedMarkRF, False)    '速度記号(後RF軸)
                setEnableControlForKodoka(txtTireSuishoRF, False)    'タイヤ空気圧(後RF軸)
            ElseIf kojikuStr.Equals("2") Then
                '【前二軸式】
                setEnableControlForKodoka(txtTrailerZencho, False)    'トレーラー前長
                ' With two rear axles under setting "2", only the trailer front length and the
                ' rear 2-3 distance are switched off.
                setEnableControlForKodoka(txtWheelbase_R2_3, False)    '軸距(後2-後3軸)
            End If
        End If

        ' Dependent values are recomputed after the enable states settle, so derived labels match
        ' the current layout.
        Call Re_Calc()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Sums the relevant inter-axle distances into lblWheelbaseCal according to the two axle-count
    ''' texts. For example, setting "2" with count "2", F1-2 = 1200, wheelbase = 3000 and R1-2 =
    ''' 1300 gives 5500. A combination that is not listed leaves the label's previous text
    ''' untouched.
    ''' </summary>
    Private Sub wheelBase_Calc()

        Dim zenjikuStr As String = cmbZenjikusu.Text
        Dim kojikuStr As String = cmbKojikusu.Text

        '初期化
        Dim iNibenme As Decimal = 0D
        Dim iSanbaime As Decimal = 0D
        Dim iRibenme As Decimal = 0D
        Dim iRsanbaime As Decimal = 0D

        ' A non-numeric or empty box counts as 0, so a missing distance shrinks the sum instead of
        ' raising an error.
        If IsNumeric(txtWheelbase_F1_2.Text) Then
            iNibenme = CDec(txtWheelbase_F1_2.Text)
        End If

        If IsNumeric(txtWheelbase.Text) Then
            iSanbaime = CDec(txtWheelbase.Text)
        End If

        If IsNumeric(txtWheelbase_R1_2.Text) Then
            iRibenme = CDec(txtWheelbase_R1_2.Text)
        End If

        If IsNumeric(txtWheelbase_R2_3.Text) Then
            iRsanbaime = CDec(txtWheelbase_R2_3.Text)
        End If

        ' The main wheelbase box is always part of the sum. F1-2 is added only under setting "2",
        ' and the rear distances are added according to the rear count.
        If zenjikuStr.Equals("0") Then
            '【ALL】
            If kojikuStr.Equals("1") Then
                '【前一軸式】
                lblWheelbaseCal.Text = Val(iSanbaime).ToString()
            ElseIf kojikuStr.Equals("2") Then
                '【前二軸式】
                lblWheelbaseCal.Text = Val(iSanbaime + iRibenme).ToString()

            ElseIf kojikuStr.Equals("3") Then
                '【前三軸式】
                lblWheelbaseCal.Text = Val(iSanbaime + iRibenme + iRsanbaime).ToString()
            End If
        ElseIf zenjikuStr.Equals("1") Then
            '【"前軸"】
            If kojikuStr.Equals("1") Then
                '【前一軸式】
                lblWheelbaseCal.Text = Val(iSanbaime).ToString()

            ElseIf kojikuStr.Equals("2") Then
                '【前二軸式】
                lblWheelbaseCal.Text = Val(iSanbaime + iRibenme).ToString()
            End If
        ElseIf zenjikuStr.Equals("2") Then
            '【"後軸"】
            If kojikuStr.Equals("1") Then
                '【前一軸式】
                lblWheelbaseCal.Text = Val(iNibenme + iSanbaime).ToString()
            ElseIf kojikuStr.Equals("2") Then
                '【前二軸式】
                lblWheelbaseCal.Text = Val(iNibenme + iSanbaime + iRibenme).ToString()
            End If
        End If

        ' A total of zero is shown as blank. This test compares the unformatted Val text, so it
        ' must run before numericFormat changes the text.
        If lblWheelbaseCal.Text.Equals("0") Then
            lblWheelbaseCal.Text = String.Empty
        End If
        Call numericFormat(lblWheelbaseCal)

        ' limit_Calc reads lblWheelbaseCal, so it is called only after that label is final.
        Call limit_Calc()

    End Sub

    ''' <summary>
    ''' F2補正
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub hosei_Calc()

        ' The label updates happen only when IsBan accepts the front value. An empty front box
        ' clears both derived labels.
        If clsCommon.IsBan(txtF2HoseiF.Text) Then
            If String.IsNullOrEmpty(txtF2HoseiF.Text) Then
                '後輪F2補正クリア
                lblF2HoseiR.Text = String.Empty
                '計F2補正クリア
                lblF2HoseiTotal.Text = String.Empty
            Else
                '前輪F2補正≠空の場合
                If IsNumeric(txtF2HoseiF.Text) Then
                    ' Only multiples of 5 update the labels. Any other number leaves the previous
                    ' rear and total values showing. The rear label is the negated front value, so
                    ' the total is always 0; for example, a front of 15 gives a rear of -15 and a
                    ' total of 0.
                    If CInt(txtF2HoseiF.Text) Mod 5 = 0 Then
                        'F2補正後輪設定
                        lblF2HoseiR.Text = (CInt(txtF2HoseiF.Text) * (-1)).ToString
                        'F2補正計設定
                        lblF2HoseiTotal.Text = (CInt(txtF2HoseiF.Text) + CInt(lblF2HoseiR.Text)).ToString
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' 限度計算
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub limit_Calc()

        ' A blank wheelbase, a blank ratio text or ratio index 1 all blank the limit and stop.
        If (String.IsNullOrEmpty(lblWheelbaseCal.Text) Or String.IsNullOrEmpty(cmbOverHangJudg.Text)) Or cmbOverHangJudg.SelectedIndex = 1 Then
            lblLimit.Text = String.Empty
            Exit Sub
        ElseIf cmbOverHangJudg.SelectedIndex = 2 Then
            ' Index 2 reads a one-digit numerator at position 0 and a one-digit denominator at
            ' position 2. For example, a text laid out like "2/3" with wheelbase 3000 gives 2 / 3
            ' × 3000 = 2000.
            lblLimit.Text = Val(CInt(cmbOverHangJudg.Text.Substring(0, 1)) / CInt(cmbOverHangJudg.Text.Substring(2, 1)) * Convert.ToDouble(CDec(lblWheelbaseCal.Text))).ToString

        ElseIf cmbOverHangJudg.SelectedIndex = 3 Then
            ' Index 3 reads two-digit parts at positions 0–1 and 3–4, so the text must be at least
            ' five characters long. For example, "12/10" with wheelbase 3000 gives 3600.
            lblLimit.Text = Val(CInt(cmbOverHangJudg.Text.Substring(0, 2)) / CInt(cmbOverHangJudg.Text.Substring(3, 2)) * Convert.ToDouble(CDec(lblWheelbaseCal.Text))).ToString

        ElseIf cmbOverHangJudg.SelectedIndex = 4 Then
            ' Index 4 uses the same one-digit layout as index 2.
            lblLimit.Text = Val(CInt(cmbOverHangJudg.Text.Substring(0, 1)) / CInt(cmbOverHangJudg.Text.Substring(2, 1)) * Convert.ToDouble(CDec(lblWheelbaseCal.Text))).ToString
        Else
            ' Index 0 or any index above 4 leaves lblLimit with whatever it last held.
            Exit Sub
        End If

        '限度は桁落ちさせて表示
        lblLimit.Text = (Math.Truncate(CDec(lblLimit.Text) * 1000) / 1000).ToString
        ' The line above cuts the limit to three decimals without rounding: 1333.33333 × 1000 =
        ' 1333333.33, which truncates to 1333333 and becomes 1333.333 after division. Formatting
        ' is applied to that cut value.
        numericFormat(lblLimit)

    End Sub

    ''' <summary>
    ''' 荷重分布率計算
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <remarks></remarks>
    Private Sub percent_Calc(ByVal sender As Control)
        ' The control's Tag selects which rate to recompute. Tags 79/107 go to FF, 80/108 to FR,
        ' 82/109 to RF, 83/110 to RR and 78/84 to the front load share; any other tag skips that
        ' chain.
        Dim tagNumber As Integer = CInt(sender.Tag)
        If clsCommon.IsBan(sender.Text) Then
            ' Non-empty text that clsCommon.IsNumeric rejects stops here, before any label is
            ' touched. Empty text continues so that dependent labels can be blanked.
            If Not String.IsNullOrEmpty(sender.Text) And Not clsCommon.IsNumeric(sender.Text) Then
                Exit Sub
            End If
            ' Each tyre rate is the matching gross axle weight against its pressure value, passed
            ' to clsCommon.percent with 3 as the last argument. A missing value on either side, or
            ' a zero pressure, blanks the label instead.
            If tagNumber = 79 Or tagNumber = 107 Then
                '前軸タイヤ負荷率FF
                If String.IsNullOrEmpty(txtCarAllWeightFF.Text) Or String.IsNullOrEmpty(txtTireSuishoFF.Text) Then
                    lblTireFukaFF.Text = String.Empty
                ElseIf CDbl(txtTireSuishoFF.Text) = 0.0 Then
                    lblTireFukaFF.Text = String.Empty
                Else
                    lblTireFukaFF.Text = clsCommon.percent(CDec(txtCarAllWeightFF.Text), CDec(txtTireSuishoFF.Text), 3)
                    Call numericFormat(lblTireFukaFF)
                End If
            ElseIf tagNumber = 80 Or tagNumber = 108 Then
                '前軸タイヤ負荷率FR
                If String.IsNullOrEmpty(txtCarAllWeightFR.Text) Or String.IsNullOrEmpty(txtTireSuishoFR.Text) Then
                    lblTireFukaFR.Text = String.Empty
                ElseIf CDbl(txtTireSuishoFR.Text) = 0.0 Then
                    lblTireFukaFR.Text = String.Empty
                Else
                    lblTireFukaFR.Text = clsCommon.percent(CDec(txtCarAllWeightFR.Text), CDec(txtTireSuishoFR.Text), 3)
                    Call numericFormat(lblTireFukaFR)
                End If
            ElseIf tagNumber = 82 Or tagNumber = 109 Then
                '後軸タイヤ負荷率RF
                If String.IsNullOrEmpty(txtCarAllWeightRF.Text) Or String.IsNullOrEmpty(txtTireSuishoRF.Text) Then
                    lblTireFukaRF.Text = String.Empty
                ElseIf CDbl(txtTireSuishoRF.Text) = 0.0 Then
                    lblTireFukaRF.Text = String.Empty
                Else
                    lblTireFukaRF.Text = clsCommon.percent(CDec(txtCarAllWeightRF.Text), CDec(txtTireSuishoRF.Text), 3)
                    Call numericFormat(lblTireFukaRF)
                End If
            ElseIf tagNumber = 83 Or tagNumber = 110 Then
                '後軸タイヤ負荷率RR
                If String.IsNullOrEmpty(txtCarAllWeightRR.Text) Or String.IsNullOrEmpty(txtTireSuishoRR.Text) Then
                    lblTireFukaRR.Text = String.Empty
                ElseIf CDbl(txtTireSuishoRR.Text) = 0.0 Then
                    lblTireFukaRR.Text = String.Empty
                Else
                    lblTireFukaRR.Text = clsCommon.percent(CDec(txtCarAllWeightRR.Text), CDec(txtTireSuishoRR.Text), 3)
                    Call numericFormat(lblTireFukaRR)
                End If

            ElseIf tagNumber = 78 Or tagNumber = 84 Then
                'F軸荷重分布率左右
                If String.IsNullOrEmpty(txtCarAllWeightF.Text) Or String.IsNullOrEmpty(txtCarAllWeightTotal.Text) Then
                    ' The front share compares the front gross weight to the total gross weight. A
                    ' zero total blanks the label.
                    lblFKajuwariai.Text = String.Empty
                ElseIf CDbl(txtCarAllWeightTotal.Text) = 0.0 Then
                    lblFKajuwariai.Text = String.Empty
                Else
                    lblFKajuwariai.Text = clsCommon.percent(CDec(txtCarAllWeightF.Text), CDec(txtCarAllWeightTotal.Text), 3)
                End If


            End If
            ' With axle setting "1", FF is recomputed from the whole front gross weight
            ' (txtCarAllWeightF) regardless of the tag. This runs after the tag branch, so it
            ' overwrites any FF value written above.
            If cmbZenjikusu.Text = "1" Then
                'Ｆ軸タイヤ負荷率
                '車両総重量Ｆがとれている場合
                If String.IsNullOrEmpty(txtCarAllWeightF.Text) Or String.IsNullOrEmpty(txtTireSuishoFF.Text) Then
                    lblTireFukaFF.Text = String.Empty
                ElseIf CDbl(txtTireSuishoFF.Text) = 0.0 Then
                    lblTireFukaFF.Text = String.Empty
                Else
                    lblTireFukaFF.Text = clsCommon.percent(CDec(txtCarAllWeightF.Text), CDec(txtTireSuishoFF.Text), 3)
                    Call numericFormat(lblTireFukaFF)
                End If
            End If
            ' With rear count "1", RR is likewise recomputed from the whole rear gross weight,
            ' overriding the per-axle RR result.
            If cmbKojikusu.Text = "1" Then
                'Ｒ軸タイヤ負荷率
                '車両総重量Ｒがとれている場合
                If String.IsNullOrEmpty(txtCarAllWeightR.Text) Or String.IsNullOrEmpty(txtTireSuishoRR.Text) Then
                    lblTireFukaRR.Text = String.Empty
                ElseIf CDbl(txtTireSuishoRR.Text) = 0.0 Then
                    lblTireFukaRR.Text = String.Empty
                Else
                    lblTireFukaRR.Text = clsCommon.percent(CDec(txtCarAllWeightR.Text), CDec(txtTireSuishoRR.Text), 3)
                    Call numericFormat(lblTireFukaRR)
                End If
            End If

            '数値フォーマット
            Call numericFormat(sender)
        End If


    End Sub


    ''' <summary>
    ''' 括弧設定
    ''' </summary>
    ''' <param name="shubetsu"></param>
    ''' <remarks></remarks>
    Private Sub parenthesesSetting(ByVal shubetsu As Integer)

        ' Type Ⅱ is the only type that keeps the bracketed (K-prefixed) fields editable. Types Ⅰ
        ' and Ⅲ disable all fifteen of them, including fields that input_Control enabled just
        ' before.
        If shubetsu = 2 Then
            '括弧不要の場合は値クリアせずに各入力項目を入力可能にする
        Else
            setEnableControlForKodoka(txtKnidaiL, False)    'ΚL
            setEnableControlForKodoka(txtKnidaiW, False)    'ΚW
            setEnableControlForKodoka(txtKnidaiH, False)    'ΚH
            setEnableControlForKodoka(txtKoffset, False)    '寸法OFFSET
            setEnableControlForKodoka(txtKCalOffset, False)    '寸法OFFSET
            setEnableControlForKodoka(txtKCapacity, False)    '乗車定員
            setEnableControlForKodoka(txtKCapacityF, False)    '乗車定員
            setEnableControlForKodoka(txtKCapacityR, False)    '乗車定員
            setEnableControlForKodoka(txtKCapacityTotal, False)    '乗車定員
            setEnableControlForKodoka(txtKMaxLoadingF, False)    '最大積載量
            setEnableControlForKodoka(txtKMaxLoadingR, False)    '最大積載量
            setEnableControlForKodoka(txtKMaxLoadingTotal, False)    '最大積載量
            setEnableControlForKodoka(txtKCarAllWeightF, False)    '車両総重量
            setEnableControlForKodoka(txtKCarAllWeightR, False)    '車両総重量
            setEnableControlForKodoka(txtKCarAllWeightTotal, False)    '車両総重量
        End If

    End Sub

    ''' <summary>
    ''' 括弧クリア
    ''' </summary>
    ''' <param name="shubetsu"></param>
    ''' <remarks></remarks>
    Private Sub parenthesesClear(ByVal shubetsu As Integer)
        ' Clears the same fifteen bracketed fields that parenthesesSetting disables, and only for
        ' types 1 and 3. Type 2, and any other value, keeps the entered values.
        If shubetsu = 1 Or shubetsu = 3 Then
            '括弧が不要でないタイプやボタン制御によるクリアでは括弧項目もクリアする
            txtKnidaiL.Clear()    '車体寸法(L)
            txtKnidaiW.Clear()    '車体寸法(W)
            txtKnidaiH.Clear()    '車体寸法(H)
            txtKoffset.Clear()    '寸法オフセット
            txtKCalOffset.Clear()    '寸法オフセット
            txtKCapacity.Clear()    '乗車定員
            txtKCapacityF.Clear()    '乗車定員
            txtKCapacityR.Clear()    '乗車定員
            txtKCapacityTotal.Clear()    '乗車定員
            txtKMaxLoadingF.Clear()    '最大積載量
            txtKMaxLoadingR.Clear()    '最大積載量
            txtKMaxLoadingTotal.Clear()    '最大積載量
            txtKCarAllWeightF.Clear()    '車両総重量
            txtKCarAllWeightR.Clear()    '車両総重量
            txtKCarAllWeightTotal.Clear()    '車両総重量
        End If

    End Sub

    ''' <summary>
    ''' 丸め対象かチェック
    ''' </summary>
    ''' <param name="tagNum">Tagプロパティのコントロール識別番号</param>
    ''' <param name="ctrl">コントロール</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function rounding(ByVal tagNum As Integer, ByVal ctrl As Control) As Boolean

        ' Text that is not numeric passes unchecked and returns True, as does any tag outside the
        ' two lists.
        If clsCommon.IsNumeric(ctrl.Text) Then
            '10キロ刻みテキストボックス
            If tagNum = 54 Or tagNum = 55 Or tagNum = 56 Or tagNum = 57 Or
                tagNum = 58 Or tagNum = 59 Or tagNum = 60 Or
                tagNum = 74 Or tagNum = 77 Then
                '10の倍数でなければエラー
                If CDbl(ctrl.Text) Mod 10 <> 0 Then
                    ' Tags 54–60, 74 and 77 must be whole multiples of 10. For example, 1235 Mod
                    ' 10 = 5, which triggers message W107D with the field name from MsgText and
                    ' the step "10".
                    DispMessage("W107D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, _
                        MsgText(tagNum), 10.ToString)
                    ' Focus returns to the offending box so the user corrects it before moving on,
                    ' and False tells the caller the value was rejected.
                    ctrl.Focus()
                    Return False
                End If

            ElseIf tagNum = 61 Or tagNum = 66 Or tagNum = 67 Or
                tagNum = 68 Or tagNum = 69 Or tagNum = 70 Or
                tagNum = 71 Or tagNum = 72 Or tagNum = 73 Or
                tagNum = 75 Or tagNum = 76 Or
                tagNum = 78 Or tagNum = 79 Or tagNum = 80 Or
                tagNum = 81 Or tagNum = 82 Or tagNum = 83 Or
                tagNum = 84 Or tagNum = 85 Or tagNum = 86 Or tagNum = 87 Then
                '5の倍数でなければエラー
                If CDbl(ctrl.Text) Mod 5 <> 0 Then
                    ' The second tag group must be multiples of 5. For example, 1232 Mod 5 = 2
                    ' shows W107D with step "5", refocuses the box and returns False.
                    DispMessage("W107D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, _
                        MsgText(tagNum), 5.ToString)
                    ctrl.Focus()
                    Return False
                End If
            End If
        End If

        ' True means the value is either in step or not subject to a step rule.
        Return True
    End Function

#End Region


End Class
