' Validates one CSV row of vehicle-inspection data for imported vehicles and returns a list of
' error strings built by ErrStrConcat. CheckInput resets the shared errors list. FormatCheck then
' calls one Check routine per column in a fixed order, so messages come back in that order. Each
' routine reads its column and runs a nested chain of helpers: banned characters, length plus
' character pattern, numeric range and decimal places, multiples of 5 or 10, or a master-table
' lookup. The chain stops at the first failure, so a single column produces at most one message of
' its own; the wheelbase total adds a separate combined message. A few routines write defaults
' back into the row, and some read neighbouring columns, which ties them to the call order.
Imports System.Text.RegularExpressions

''' <summary>
''' 車検証データチェック(輸入届出済自動車)
''' </summary>
Public Class ER411
    ''' <summary>
    ''' Filled by the helpers and the Check routines during one CheckInput call. Helpers such as
    ''' banCheck and byteCheck add to it directly, while kodokaNum_Check and rounding only return
    ''' text that the caller adds.
    ''' </summary>
    Private errors As List(Of String)

    Private regularExpression As String
    ''' <summary>
    ''' Patterns passed to the byteCheck helpers. Besides being matched against the value, the
    ''' pattern text itself is compared with these fields to choose the character-type wording of
    ''' the message. A new pattern therefore falls into the generic 半角英数字 wording unless the
    ''' comparison in byteCheck is extended.
    ''' </summary>
    Private numeric As String = "^[0-9]+$"
    Private numericDot As String = "^[.0-9]+$"
    Private numericHyphen As String = "^[-0-9]+$"
    Private numericHyphenDot As String = "^[-.0-9]+$"
    Private alphaNumeric As String = "^[a-zA-Z0-9]+$"
    Private alphaNumericSign As String = "^[-()a-zA-Z0-9]+$"
    Private alphaNumericSignHyphenDot As String = "^[-.a-zA-Z0-9]+$"
    Private alphaNumericTireSize As String = "^[\s-./()a-zA-Z0-9]+$"

    ''' <summary>
    ''' チェック
    ''' </summary>
    ''' <param name="csvRow">一行分のデータ</param>
    ''' <returns>エラーリスト</returns>
    Public Function CheckInput(csvRow As DataRow) As List(Of String)
        ' A new list is assigned on every call rather than the old one being cleared, so a list
        ' returned by an earlier call is not changed by a later one.
        errors = New List(Of String)
        'フォーマットチェック
        FormatCheck(csvRow)
        ' An empty list means the row passed every check. The row itself may have been changed:
        ' CheckZenjikusu and CheckKojikusu write defaults into columns 1 and 2.
        Return errors
    End Function

    ''' <summary>
    ''' フォーマットチェック
    ''' </summary>
    ''' <param name="csvRow">一行分のデータ</param>
    Private Sub FormatCheck(csvRow As DataRow)

        '入力区分
        Call CheckNyuryokuCd(csvRow)

        '前軸軸数
        Call CheckZenjikusu(csvRow)
        '後軸軸数
        Call CheckKojikusu(csvRow)


        '所有者の氏名又は名称
        Call CheckName(csvRow)
        '連絡先
        Call CheckTel(csvRow)
        '所有者の住所
        Call CheckAddress(csvRow)
        '車名コード
        Call CheckShameiCd(csvRow)
        '車名
        Call CheckShamei(csvRow)
        '職権打刻事項コード
        Call CheckShadaiNoCd(csvRow)
        '車台番号・車体番号
        Call CheckShadaiNo(csvRow)
        '型式
        Call CheckKatashiki(csvRow)
        '型式指定番号(車名記号)
        Call CheckKatashikiCd(csvRow)
        '自動車の種別
        Call CheckShubetsu(csvRow)
        '用途
        Call CheckYoto(csvRow)
        '車体の形状コード
        Call CheckShataiKeijoCd(csvRow)
        '車体の形状
        Call CheckShataiKeijo(csvRow)
        '原動機の型式コード
        Call CheckGendokiKatashikiCd(csvRow)
        '原動機の型式
        Call CheckGendokiKatashiki(csvRow)
        '総排気量又は定格出力
        Call CheckSohaikiryo(csvRow)
        '総排気量単位
        Call CheckTani(csvRow)
        '燃料の種類コード
        Call CheckNenryoShuruiCd(csvRow)
        '燃料の種類
        Call CheckNenryoShurui(csvRow)
        '長さ：全長
        Call CheckZencho(csvRow)
        '長さ：トレーラヒッチを連結した状態における全長
        Call CheckTrailerZencho(csvRow)
        '長さ： 全幅
        Call CheckZempuku(csvRow)
        '長さ：全高
        Call CheckZenko(csvRow)
        '軸距：一軸
        Call CheckNidaiL(csvRow)
        ' The order of these calls only decides the order of messages in the list. The three
        ' single-axle dimension routines read columns 26–28 independently of each other.
        Call CheckNidaiW(csvRow)
        Call CheckNidaiH(csvRow)
        '軸距：二軸
        Call CheckKnidaiL(csvRow)
        ' Same arrangement for the second-axle dimensions in columns 29–31, tags 37–39.
        Call CheckKnidaiW(csvRow)
        Call CheckKnidaiH(csvRow)

        '軸距(車検証に記載してある)
        Call CheckWheelbase_F1_2(csvRow)
        ' Columns 32–35 are first checked one by one here and then summed by CheckWheelbaseCal
        ' below. A wheelbase column can therefore produce its own message and also take part in
        ' the combined total message.
        Call CheckWheelbase(csvRow)
        Call CheckWheelbase_R1_2(csvRow)
        Call CheckWheelbase_R2_3(csvRow)

        '軸距(計算で算出)

        Call CheckWheelbaseCal(csvRow)

        '軸距(車検証に記載されている)
        Call CheckCalWheelbase(csvRow)

        'リヤ・オーバーハング：地上高
        Call CheckRiyaOverHang(csvRow)
        'リヤ・オーバーハング：地上高（二輪）
        Call CheckRiyaOverHang_Nidai(csvRow)

        'リヤ・オーバーハング判定
        Call CheckOverHangJudg(csvRow)
        'オフセット：前・二軸
        Call CheckOffset(csvRow)
        'オフセット：前・二軸 & 前・四輪
        Call CheckKOffset(csvRow)
        'オフセット：前・二軸 & 前・四輪(計算)
        Call CheckCalOffset(csvRow)
        'オフセット：前・二軸 & 前・四輪(計算) (1ｔ未満)
        Call CheckKCalOffset(csvRow)

        '車両重量：前
        Call CheckCarWeightF(csvRow)
        '車両重量：前-前
        Call CheckCarWeightFF(csvRow)
        '車両重量：前-後
        Call CheckCarWeightFR(csvRow)
        '車両重量：後
        Call CheckCarWeightR(csvRow)
        '車両重量：後-前
        Call CheckCarWeightRF(csvRow)
        '車両重量：後-後
        Call CheckCarWeightRR(csvRow)
        '車両重量：合計
        Call CheckCarWeightTotal(csvRow)

        'F2型式以降届出車の改造届出
        Call CheckF2HoseiF(csvRow)

        '輸出許可条件における車両重量：　車両自重
        Call CheckCapacity(csvRow)
        '輸出許可条件における車両重量：　車両自重 (1ｔ未満)
        Call CheckKCapacity(csvRow)
        '輸出許可条件における車両重量：　車両自重[F]
        Call CheckCapacityF(csvRow)
        '輸出許可条件における車両重量：　車両自重[R]
        Call CheckCapacityR(csvRow)
        '輸出許可条件における車両重量：　車両自重合計
        Call CheckCapacityTotal(csvRow)
        '輸出許可条件における車両重量：　車両自重[F] (1ｔ未満)
        Call CheckKCapacityF(csvRow)
        '輸出許可条件における車両重量：　車両自重[R] (1ｔ未満)
        Call CheckKCapacityR(csvRow)
        '輸出許可条件における車両重量：　車両自重合計 (1ｔ未満)
        Call CheckKCapacityTotal(csvRow)

        '輸出許可条件における車両重量：　最大積載量
        Call CheckMaxLoadingF(csvRow)
        '輸出許可条件における車両重量：　最大積載量[R]
        Call CheckMaxLoadingR(csvRow)
        '輸出許可条件における車両重量：　最大積載量合計
        Call CheckMaxLoadingTotal(csvRow)
        '輸出許可条件における車両重量：　最大積載量[F] (1ｔ未満)
        Call CheckKMaxLoadingF(csvRow)
        '輸出許可条件における車両重量：　最大積載量[R] (1ｔ未満)
        Call CheckKMaxLoadingR(csvRow)
        '輸出許可条件における車両重量：　最大積載量合計 (1ｔ未満)
        Call CheckKMaxLoadingTotal(csvRow)

        '車両総重量：前　
        Call CheckCarAllWeightF(csvRow)
        '車両総重量：前-前　
        Call CheckCarAllWeightFF(csvRow)
        '車両総重量：前-後　
        Call CheckCarAllWeightFR(csvRow)
        '車両総重量：後　
        Call CheckCarAllWeightR(csvRow)
        '車両総重量：後-前　
        Call CheckCarAllWeightRF(csvRow)
        '車両総重量：後-後　
        Call CheckCarAllWeightRR(csvRow)
        '車両総重量：合計　
        Call CheckCarAllWeightTotal(csvRow)
        '車両総重量：前 (1ｔ未満)
        Call CheckKCarAllWeightF(csvRow)
        '車両総重量：後 (1ｔ未満)
        Call CheckKCarAllWeightR(csvRow)
        '車両総重量：合計 (1ｔ未満)
        Call CheckKCarAllWeightTotal(csvRow)

        '共有限度：前
        Call CheckKyoyogendoF(csvRow)
        '共有限度：前-前
        Call CheckKyoyogendoFF(csvRow)
        '共有限度：前-後
        Call CheckKyoyogendoFR(csvRow)
        '共有限度：後
        Call CheckKyoyogendoR(csvRow)
        '共有限度：後-前
        Call CheckKyoyogendoRF(csvRow)
        '共有限度：後-後
        Call CheckKyoyogendoRR(csvRow)
        '共有限度：合計
        Call CheckKyoyogendoTotal(csvRow)

        'タイヤサイズ：前-前
        Call CheckTireSizeFF(csvRow)
        '荷重指数：前-前
        Call CheckLoadIndexFF(csvRow)
        '速度記号：前-前
        Call CheckSpeedMarkFF(csvRow)
        'タイヤサイズ：前-後
        Call CheckTireSizeFR(csvRow)
        '荷重指数：前-後
        Call CheckLoadIndexFR(csvRow)
        '速度記号：前-後
        Call CheckSpeedMarkFR(csvRow)
        'タイヤサイズ：後-前
        Call CheckTireSizeRF(csvRow)
        '荷重指数：後-前
        Call CheckLoadIndexRF(csvRow)
        '速度記号：後-前
        Call CheckSpeedMarkRF(csvRow)
        'タイヤサイズ：後-後
        Call CheckTireSizeRR(csvRow)
        '荷重指数：後-後
        Call CheckLoadIndexRR(csvRow)
        '速度記号：後-後
        Call CheckSpeedMarkRR(csvRow)

        'タイヤ推奨内圧：前-前
        Call CheckTireSuishoFF(csvRow)
        'タイヤ推奨内圧：前-後
        Call CheckTireSuishoFR(csvRow)
        'タイヤ推奨内圧：後-前
        Call CheckTireSuishoRF(csvRow)
        'タイヤ推奨内圧：後-後
        Call CheckTireSuishoRR(csvRow)

        '車体の塗色
        Call CheckCarColor(csvRow)
        '最大安定性傾斜角左
        Call CheckMaxAnteikeishakakuLeft(csvRow)
        '最大安定性傾斜角右
        Call CheckMaxAnteikeishakakuRight(csvRow)
        '最大安定性傾斜角基準値
        Call CheckMaxAnteikeishakakuKijun(csvRow)
        'F2型式以降届出車の改造届出：前軸荷重割合基準値
        Call CheckFKajuwariaikijun(csvRow)
        '消音器・原動機等の改造
        Call CheckShoonki(csvRow)

        '燃料あるいは必要とする電力用のタンクの数
        Call CheckNenryoTanksu(csvRow)
        '燃料あるいは必要とする電力用のタンク：一のタンク
        Call CheckNenryoTank1(csvRow)
        '燃料あるいは必要とする電力用のタンク：他のタンク(二つ目)
        Call CheckNenryoTank2(csvRow)
        '燃料あるいは必要とする電力用のタンク：他のタンク(三つ目)
        Call CheckNenryoTank3(csvRow)
        '燃料あるいは必要とする電力用のタンク：他のタンク(四つ目)
        Call CheckNenryoTank4(csvRow)

        '仮ナンバー有効期限
        Call CheckYukokigen(csvRow)

        '輸出許可条件における車両重量：　的属車
        Call CheckCapacityChild(csvRow)

    End Sub

    ''' <summary>
    ''' 少数検証
    ''' </summary>
    ''' <param name="chkStr">検証文字列</param>
    ''' <param name="tagNum">itemline番号</param>
    ''' <returns>エラーメッセージ</returns>
    Private Function kodokaNum_Check(chkStr As String, tagNum As Integer) As String
        ' Returns a message instead of adding it to errors, so the caller decides whether to
        ' record it and can run rounding afterwards. An empty result means the value passed or was
        ' empty.
        Dim errorMsg As String = String.Empty
        Dim rangeFromdecimal As Decimal
        Dim numStr As Decimal
        Dim booKoroc As Boolean = False
        ' Empty input counts as valid here. The one column that must not be empty (column 0)
        ' enforces that itself in CheckNyuryokuCd.
        If String.IsNullOrEmpty(chkStr) = True Then
            Return errorMsg
        End If

        ' When rangeFrom has no entry for the tag, rangeFromdecimal keeps its default of zero, so
        ' the lower limit used for the range test and in the message is 0.
        If Not String.IsNullOrEmpty(rangeFrom(tagNum)) Then rangeFromdecimal = Decimal.Parse(rangeFrom(tagNum))

        Dim rangeTodecimal As Decimal = Decimal.Parse(rangeTo(tagNum))
        If Not String.IsNullOrEmpty(rangeTo(tagNum)) Then
            rangeTodecimal = Decimal.Parse(rangeTo(tagNum))
        End If


        ' IsNumeric decides the path. Numeric text is parsed to Decimal and checked against the
        ' range. Anything else, for example "1-2", which the numericHyphen pattern lets through,
        ' sets the failure flag directly.
        If IsNumeric(chkStr) Then
            numStr = Decimal.Parse(chkStr)
            ' Failure is collected in booKoroc and turned into a message further down. The
            ' following tests look at the text form of the parsed Decimal, not the raw input, so
            ' trailing zeros that Decimal keeps (for example "1.230") still count as decimal
            ' places.
            If numStr.ToString.Contains("E") Or numStr.ToString.Contains("e") Then
                booKoroc = True
            ElseIf numStr.ToString.Contains(".") Then

                ' A value with a decimal point must be inside the range and must not begin or end
                ' with a point in its text form.
                If IsRange(numStr, rangeFromdecimal, rangeTodecimal) = False Or numStr.ToString.Substring(0, 1).Equals(".") Or numStr.ToString.Substring(numStr.ToString.Length - 1).Equals(".") Then
                    booKoroc = True
                End If
            Else
                ' An integer value only has to lie inside the range.
                If IsRange(numStr, rangeFromdecimal, rangeTodecimal) = False Or numStr.ToString.Substring(0, 1).Equals(".") Then
                    booKoroc = True
                End If
            End If
        Else

            If String.IsNullOrEmpty(chkStr) Then
                Return errorMsg
            Else
                booKoroc = True
            End If
        End If
        ' Decimal places are checked only for values that are numeric and in range. Tag 26 allows
        ' at most two: for "1.234" the substring from the point is ".234", length 4, which is more
        ' than 3, so W106D is returned with 2. "1.23" gives ".23" and passes.
        If booKoroc = False Then
            If tagNum = 26 Then
                If numStr.ToString.Contains(".") Then
                    Dim Dousuuten As Integer = numStr.ToString.IndexOf(".")
                    If numStr.ToString.Substring(Dousuuten).Length > 3 Or numStr.ToString.Substring(0, 1).Equals(".") Or numStr.ToString.Substring(numStr.ToString.Length).Equals(".") Then
                        errorMsg = MessageManager.GetMessage("W106D", MsgText(tagNum), 2.ToString())
                    End If
                End If
            ElseIf tagNum = 30 Or tagNum = 31 Or tagNum = 32 Or tagNum = 33 Or tagNum = 34 Or tagNum = 35 Or tagNum = 36 Or tagNum = 37 Or tagNum = 38 Or tagNum = 39 Or tagNum = 40 Or tagNum = 41 Or tagNum = 42 Or tagNum = 43 Or tagNum = 45 Or tagNum = 46 Or tagNum = 47 Or tagNum = 50 Or tagNum = 51 Or tagNum = 52 Or tagNum = 53 Then
                ' Tags 30–43, 45–47 and 50–53 allow three places: "12.3456" gives ".3456", length
                ' 5, more than 4, so W106D with 3. Tag 44 and the weight tags are not in this list
                ' and get no decimal-place check here.
                If numStr.ToString.Contains(".") Then
                    Dim Dousuuten As Integer = numStr.ToString.IndexOf(".")
                    If numStr.ToString.Substring(Dousuuten).Length > 4 Or numStr.ToString.Substring(0, 1).Equals(".") Or numStr.ToString.Substring(numStr.ToString.Length).Equals(".") Then
                        errorMsg = MessageManager.GetMessage("W106D", MsgText(tagNum), 3.ToString())
                    End If
                End If

            End If


        End If

        ' Choice of message on failure. Tag 44, the wheelbase total, uses W605L naming the four
        ' wheelbase items and the upper bound. The two W109D groups add the step 10 or 5 that
        ' rounding enforces. Every other tag gets W102D with the plain range.
        If booKoroc = True Then
            If tagNum = 44 Then
                errorMsg = MessageManager.GetMessage("W605L", MsgText(tagNum), MsgText(40), MsgText(41), MsgText(42), MsgText(43), rangeTodecimal.ToString)
            ElseIf tagNum = 54 Or tagNum = 55 Or tagNum = 56 Or tagNum = 57 Or tagNum = 58 Or tagNum = 59 Or tagNum = 60 Or tagNum = 74 Or tagNum = 77 Then
                ' These tag lists match the ones in rounding and in the tag-aware byteCheck. If
                ' they are kept in step, a field describes the same step whichever check fails.
                errorMsg = MessageManager.GetMessage("W109D", MsgText(tagNum), rangeFromdecimal.ToString, rangeTodecimal.ToString, 10.ToString)
            ElseIf tagNum = 61 Or tagNum = 66 Or tagNum = 67 Or tagNum = 68 Or tagNum = 69 Or tagNum = 70 Or tagNum = 71 Or tagNum = 72 Or tagNum = 73 Or tagNum = 75 Or tagNum = 76 Or tagNum = 78 Or tagNum = 79 Or tagNum = 80 Or tagNum = 81 Or tagNum = 82 Or tagNum = 83 Or tagNum = 84 Or tagNum = 85 Or tagNum = 86 Or tagNum = 87 Then
                errorMsg = MessageManager.GetMessage("W109D", MsgText(tagNum), rangeFromdecimal.ToString, rangeTodecimal.ToString, 5.ToString)
            Else

                errorMsg = MessageManager.GetMessage("W102D", MsgText(tagNum), rangeFromdecimal.ToString, rangeTodecimal.ToString)
            End If
        End If
        ' Empty when the value passed or was empty; otherwise one message for the caller to
        ' record.
        Return errorMsg

    End Function
    ''' <summary>
    ''' Called only after kodokaNum_Check returned no message, so chkStr is already numeric and
    ''' inside its range. Returns W107D when the value is not a multiple of the step for its tag.
    ''' Otherwise it returns an empty string; tags in neither list are never rejected.
    ''' </summary>
    Private Function rounding(tagNum As Integer, chkStr As String) As String
        Dim errorMsg As String = String.Empty
        If IsBan(chkStr) = False Then
            ' Returning Nothing instead of an empty string still reads as "no message" for the
            ' callers, which test the result with String.IsNullOrEmpty.
            Return Nothing
        ElseIf IsNumeric(chkStr) Then
            If tagNum = 54 Or tagNum = 55 Or tagNum = 56 Or tagNum = 57 Or tagNum = 58 Or tagNum = 59 Or tagNum = 60 Or tagNum = 74 Or tagNum = 77 Then
                ' chkStr is a String; Mod converts it to a number implicitly. Example for tag 54:
                ' "1235" Mod 10 = 5, so W107D is returned with 10, while "1230" passes.
                If chkStr Mod 10 <> 0 Then
                    errorMsg = MessageManager.GetMessage("W107D", MsgText(tagNum), 10.ToString)
                End If
            ElseIf tagNum = 61 Or tagNum = 66 Or tagNum = 67 Or tagNum = 68 Or tagNum = 69 Or tagNum = 70 Or tagNum = 71 Or tagNum = 72 Or tagNum = 73 Or tagNum = 76 Or tagNum = 75 Or tagNum = 78 Or tagNum = 79 Or tagNum = 80 Or tagNum = 81 Or tagNum = 82 Or tagNum = 83 Or tagNum = 84 Or tagNum = 85 Or tagNum = 86 Or tagNum = 87 Then
                ' Step 5 for these tags: "1232" Mod 5 = 2 fails, and "-100" Mod 5 = 0 passes. The
                ' negative case matters for numericHyphen fields such as tags 61 and 66.
                If chkStr Mod 5 <> 0 Then
                    errorMsg = MessageManager.GetMessage("W107D", MsgText(tagNum), 5.ToString)
                End If
            End If

        End If
        Return errorMsg
    End Function

    ''' <summary>
    ''' 禁止文字チェック
    ''' </summary>
    ''' <param name="chkStr">検証文字列</param>
    ''' <param name="itemLineValue">ItemLine値</param>
    ''' <param name="itemLineName">ItemLine名</param>
    ''' <returns>禁止文字が含まれていない場合True</returns>
    Private Function banCheck(chkStr As String, itemLineValue As String, itemLineName As String) As Boolean
        ' Unlike kodokaNum_Check, this records the W103D message itself and reports the outcome as
        ' a Boolean. Callers nest the next check inside it so nothing more is reported for a value
        ' that failed here.
        If Not IsBan(chkStr) Then
            Dim errorMsg As String = MessageManager.GetMessage("W103D", itemLineName)
            errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' バイト数チェック
    ''' </summary>
    ''' <param name="chkStr">検証文字列</param>
    ''' <param name="itemLineValue">ItemLine値</param>
    ''' <param name="itemLineName">ItemLine名</param>
    ''' <param name="byteDigits">バイト数</param>
    ''' <param name="regularExpression">半角チェック正規表現</param>
    ''' <returns>禁止文字が含まれていない場合True</returns>
    Private Function byteCheck(chkStr As String, itemLineValue As String, itemLineName As String, byteDigits As Integer, regularExpression As String) As Boolean

        ' Empty values are not checked at all, so optional text columns pass when blank.
        If String.IsNullOrEmpty(chkStr) Then
            Return True
        End If

        ' byteDigits is a maximum here: a value whose LenB result is at or below it passes the
        ' length part of the test.
        Dim byteLength As Integer = LenB(chkStr)

        Dim Itemtype As String
        Dim errorMsg As String
        ' The Regex is built from the pattern text on each call. r.ToString gives that text back,
        ' and it is compared with the pattern fields to pick the wording. numeric, numericDot and
        ' numericHyphen share the 半角数字 wording.
        Dim r As New System.Text.RegularExpressions.Regex(regularExpression)
        If r.ToString.Equals(numeric) Or r.ToString.Equals(numericDot) Or r.ToString.Equals(numericHyphen) Then
            Itemtype = "半角数字"
        ElseIf r.ToString.Equals(alphaNumericSignHyphenDot) Then
            Itemtype = "半角英数、半角ハイフン、半角ドット"
        ElseIf r.ToString.Equals(alphaNumericTireSize) Then
            Itemtype = "半角英数、半角ハイフン、半角ドット、半角スラッシュ、半角括弧、半角スペース"
        Else
            Itemtype = "半角英数字"
        End If

        ' Fails when the LenB result is over the limit or any character lies outside the pattern.
        ' Both causes give the same message, so the message describes the limit and the allowed
        ' characters together.
        If byteLength > byteDigits OrElse Not r.IsMatch(chkStr) Then
            ' The two longer character lists use W606L, with the limit and the list as separate
            ' arguments. All other patterns use W603L with the wording and the limit joined into
            ' one argument. For example, a speed mark with alphaNumeric and 2 gives "半角英数字2".
            If Itemtype.Equals("半角英数、半角ハイフン、半角ドット") OrElse Itemtype.Equals("半角英数、半角ハイフン、半角ドット、半角スラッシュ、半角括弧、半角スペース") Then
                errorMsg = MessageManager.GetMessage("W606L", itemLineName, byteDigits.ToString(), Itemtype)
                errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
                Return False
            Else
                errorMsg = MessageManager.GetMessage("W603L", itemLineName, Itemtype & byteDigits.ToString())
                errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
                Return False
            End If

        End If
        Return True
    End Function
    ''' <summary>
    ''' Overload for numeric fields. A value that is too long or has a character outside the pattern
    ''' gets the same range message as an out-of-range value, so the user is told the allowed range
    ''' rather than a format rule. Bounds are read as Double here but as Decimal in kodokaNum_Check.
    ''' </summary>
    Private Function byteCheck(chkStr As String, itemLineValue As String, itemLineName As String, byteDigits As Integer, regularExpression As String, tagNum As Integer) As Boolean

        If String.IsNullOrEmpty(chkStr) Then
            Return True
        End If

        Dim rangeFromDouble As Double
        ' A missing lower bound leaves rangeFromDouble at zero, which then appears as the lower
        ' limit in the message.
        If Not String.IsNullOrEmpty(rangeFrom(tagNum)) Then rangeFromDouble = Double.Parse(rangeFrom(tagNum))

        Dim rangeToDec As Double = Double.Parse(rangeTo(tagNum))
        If Not String.IsNullOrEmpty(rangeTo(tagNum)) Then
            rangeToDec = Double.Parse(rangeTo(tagNum))
        End If

        Dim byteLength As Integer = LenB(chkStr)

        Dim errorMsg As String
        Dim r As New System.Text.RegularExpressions.Regex(regularExpression)

        ' Example for a weight column using numeric: "12a" fails the pattern and is reported as a
        ' range error for that tag, not as a character error.
        If byteLength > byteDigits OrElse Not r.IsMatch(chkStr) Then
            ' Same tag groups as kodokaNum_Check and rounding: tags 54–60, 74 and 77 mention step
            ' 10, and tags 61, 66–73, 75–76 and 78–87 mention step 5.
            If tagNum = 54 Or tagNum = 55 Or tagNum = 56 Or tagNum = 57 Or tagNum = 58 Or tagNum = 59 Or tagNum = 60 Or tagNum = 74 Or tagNum = 77 Then
                errorMsg = MessageManager.GetMessage("W109D", MsgText(tagNum), rangeFromDouble.ToString, rangeToDec.ToString, 10.ToString)
            ElseIf tagNum = 61 Or tagNum = 66 Or tagNum = 67 Or tagNum = 68 Or tagNum = 69 Or tagNum = 70 Or tagNum = 71 Or tagNum = 72 Or tagNum = 73 Or tagNum = 75 Or tagNum = 76 Or tagNum = 78 Or tagNum = 79 Or tagNum = 80 Or tagNum = 81 Or tagNum = 82 Or tagNum = 83 Or tagNum = 84 Or tagNum = 85 Or tagNum = 86 Or tagNum = 87 Then
                errorMsg = MessageManager.GetMessage("W109D", MsgText(tagNum), rangeFromDouble.ToString, rangeToDec.ToString, 5.ToString)
            Else
                errorMsg = MessageManager.GetMessage("W102D", MsgText(tagNum), rangeFromDouble.ToString, rangeToDec.ToString)
            End If
            ' Recording the message here and returning False makes the caller skip kodokaNum_Check
            ' and rounding, so one bad value yields one message.
            errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' バイト数チェック 全角文字(amount)
    ''' </summary>
    ''' <param name="chkStr">検証文字列</param>
    ''' <param name="itemLineValue">ItemLine値</param>
    ''' <param name="itemLineName">ItemLine名</param>
    ''' <param name="byteDigits">バイト数</param>
    ''' <returns>禁止文字が含まれていない場合True</returns>
    Private Function byteCheck(chkStr As String, itemLineValue As String, itemLineName As String, byteDigits As Integer) As Boolean
        ' Overload for full-width text with no pattern. The limit is shown to the user in
        ' full-width characters by halving byteDigits: 40 becomes "全角文字20", 60 becomes "全角文字30"
        ' and 20 becomes "全角文字10". "/" on two Integers gives a Double, whose text has no fraction
        ' for these even limits.
        If String.IsNullOrEmpty(chkStr) Then
            Return True
        End If
        If LenB(chkStr) > byteDigits Then
            Dim errorMsg As String = MessageManager.GetMessage("W603L", itemLineName, "全角文字" & (byteDigits / 2).ToString())
            errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
            Return False
        End If
        Return True
    End Function
    Private Function byteCheckKodoka(chkStr As String, itemLineValue As String, itemLineName As String, byteDigits As Integer) As Boolean
        If String.IsNullOrEmpty(chkStr) Then
            Return True
        End If
        Dim errorMsg As String
        If LenB(chkStr) > byteDigits Then
            errorMsg = MessageManager.GetMessage("W603L", itemLineName, "全角文字" & (byteDigits / 2).ToString())
            errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
            Return False
        ElseIf Not IsBan(chkStr) Then
            errorMsg = MessageManager.GetMessage("W103D", itemLineName)
            errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' バイト数チェック
    ''' </summary>
    ''' <param name="chkStr">検証文字列</param>
    ''' <param name="itemLineValue">ItemLine値</param>
    ''' <param name="itemLineName">ItemLine名</param>
    ''' <param name="byteDigits">バイト数</param>
    ''' <param name="regularExpression">半角チェック正規表現</param>
    ''' <returns>禁止文字が含まれていない場合True</returns>
    Private Function byteCheckEquals(chkStr As String, itemLineValue As String, itemLineName As String, byteDigits As Integer, regularExpression As String, tagNum As Integer) As Boolean


        ' Exact-length variant: empty is still accepted, but any non-empty value must have a LenB
        ' result equal to byteDigits, not just within it.
        If String.IsNullOrEmpty(chkStr) Then
            Return True
        End If

        Dim rangeFromDouble As Double
        ' Bounds are read only to fill the W102D message; this method does no range test itself.
        If Not String.IsNullOrEmpty(rangeFrom(tagNum)) Then rangeFromDouble = Double.Parse(rangeFrom(tagNum))

        Dim rangeToDec As Double = Double.Parse(rangeTo(tagNum))
        If Not String.IsNullOrEmpty(rangeTo(tagNum)) Then
            rangeToDec = Double.Parse(rangeTo(tagNum))
        End If

        Dim byteLength As Integer = LenB(chkStr)

        Dim errorMsg As String
        Dim r As New System.Text.RegularExpressions.Regex(regularExpression)

        ' With byteDigits 1 and numeric, one digit passes and a value of any other length fails. A
        ' non-digit fails the pattern. Either failure reports the range message W102D for the tag.
        If byteLength <> byteDigits OrElse Not r.IsMatch(chkStr) Then
            errorMsg = MessageManager.GetMessage("W102D", MsgText(tagNum), rangeFromDouble.ToString, rangeToDec.ToString)
            errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' バイト数チェック
    ''' </summary>
    ''' <param name="chkStr">検証文字列</param>
    ''' <param name="itemLineValue">ItemLine値</param>
    ''' <param name="itemLineName">ItemLine名</param>
    ''' <param name="byteDigits">バイト数</param>
    ''' <param name="regularExpression">半角チェック正規表現</param>
    ''' <returns>禁止文字が含まれていない場合True</returns>
    Private Function byteCheckEquals(chkStr As String, itemLineValue As String, itemLineName As String, byteDigits As Integer, regularExpression As String) As Boolean


        If String.IsNullOrEmpty(chkStr) Then
            Return True
        End If

        Dim byteLength As Integer = LenB(chkStr)

        Dim Itemtype As String
        Dim errorMsg As String
        Dim r As New System.Text.RegularExpressions.Regex(regularExpression)
        If r.ToString.Equals(numeric) Or r.ToString.Equals(numericDot) Or r.ToString.Equals(numericHyphen) Then
            Itemtype = "半角数字"
        ElseIf r.ToString.Equals(alphaNumericSignHyphenDot) Then
            Itemtype = "半角英数、半角ハイフン、半角ドット"
        Else
            Itemtype = "半角英数字"
        End If

        If byteLength <> byteDigits OrElse Not r.IsMatch(chkStr) Then
            If Itemtype.Equals("半角英数、半角ハイフン、半角ドット") Then
                errorMsg = MessageManager.GetMessage("W606L", itemLineName, byteDigits.ToString(), Itemtype)
                errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
                Return False
            Else
                errorMsg = MessageManager.GetMessage("W603L", itemLineName, Itemtype & byteDigits.ToString())
                errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
                Return False
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' 存在チェック
    ''' </summary>
    ''' <param name="chkStr">検証文字列</param>
    ''' <param name="itemLineValue">ItemLine値</param>
    ''' <param name="itemLineName">ItemLine名</param>
    ''' <param name="strKbn">区分</param>
    ''' <param name="masterName">マスタ名</param>
    Private Sub existenceCheck(chkStr As String, itemLineValue As String, itemLineName As String, strKbn As String, masterName As String)

        ' Treats chkStr as a code and looks it up in the master for kind strKbn through GetValue1.
        ' An empty result counts as "not found". The message depends on the kind, and several
        ' kinds list their accepted values in the message text itself.
        If String.IsNullOrEmpty(InitPreEntryMaster.GetValue1(strKbn, chkStr)) Then
            Dim errorMsg As String
            ' Among this file's callers, Shamei and ShataiKeijo get W604L. Shubetsu, Yoto, Tani,
            ' NenryoShurui, RiyaOverHang and Yukokigen reach the final Else and get W610L.
            If strKbn.Equals(InitPreEntryMasterKbn.Shamei) Or strKbn.Equals(InitPreEntryMasterKbn.ShataiKeijo) Then
                errorMsg = MessageManager.GetMessage("W604L")
            ElseIf strKbn.Equals(InitPreEntryMasterKbn.ShokkenDakoku) Then
                errorMsg = MessageManager.GetMessage("W608L")

            ElseIf strKbn.Equals(InitPreEntryMasterKbn.Katashiki) Then
                ' The accepted values in these W609L messages are fixed text in this method. A
                ' change to the master for one of these kinds leaves the message listing the old
                ' values until this text is changed too.
                errorMsg = MessageManager.GetMessage("W609L", "「試作」、「組立」、「不明」、「改」")

            ElseIf strKbn.Equals(InitPreEntryMasterKbn.CarColor) Then
                errorMsg = MessageManager.GetMessage("W609L", "「赤」、「橙」、「茶」、「黄」、「緑」、「青」、「紫」、「白」、「灰」、「黒」")

            ElseIf strKbn.Equals(InitPreEntryMasterKbn.FKajuwariaikijun) Then
                errorMsg = MessageManager.GetMessage("W609L", "「20」、「18」")

            ElseIf strKbn.Equals(InitPreEntryMasterKbn.MaxAnteikeishakakuKijun) Then
                errorMsg = MessageManager.GetMessage("W609L", "「35」、「30」、「25」")

            ElseIf strKbn.Equals(InitPreEntryMasterKbn.Shoonki) Then
                errorMsg = MessageManager.GetMessage("W609L", "「有」、「無」")
            Else
                errorMsg = MessageManager.GetMessage("W610L")
            End If
            ' The original text is attached, so the user sees what was rejected.
            errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
        End If
    End Sub
    Private Sub valueExistenceCheck(chkStr As String, itemLineValue As String, itemLineName As String, strKbn As String, masterName As String)

        ' Same branching as existenceCheck, but the column holds the displayed value rather than
        ' its code, so it is looked up with GetCdByValue1. Callers here use it for ShokkenDakoku
        ' (W608L) and for Katashiki, CarColor, FKajuwariaikijun, MaxAnteikeishakakuKijun and
        ' Shoonki, whose W609L messages list the accepted values.
        If String.IsNullOrEmpty(InitPreEntryMaster.GetCdByValue1(strKbn, chkStr)) Then
            Dim errorMsg As String
            If strKbn.Equals(InitPreEntryMasterKbn.Shamei) Or strKbn.Equals(InitPreEntryMasterKbn.ShataiKeijo) Then
                errorMsg = MessageManager.GetMessage("W604L")
            ElseIf strKbn.Equals(InitPreEntryMasterKbn.ShokkenDakoku) Then
                errorMsg = MessageManager.GetMessage("W608L")

            ElseIf strKbn.Equals(InitPreEntryMasterKbn.Katashiki) Then
                errorMsg = MessageManager.GetMessage("W609L", "「試作」、「組立」、「不明」、「改」")

            ElseIf strKbn.Equals(InitPreEntryMasterKbn.CarColor) Then
                errorMsg = MessageManager.GetMessage("W609L", "「赤」、「橙」、「茶」、「黄」、「緑」、「青」、「紫」、「白」、「灰」、「黒」")

            ElseIf strKbn.Equals(InitPreEntryMasterKbn.FKajuwariaikijun) Then
                errorMsg = MessageManager.GetMessage("W609L", "「20」、「18」")

            ElseIf strKbn.Equals(InitPreEntryMasterKbn.MaxAnteikeishakakuKijun) Then
                errorMsg = MessageManager.GetMessage("W609L", "「35」、「30」、「25」")

            ElseIf strKbn.Equals(InitPreEntryMasterKbn.Shoonki) Then
                errorMsg = MessageManager.GetMessage("W609L", "「有」、「無」")
            Else
                errorMsg = MessageManager.GetMessage("W610L")
            End If
            ' One message per failed lookup, carrying the item number and label passed by the
            ' caller.
            errors.Add(ErrStrConcat(itemLineValue, itemLineName, errorMsg, chkStr))
        End If
    End Sub
    '入力区分
    Private Sub CheckNyuryokuCd(csvRow As DataRow)
        ' Column 0, item number 1, tag 5. In every single-column routine here, tagNumber is the
        ' column index plus one and identifies the item in the message. tagNum selects the label
        ' and range through MsgText, rangeFrom and rangeTo.
        Dim Data As String = csvRow(0).ToString
        Dim ByteDigits As Integer = 1
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 1.ToString
        Dim tagName As String = MsgText(5)


        Dim errorMsg As String
        Dim tagNum As Integer = 5
        Dim rangeFromInt As Double
        ' Bounds are read only for the W102D message below that reports an empty value. A missing
        ' lower bound shows as 0.
        If Not String.IsNullOrEmpty(rangeFrom(tagNum)) Then rangeFromInt = Double.Parse(rangeFrom(tagNum))
        Dim rangeToInt As Double
        rangeToInt = Double.Parse(rangeTo(tagNum))
        If Not String.IsNullOrEmpty(rangeTo(tagNum)) Then
            rangeToInt = Double.Parse(rangeTo(tagNum))
        End If
        ' This is the one column where empty is an error. An empty value skips the length check,
        ' passes kodokaNum_Check, which accepts empty, and is then reported with W102D and the
        ' range. A non-empty value must be exactly one digit, or byteCheckEquals records its own
        ' message, and then it must be inside the range.
        If String.IsNullOrEmpty(Data) OrElse byteCheckEquals(Data, tagNumber, tagName, ByteDigits, numeric, tagNum) Then
            errorMsg = kodokaNum_Check(Data, 5)
            If String.IsNullOrEmpty(errorMsg) Then

                If String.IsNullOrEmpty(Data) Then
                    errorMsg = MessageManager.GetMessage("W102D", MsgText(tagNum), rangeFromInt.ToString, rangeToInt.ToString)
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                    Exit Sub
                End If
            Else
                ' Out-of-range message returned by kodokaNum_Check for a one-digit value.
                errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                Exit Sub
            End If
        End If


    End Sub

    '前軸軸数
    Private Sub CheckZenjikusu(csvRow As DataRow)
        ' Column 1, item 2, tag 6. The allowed values depend on column 0 as it stands in the row,
        ' whether or not CheckNyuryokuCd accepted it.
        Dim Data As String = csvRow(1).ToString
        Dim ByteDigits As Integer = 1
        Dim Nyuryoku As String = csvRow(0).ToString
        Dim outByte As Integer = LenB(Data)
        Dim tagNum As Integer = 6
        Dim tagNumber As String = 2.ToString
        Dim tagName As String = MsgText(6)

        Dim errorMsg As String = String.Empty
        ' Proceeds for an empty value or a single digit. Any other value has already been reported
        ' by byteCheckEquals.
        If String.IsNullOrEmpty(Data) OrElse byteCheckEquals(Data, tagNumber, tagName, ByteDigits, numeric, 6) Then
            ' When column 0 is "3", only "0" is accepted. An empty value is replaced by "0" in the
            ' row instead of being reported, and any other value gets W111D.
            If Nyuryoku.Equals("3") Then
                If Not Data.Equals("0") Then
                    If String.IsNullOrEmpty(Data) Then
                        ' Writing to csvRow changes the caller's row, so code reading column 1
                        ' after CheckInput sees "0" rather than an empty value.
                        csvRow(1) = "0"
                        Exit Sub
                    Else
                        errorMsg = MessageManager.GetMessage("W111D", MsgText(tagNum), "0")
                        errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                        Exit Sub
                    End If
                End If
            ElseIf Not (Data.Equals("1") Or Data.Equals("2")) Then
                ' For any other column 0 value, only "1" or "2" are accepted. An empty value is
                ' written back as "1", while for example "3" gets W102D with the range 1 to 2.
                If String.IsNullOrEmpty(Data) Then
                    csvRow(1) = "1"
                    Exit Sub
                Else
                    errorMsg = MessageManager.GetMessage("W102D", MsgText(tagNum), "1", "2")
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                    Exit Sub
                End If
            End If
        End If
    End Sub

    '後軸軸数
    Private Sub CheckKojikusu(csvRow As DataRow)
        ' Column 2, item 3, tag 7. Like CheckZenjikusu, its range depends on column 0.
        Dim Data As String = csvRow(2).ToString
        Dim ByteDigits As Integer = 1
        Dim tagNum As Integer = 7
        Dim Nyuryoku As String = csvRow(0).ToString
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 3.ToString
        Dim tagName As String = MsgText(7)

        Dim errorMsg As String = String.Empty
        ' An empty value is written back as "1" whatever column 0 holds, and no further check
        ' runs. With column 0 = "3", an empty value therefore also becomes "1".
        If Not String.IsNullOrEmpty(Data) Then
            If byteCheckEquals(Data, tagNumber, tagName, ByteDigits, numeric, 7) = False Then
                Exit Sub
            End If
        Else
            '空白なら1を入れる
            csvRow(2) = "1"
            Exit Sub
        End If


        ' Column 0 = "3" widens the range to 1–3; otherwise it is 1–2. "3" is accepted only when
        ' column 0 is "3", and "0" is never accepted here.
        If Nyuryoku.Equals("3") Then
            If Not (Data.Equals("1") Or Data.Equals("2") Or Data.Equals("3")) Then
                errorMsg = MessageManager.GetMessage("W102D", MsgText(tagNum), "1", "3")
                errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                Exit Sub

            End If
        ElseIf Not (Data.Equals("1") Or Data.Equals("2")) Then
            errorMsg = MessageManager.GetMessage("W102D", MsgText(tagNum), "1", "2")
            errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
            Exit Sub

        End If

    End Sub

    '所有者の氏名又は名称
    Private Sub CheckName(csvRow As DataRow)
        ' Column 3, item 4. Full-width text up to 40 through the pattern-free byteCheck. Unlike
        ' CheckShamei, no banned-character check runs first.
        Dim Data As String = csvRow(3).ToString
        Dim ByteDigits As Integer = 40
        Dim tagNumber As String = 4.ToString
        Dim tagName As String = MsgText(9)

        byteCheck(Data, tagNumber, tagName, ByteDigits)
    End Sub

    '連絡先
    Private Sub CheckTel(csvRow As DataRow)
        ' Column 4, item 5. alphaNumericSign allows hyphen and parentheses besides letters and
        ' digits, so "(03)1234-5678" matches. The limit is 14, and a failure reads W603L with
        ' "半角英数字14".
        Dim Data As String = csvRow(4).ToString
        Dim ByteDigits As Integer = 14
        Dim tagNumber As String = 5.ToString
        Dim tagName As String = MsgText(11)

        byteCheck(Data, tagNumber, tagName, ByteDigits, alphaNumericSign)
    End Sub

    '所有者の住所
    Private Sub CheckAddress(csvRow As DataRow)
        ' Column 5, item 6. Full-width text limited to 60, shown to the user as 30 full-width
        ' characters; no banned-character check.
        Dim Data As String = csvRow(5).ToString
        Dim ByteDigits As Integer = 60
        Dim tagNumber As String = 6.ToString
        Dim tagName As String = MsgText(10)

        byteCheck(Data, tagNumber, tagName, ByteDigits)

    End Sub

    '車名コード
    Private Sub CheckShameiCd(csvRow As DataRow)
        ' Column 6, item 7. The code must exist in the Shamei master; empty is skipped. A failure
        ' gives W604L, the same message as the body-shape code.
        Dim Data As String = csvRow(6).ToString
        Dim tagNumber As String = 7.ToString
        Dim tagName As String = MsgText(12)
        Dim error_itemName As String = MsgText(13)
        Dim strKbn As String = InitPreEntryMasterKbn.Shamei

        If Not String.IsNullOrEmpty(Data) Then
            existenceCheck(Data, tagNumber, tagName, strKbn, "車名")
        End If

    End Sub

    '車名
    Private Sub CheckShamei(csvRow As DataRow)
        ' Column 7, item 8. Banned characters first, then the full-width 40 limit; the length
        ' check runs only if the characters passed.
        Dim Data As String = csvRow(7).ToString
        Dim ByteDigits As Integer = 40
        Dim tagNumber As String = 8.ToString
        Dim tagName As String = MsgText(13)

        If banCheck(Data, tagNumber, tagName) Then
            byteCheck(Data, tagNumber, tagName, ByteDigits)
        End If

    End Sub

    '職権打刻事項コード
    Private Sub CheckShadaiNoCd(csvRow As DataRow)
        ' Column 8, item 9. Holds a value of the ShokkenDakoku master, checked with GetCdByValue1;
        ' a failure gives W608L. CheckShadaiNo reads this same column right after.
        Dim Data As String = csvRow(8).ToString
        Dim tagNumber As String = 9.ToString
        Dim tagName As String = MsgText(14)
        Dim strKbn As String = InitPreEntryMasterKbn.ShokkenDakoku


        If Not String.IsNullOrEmpty(Data) Then
            valueExistenceCheck(Data, tagNumber, tagName, strKbn, "職権打刻")
        End If

    End Sub

    '車台番号・車体番号
    Private Sub CheckShadaiNo(csvRow As DataRow)
        ' Column 9, item 10. After the banned-character check, the rule set depends on column 8.
        Dim Data As String = csvRow(9).ToString
        Dim ByteDigits As Integer = 23
        Dim tagNumber As String = 10.ToString
        Dim tagName As String = MsgText(15)

        Dim strShuruiCd As String
        Dim strShuruiCheckResCd As String

        If Not banCheck(Data, tagNumber, tagName) Then
            Exit Sub
        End If

        ' An empty column 8 means the generic rule: at most 23 under alphaNumericSignHyphenDot.
        ' Otherwise clsCommon.CheckShadaiNo receives the column 8 text and this value and returns
        ' a message ID, empty when valid. Column 8 is used as it stands, even if CheckShadaiNoCd
        ' reported it as unknown.
        strShuruiCd = csvRow(8).ToString

        If strShuruiCd = String.Empty Then
            byteCheck(Data, tagNumber, tagName, ByteDigits, alphaNumericSignHyphenDot)
            Exit Sub
        End If

        strShuruiCheckResCd = clsCommon.CheckShadaiNo(strShuruiCd, Data)

        If Not strShuruiCheckResCd = String.Empty Then
            ' The returned ID is used directly as the message key, with tagName as its argument.
            Dim errorMsg As String = MessageManager.GetMessage(strShuruiCheckResCd, tagName)
            errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
        End If


    End Sub

    '型式
    Private Sub CheckKatashiki(csvRow As DataRow)
        ' Column 10, item 11. The value must be a Katashiki master value; the failure message
        ' lists the accepted values.
        Dim Data As String = csvRow(10).ToString
        Dim tagNumber As String = 11.ToString
        Dim tagName As String = MsgText(17)
        Dim strKbn As String = InitPreEntryMasterKbn.Katashiki

        If Not String.IsNullOrEmpty(Data) Then
            valueExistenceCheck(Data, tagNumber, tagName, strKbn, "型式")
        End If

    End Sub

    '型式指定番号(車名記号)
    Private Sub CheckKatashikiCd(csvRow As DataRow)
        ' Column 11, item 12. Banned characters first, then at most 16 under
        ' alphaNumericSignHyphenDot. A failure uses W606L, with the limit and the character list
        ' as separate arguments.
        Dim Data As String = csvRow(11).ToString
        Dim ByteDigits As Integer = 16
        Dim tagNumber As String = 12.ToString
        Dim tagName As String = MsgText(18)

        If banCheck(Data, tagNumber, tagName) Then
            byteCheck(Data, tagNumber, tagName, ByteDigits, alphaNumericSignHyphenDot)
        End If
    End Sub

    '自動車の種別
    Private Sub CheckShubetsu(csvRow As DataRow)
        ' Column 12, item 13. Code lookup in the Shubetsu master; an unknown code falls to W610L.
        Dim Data As String = csvRow(12).ToString
        Dim tagNumber As String = 13.ToString
        Dim tagName As String = MsgText(19)
        Dim error_itemName As String = MsgText(19)
        Dim strKbn As String = InitPreEntryMasterKbn.Shubetsu


        If Not String.IsNullOrEmpty(Data) Then
            existenceCheck(Data, tagNumber, tagName, strKbn, "自動車の種別")
        End If

    End Sub

    '用途
    Private Sub CheckYoto(csvRow As DataRow)
        ' Column 13, item 14. Code lookup in the Yoto master; an unknown code falls to W610L.
        Dim Data As String = csvRow(13).ToString
        Dim tagNumber As String = 14.ToString
        Dim tagName As String = MsgText(20)
        Dim error_itemName As String = MsgText(20)
        Dim strKbn As String = InitPreEntryMasterKbn.Yoto


        If Not String.IsNullOrEmpty(Data) Then
            existenceCheck(Data, tagNumber, tagName, strKbn, "用途")
        End If

    End Sub

    '車体の形状コード
    Private Sub CheckShataiKeijoCd(csvRow As DataRow)
        ' Column 14, item 15. Code lookup in the ShataiKeijo master; a failure gives W604L, shared
        ' with the vehicle-name code.
        Dim Data As String = csvRow(14).ToString
        Dim tagNumber As String = 15.ToString
        Dim tagName As String = MsgText(21)
        Dim error_itemName As String = MsgText(22)
        Dim strKbn As String = InitPreEntryMasterKbn.ShataiKeijo

        If Not String.IsNullOrEmpty(Data) Then
            existenceCheck(Data, tagNumber, tagName, strKbn, "車体の形状")
        End If

    End Sub

    '車体の形状
    Private Sub CheckShataiKeijo(csvRow As DataRow)
        ' Column 15, item 16. Banned characters, then the full-width 40 limit, the same chain as
        ' the vehicle name.
        Dim Data As String = csvRow(15).ToString
        Dim outByte As Integer = LenB(Data)
        Dim ByteDigits As Integer = 40
        Dim tagNumber As String = 16.ToString
        Dim tagName As String = MsgText(22)

        If banCheck(Data, tagNumber, tagName) Then
            byteCheck(Data, tagNumber, tagName, ByteDigits)
        End If

    End Sub

    '原動機の型式コード
    Private Sub CheckGendokiKatashikiCd(csvRow As DataRow)
        ' Column 16, item 17, must be empty. Any content, even a single space, gives W115D.
        Dim Data As String = csvRow(16).ToString
        Dim tagNumber As String = 17.ToString
        Dim tagName As String = MsgText(23)

        If Not (Data.Equals(String.Empty)) Then
            Dim errorMsg As String = MessageManager.GetMessage("W115D")
            errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
        End If
    End Sub

    '原動機の型式
    Private Sub CheckGendokiKatashiki(csvRow As DataRow)
        ' Column 17, item 18. After the banned-character check, ER160.CheckGenkataFormat decides
        ' the format: W611L, and the routine stops. Otherwise the length computed by
        ' ER160.GetOutputLengthGenkata must not exceed 24, or W117D is recorded. No LenB limit
        ' applies here.
        Dim Data As String = csvRow(17).ToString
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 18.ToString
        Dim tagName As String = MsgText(24)

        If banCheck(Data, tagNumber, tagName) Then
            If ER160.CheckGenkataFormat(Data) = False Then
                ' エラーメッセージ表示
                Dim errorMsg As String = MessageManager.GetMessage("W611L")
                errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                Exit Sub
            ElseIf ER160.GetOutputLengthGenkata(Data) > 24 Then
                Dim errorMsg As String
                errorMsg = MessageManager.GetMessage("W117D")
                errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
            End If


        End If
    End Sub

    '総排気量又は定格出力
    Private Sub CheckSohaikiryo(csvRow As DataRow)
        ' Column 18, item 19, tag 26. At most 6 under numericDot, then range and at most two
        ' decimal places. "1.995" gives ".995", length 4, so W106D with 2; "1995" passes if it is
        ' in range.
        Dim Data As String = csvRow(18).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 19.ToString
        Dim tagName As String = MsgText(26)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 26) Then

                errorMsg = kodokaNum_Check(Data, 26)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If

            End If


        End If

    End Sub

    '総排気量単位
    Private Sub CheckTani(csvRow As DataRow)
        ' Column 19, item 20. Code lookup in the Tani master; an unknown code falls to W610L.
        Dim Data As String = csvRow(19).ToString
        Dim tagNumber As String = 20.ToString
        Dim tagName As String = MsgText(27)
        Dim error_itemName As String = MsgText(27)
        Dim strKbn As String = InitPreEntryMasterKbn.Tani


        If Not String.IsNullOrEmpty(Data) Then
            existenceCheck(Data, tagNumber, tagName, strKbn, "総排気量　単位")
        End If

    End Sub

    '燃料の種類コード
    Private Sub CheckNenryoShuruiCd(csvRow As DataRow)
        ' Column 20, item 21. Code lookup in the NenryoShurui master; an unknown code falls to
        ' W610L.
        Dim Data As String = csvRow(20).ToString
        Dim tagNumber As String = 21.ToString
        Dim tagName As String = MsgText(28)
        Dim error_itemName As String = MsgText(29)
        Dim strKbn As String = InitPreEntryMasterKbn.NenryoShurui

        If Not String.IsNullOrEmpty(Data) Then
            existenceCheck(Data, tagNumber, tagName, strKbn, "燃料の種類")
        End If


    End Sub

    '燃料の種類
    Private Sub CheckNenryoShurui(csvRow As DataRow)
        ' Column 21, item 22. Banned characters, then full-width text with limit 20, reported as
        ' "全角文字10".
        Dim Data As String = csvRow(21).ToString
        Dim outByte As Integer = LenB(Data)
        Dim ByteDigits As Integer = 20
        Dim tagNumber As String = 22.ToString
        Dim tagName As String = MsgText(29)

        If banCheck(Data, tagNumber, tagName) Then
            byteCheck(Data, tagNumber, tagName, ByteDigits)
        End If

    End Sub

    '長さ：全長
    Private Sub CheckZencho(csvRow As DataRow)
        ' Column 22, item 23, tag 30. At most 6 under numericDot, then range and up to three
        ' decimal places: "4.5678" gives ".5678", length 5, so W106D with 3.
        Dim Data As String = csvRow(22).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 23.ToString
        Dim tagName As String = MsgText(30)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 30) Then
                errorMsg = kodokaNum_Check(Data, 30)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If

            End If

        End If


    End Sub

    '長さ：トレーラヒッチを連結した状態における全長
    Private Sub CheckTrailerZencho(csvRow As DataRow)
        ' Column 23, item 24, tag 31. Same chain and three-place rule as the overall length.
        Dim Data As String = csvRow(23).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 24.ToString
        Dim tagName As String = MsgText(31)
        Dim errorMsg As String

        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 31) Then
                errorMsg = kodokaNum_Check(Data, 31)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))


                End If

            End If
        End If

    End Sub

    '長さ： 全幅
    Private Sub CheckZempuku(csvRow As DataRow)
        ' Column 24, item 25, tag 32. Limit 5 under numericDot, then range and up to three decimal
        ' places.
        Dim Data As String = csvRow(24).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 25.ToString
        Dim tagName As String = MsgText(32)
        Dim errorMsg As String

        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 32) Then
                errorMsg = kodokaNum_Check(Data, 32)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If
            End If
        End If

    End Sub

    '長さ：全高
    Private Sub CheckZenko(csvRow As DataRow)
        ' Column 25, item 26, tag 33. Limit 5 under numericDot, then range and up to three decimal
        ' places.
        Dim Data As String = csvRow(25).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 26.ToString
        Dim tagName As String = MsgText(33)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then

            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 33) Then

                errorMsg = kodokaNum_Check(Data, 33)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If

            End If

        End If

    End Sub

    '軸距：一軸
    Private Sub CheckNidaiL(csvRow As DataRow)
        ' Column 26, item 27, tag 34. Limit 6 under numericDot, then range and up to three decimal
        ' places.
        Dim Data As String = csvRow(26).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 27.ToString
        Dim tagName As String = MsgText(34)
        Dim errorMsg As String

        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 34) Then

                errorMsg = kodokaNum_Check(Data, 34)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If

            End If

        End If

    End Sub
    Private Sub CheckNidaiW(csvRow As DataRow)
        ' Column 27, item 28, tag 35. Limit 5 under numericDot, then range and up to three decimal
        ' places.
        Dim Data As String = csvRow(27).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 28.ToString
        Dim tagName As String = MsgText(35)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 35) Then

                errorMsg = kodokaNum_Check(Data, 35)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If

            End If


        End If

    End Sub

    Private Sub CheckNidaiH(csvRow As DataRow)
        ' Column 28, item 29, tag 36. Limit 5 under numericDot, then range and up to three decimal
        ' places.
        Dim Data As String = csvRow(28).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 29.ToString
        Dim tagName As String = MsgText(36)
        Dim errorMsg As String

        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 36) Then
                errorMsg = kodokaNum_Check(Data, 36)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If
            End If


        End If

    End Sub

    '軸距：二軸
    Private Sub CheckKnidaiL(csvRow As DataRow)
        ' Column 29, item 30, tag 37. Limit 6 under numericDot, then range and up to three decimal
        ' places.
        Dim Data As String = csvRow(29).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 30.ToString
        Dim tagName As String = MsgText(37)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 37) Then
                errorMsg = kodokaNum_Check(Data, 37)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If
            End If


        End If

    End Sub

    Private Sub CheckKnidaiW(csvRow As DataRow)
        ' Column 30, item 31, tag 38. Limit 5 under numericDot, then range and up to three decimal
        ' places.
        Dim Data As String = csvRow(30).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 31.ToString
        Dim tagName As String = MsgText(38)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 38) Then
                errorMsg = kodokaNum_Check(Data, 38)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If

            End If


        End If

    End Sub

    Private Sub CheckKnidaiH(csvRow As DataRow)
        ' Column 31, item 32, tag 39. Limit 5 under numericDot, then range and up to three decimal
        ' places.
        Dim Data As String = csvRow(31).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 32.ToString
        Dim tagName As String = MsgText(39)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 39) Then
                errorMsg = kodokaNum_Check(Data, 39)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If
            End If

        End If

    End Sub

    '軸距(車検証に記載してある)
    Private Sub CheckWheelbase_F1_2(csvRow As DataRow)
        ' Column 32, item 33, tag 40. Limit 6 under numericDot, range and three places. This
        ' column is also the first term of the total in CheckWheelbaseCal.
        Dim Data As String = csvRow(32).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 33.ToString
        Dim tagName As String = MsgText(40)
        Dim errorMsg As String

        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 40) Then

                errorMsg = kodokaNum_Check(Data, 40)

                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))


                End If


            End If


        End If


    End Sub
    Private Sub CheckWheelbase(csvRow As DataRow)

        ' Column 33, item 34, tag 41. Same chain, and it is the second term of the wheelbase
        ' total.
        Dim Data As String = csvRow(33).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 34.ToString
        Dim tagName As String = MsgText(41)
        Dim errorMsg As String

        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 41) Then
                errorMsg = kodokaNum_Check(Data, 41)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If

            End If

        End If
    End Sub

    Private Sub CheckWheelbase_R1_2(csvRow As DataRow)
        ' Column 34, item 35, tag 42. Same chain, and it is the third term of the wheelbase total.
        Dim Data As String = csvRow(34).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 35.ToString
        Dim tagName As String = MsgText(42)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 42) Then

                errorMsg = kodokaNum_Check(Data, 42)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))


                End If

            End If


        End If

    End Sub
    Private Sub CheckWheelbase_R2_3(csvRow As DataRow)

        ' Column 35, item 36, tag 43. Same chain, and it is the fourth term of the wheelbase
        ' total.
        Dim Data As String = csvRow(35).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 36.ToString
        Dim tagName As String = MsgText(43)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 43) Then

                errorMsg = kodokaNum_Check(Data, 43)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If

            End If

        End If

    End Sub

    '軸距(計算で算出)
    Private Sub CheckWheelbaseCal(csvRow As DataRow)
        ' The total is checked only when all four columns 32–35 are non-empty and numeric. If any
        ' is missing or not numeric, nothing happens here, and the individual routines above have
        ' already reported format problems. With Or, every test is evaluated.
        If IsNumeric(csvRow(32).ToString) = False Or String.IsNullOrEmpty(csvRow(32).ToString) Or IsNumeric(csvRow(33).ToString) = False Or String.IsNullOrEmpty(csvRow(33).ToString) Or IsNumeric(csvRow(34).ToString) = False Or String.IsNullOrEmpty(csvRow(34).ToString) Or IsNumeric(csvRow(35).ToString) = False Or String.IsNullOrEmpty(csvRow(35).ToString) Then
        Else
            ' All four values must also pass IsBan before they are added.
            If IsBan(csvRow(32).ToString) And IsBan(csvRow(33).ToString) And IsBan(csvRow(34).ToString) And IsBan(csvRow(35).ToString) Then
                ' Decimal addition keeps the largest scale of the terms: "1500.50", "1000", "0"
                ' and "0" sum to "2500.50".
                Dim total As String = (CDec(csvRow(32)) + CDec(csvRow(33)) + CDec(csvRow(34)) + CDec(csvRow(35))).ToString
                Dim errorMsg As String
                ' Trailing zeros after a run of non-zero decimals are stripped: "2500.50" becomes
                ' "2500.5", and "2500.00" becomes "2500.", whose point the next line removes.
                ' Integer text has no point and is left alone. "1.1050" is unchanged, because a
                ' zero sits between the point and the 5.
                total = System.Text.RegularExpressions.Regex.Replace(total, "(\.[1-9]*)0+$", "$1")
                total = System.Text.RegularExpressions.Regex.Replace(total, "\.$", "")
                ' Tag 44 is outside the decimal-place groups, so only the range applies. A failure
                ' gives W605L naming all four wheelbase items and the upper bound.
                errorMsg = kodokaNum_Check(total, 44)
                If Not String.IsNullOrEmpty(errorMsg) Then

                    Dim tagNumber As String
                    Dim tagName As String
                    ' The message concerns all four columns, so their item numbers and labels are
                    ' joined with commas, and the computed total is reported as the value.
                    tagNumber = 33.ToString & "," & 34.ToString & "," & 35.ToString & "," & 36.ToString
                    tagName = MsgText(40) & "," & MsgText(41) & "," & MsgText(42) & "," & MsgText(43)
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, total))
                End If
            End If
        End If
    End Sub
    '軸距(車検証に記載されている)
    Private Sub CheckCalWheelbase(csvRow As DataRow)
        ' Column 36, item 37, tag 45. Limit 6 under numericDot, then range and up to three decimal
        ' places.
        Dim Data As String = csvRow(36).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 37.ToString
        Dim tagName As String = MsgText(45)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 45) Then
                errorMsg = kodokaNum_Check(Data, 45)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If


            End If

        End If


    End Sub

    'リヤ・オーバーハング：地上高
    Private Sub CheckRiyaOverHang(csvRow As DataRow)
        ' Column 37, item 38, tag 46. Limit 5 under numericDot, then range and up to three decimal
        ' places.
        Dim Data As String = csvRow(37).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 38.ToString
        Dim tagName As String = MsgText(46)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 46) Then

                errorMsg = kodokaNum_Check(Data, 46)

                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If
            End If


        End If

    End Sub

    'リヤ・オーバーハング：地上高（二輪）
    Private Sub CheckRiyaOverHang_Nidai(csvRow As DataRow)
        ' Column 38, item 39, tag 47. Limit 5 under numericDot, then range and up to three decimal
        ' places.
        Dim Data As String = csvRow(38).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 39.ToString
        Dim tagName As String = MsgText(47)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericDot, 47) Then

                errorMsg = kodokaNum_Check(Data, 47)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If

            End If
        End If

    End Sub

    'リヤ・オーバーハング判定
    Private Sub CheckOverHangJudg(csvRow As DataRow)
        ' Column 39, item 40. Code lookup in the RiyaOverHang master; an unknown code falls to
        ' W610L.
        Dim Data As String = csvRow(39).ToString

        Dim tagNumber As String = 40.ToString
        Dim tagName As String = MsgText(49)
        Dim error_itemName As String = MsgText(49)

        Dim strKbn As String = InitPreEntryMasterKbn.RiyaOverHang


        If Not String.IsNullOrEmpty(Data) Then
            existenceCheck(Data, tagNumber, tagName, strKbn, "リヤ・オーバーハング")
        End If

    End Sub

    'オフセット：前・二軸
    Private Sub CheckOffset(csvRow As DataRow)
        ' Column 40, item 41, tag 50. numericHyphenDot admits a minus sign, so "-12.5" reaches the
        ' range test. "1-2" also matches the pattern but is not numeric, so kodokaNum_Check
        ' reports W102D.
        Dim Data As String = csvRow(40).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 41.ToString
        Dim tagName As String = MsgText(50)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphenDot, 50) Then

                errorMsg = kodokaNum_Check(Data, 50)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If

            End If

        End If


    End Sub


    'オフセット：前・二軸 & 前・四輪
    Private Sub CheckKOffset(csvRow As DataRow)
        ' Column 41, item 42, tag 51. Signed decimal with limit 6, range and up to three places,
        ' as for tag 50.
        Dim Data As String = csvRow(41).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 42.ToString
        Dim tagName As String = MsgText(51)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphenDot, 51) Then

                errorMsg = kodokaNum_Check(Data, 51)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If

            End If


        End If

    End Sub

    '　オフセット：前・二軸& 前・四輪(計算)
    Private Sub CheckCalOffset(csvRow As DataRow)
        ' Column 42, item 43, tag 52. Signed decimal with limit 6, range and up to three places.
        Dim Data As String = csvRow(42).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 43.ToString
        Dim tagName As String = MsgText(52)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphenDot, 52) Then

                errorMsg = kodokaNum_Check(Data, 52)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If
            End If


        End If

    End Sub

    '　オフセット：前・二軸& 前・四輪(計算)(1ｔ未満)
    Private Sub CheckKCalOffset(csvRow As DataRow)
        ' Column 43, item 44, tag 53. Signed decimal with limit 6, range and up to three places.
        Dim Data As String = csvRow(43).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 44.ToString
        Dim tagName As String = MsgText(53)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphenDot, 53) Then

                errorMsg = kodokaNum_Check(Data, 53)
                If Not String.IsNullOrEmpty(errorMsg) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))

                End If

            End If
        End If


    End Sub

    '車両重量：前
    Private Sub CheckCarWeightF(csvRow As DataRow)
        ' Column 44, item 45, tag 54. Digits only, at most 5, then range, then a multiple of 10
        ' through rounding. "1235" gives W107D with 10, and format or range failures mention step
        ' 10 through W109D.
        Dim Data As String = csvRow(44).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 45.ToString
        Dim tagName As String = MsgText(54)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 54) Then
                errorMsg = kodokaNum_Check(Data, 54)
                ' rounding runs only when the range check produced no message, so one value never
                ' gets both messages.
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(54, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '車両重量：前-前
    Private Sub CheckCarWeightFF(csvRow As DataRow)
        ' Column 45, item 46, tag 55. Same chain as tag 54: digits, limit 5, range, multiple of
        ' 10.
        Dim Data As String = csvRow(45).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 46.ToString
        Dim tagName As String = MsgText(55)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 55) Then
                errorMsg = kodokaNum_Check(Data, 55)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(55, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If



    End Sub

    '車両重量：前-後
    Private Sub CheckCarWeightFR(csvRow As DataRow)
        ' Column 46, item 47, tag 56. Digits, limit 5, range, multiple of 10.
        Dim Data As String = csvRow(46).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 47.ToString
        Dim tagName As String = MsgText(56)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 56) Then
                errorMsg = kodokaNum_Check(Data, 56)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(56, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '車両重量：後
    Private Sub CheckCarWeightR(csvRow As DataRow)
        ' Column 47, item 48, tag 57. Digits, limit 5, range, multiple of 10.
        Dim Data As String = csvRow(47).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 48.ToString
        Dim tagName As String = MsgText(57)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 57) Then
                errorMsg = kodokaNum_Check(Data, 57)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(57, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    tagNumber = 48.ToString
                    tagName = MsgText(57)
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '車両重量：後-前
    Private Sub CheckCarWeightRF(csvRow As DataRow)
        ' Column 48, item 49, tag 58. Digits, limit 5, range, multiple of 10.
        Dim Data As String = csvRow(48).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 49.ToString
        Dim tagName As String = MsgText(58)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 58) Then
                errorMsg = kodokaNum_Check(Data, 58)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(58, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub


    '車両重量：後-後
    Private Sub CheckCarWeightRR(csvRow As DataRow)
        ' Column 49, item 50, tag 59. Digits, limit 5, range, multiple of 10.
        Dim Data As String = csvRow(49).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 50.ToString
        Dim tagName As String = MsgText(59)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 59) Then
                errorMsg = kodokaNum_Check(Data, 59)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(59, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '車両重量：合計
    Private Sub CheckCarWeightTotal(csvRow As DataRow)
        ' Column 50, item 51, tag 60. The weight total is checked on its own value with the same
        ' chain; nothing here compares it with the sum of the front and rear weights.
        Dim Data As String = csvRow(50).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 51.ToString
        Dim tagName As String = MsgText(60)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 60) Then
                errorMsg = kodokaNum_Check(Data, 60)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(60, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    'F2型式以降届出車の改造届出
    Private Sub CheckF2HoseiF(csvRow As DataRow)
        ' Column 51, item 52, tag 61. No banned-character check. numericHyphen allows a sign, so
        ' "-15" passes as a multiple of 5. "1-2" matches the pattern but is not numeric, so it
        ' gets W109D mentioning step 5.
        Dim Data As String = csvRow(51).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 52.ToString
        Dim tagName As String = MsgText(61)
        Dim errorMsg As String
        If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphen, 61) Then
            errorMsg = kodokaNum_Check(Data, 61)
            If (String.IsNullOrEmpty(errorMsg)) Then
                errorMsg = rounding(61, Data)
            End If
            If Not (String.IsNullOrEmpty(errorMsg)) Then
                errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
            End If
        End If
    End Sub

    '輸出許可条件における車両重量：　車両自重
    Private Sub CheckCapacity(csvRow As DataRow)
        ' Column 52, item 53, tag 64. At most 3 digits and range only; tag 64 is in no rounding
        ' group, so failures use W102D.
        Dim Data As String = csvRow(52).ToString
        Dim ByteDigits As Integer = 3
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 53.ToString
        Dim tagName As String = MsgText(64)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 64) Then
                errorMsg = kodokaNum_Check(Data, 64)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '　輸出許可条件における車両重量：　車両自重 (1ｔ未満)
    Private Sub CheckKCapacity(csvRow As DataRow)
        ' Column 53, item 54, tag 65. At most 3 digits and range only; failures use W102D.
        Dim Data As String = csvRow(53).ToString
        Dim ByteDigits As Integer = 3
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 54.ToString
        Dim tagName As String = MsgText(65)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 65) Then
                errorMsg = kodokaNum_Check(Data, 65)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '　輸出許可条件における車両重量：　車両自重[F]
    Private Sub CheckCapacityF(csvRow As DataRow)
        ' Column 54, item 55, tag 66. numericHyphen with limit 5, range, then a multiple of 5;
        ' "-20" passes and "-22" gets W107D with 5.
        Dim Data As String = csvRow(54).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 55.ToString
        Dim tagName As String = MsgText(66)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphen, 66) Then
                errorMsg = kodokaNum_Check(Data, 66)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(66, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '輸出許可条件における車両重量：　車両自重[R]
    Private Sub CheckCapacityR(csvRow As DataRow)
        ' Column 55, item 56, tag 67. Signed value, limit 5, range, multiple of 5.
        Dim Data As String = csvRow(55).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 56.ToString
        Dim tagName As String = MsgText(67)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphen, 67) Then
                errorMsg = kodokaNum_Check(Data, 67)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(67, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '輸出許可条件における車両重量：　車両自重合計
    Private Sub CheckCapacityTotal(csvRow As DataRow)
        ' Column 56, item 57, tag 68. Digits only, limit 4, range, multiple of 5.
        Dim Data As String = csvRow(56).ToString
        Dim ByteDigits As Integer = 4
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 57.ToString
        Dim tagName As String = MsgText(68)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 68) Then
                errorMsg = kodokaNum_Check(Data, 68)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(68, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '輸出許可条件における車両重量：　車両自重[F] (1ｔ未満)
    Private Sub CheckKCapacityF(csvRow As DataRow)
        ' Column 57, item 58, tag 69. Signed value, limit 5, range, multiple of 5.
        Dim Data As String = csvRow(57).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 58.ToString
        Dim tagName As String = MsgText(69)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphen, 69) Then
                errorMsg = kodokaNum_Check(Data, 69)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(69, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If
    End Sub

    '輸出許可条件における車両重量：　車両自重[R] (1ｔ未満)
    Private Sub CheckKCapacityR(csvRow As DataRow)
        ' Column 58, item 59, tag 70. Signed value, limit 5, range, multiple of 5.
        Dim Data As String = csvRow(58).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 59.ToString
        Dim tagName As String = MsgText(70)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphen, 70) Then
                errorMsg = kodokaNum_Check(Data, 70)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(70, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If
    End Sub

    '輸出許可条件における車両重量：　車両自重合計 (1ｔ未満)
    Private Sub CheckKCapacityTotal(csvRow As DataRow)
        ' Column 59, item 60, tag 71. Digits only, limit 4, range, multiple of 5.
        Dim Data As String = csvRow(59).ToString
        Dim ByteDigits As Integer = 4
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 60.ToString
        Dim tagName As String = MsgText(71)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 71) Then
                errorMsg = kodokaNum_Check(Data, 71)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(71, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If
    End Sub

    '　輸出許可条件における車両重量：　最大積載量
    Private Sub CheckMaxLoadingF(csvRow As DataRow)
        ' Column 60, item 61, tag 72. Signed value, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(60).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 61.ToString
        Dim tagName As String = MsgText(72)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphen, 72) Then
                errorMsg = kodokaNum_Check(Data, 72)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(72, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If



    End Sub

    '　輸出許可条件における車両重量：　最大積載量[R]
    Private Sub CheckMaxLoadingR(csvRow As DataRow)
        ' Column 61, item 62, tag 73. Signed value, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(61).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 62.ToString
        Dim tagName As String = MsgText(73)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphen, 73) Then
                errorMsg = kodokaNum_Check(Data, 73)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(73, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '　輸出許可条件における車両重量：　最大積載量合計
    Private Sub CheckMaxLoadingTotal(csvRow As DataRow)
        ' Column 62, item 63, tag 74. Digits only, limit 5. Unlike the front and rear loads, tag
        ' 74 is in the step-10 group, so "1235" is rejected with 10.
        Dim Data As String = csvRow(62).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 63.ToString
        Dim tagName As String = MsgText(74)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 74) Then
                errorMsg = kodokaNum_Check(Data, 74)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(74, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '　輸出許可条件における車両重量：　最大積載量[F] (1ｔ未満)
    Private Sub CheckKMaxLoadingF(csvRow As DataRow)
        ' Column 63, item 64, tag 75. Signed value, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(63).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 64.ToString
        Dim tagName As String = MsgText(75)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphen, 75) Then
                errorMsg = kodokaNum_Check(Data, 75)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(75, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '　輸出許可条件における車両重量：　最大積載量[R] (1ｔ未満)
    Private Sub CheckKMaxLoadingR(csvRow As DataRow)
        ' Column 64, item 65, tag 76. Signed value, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(64).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 65.ToString
        Dim tagName As String = MsgText(76)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numericHyphen, 76) Then
                errorMsg = kodokaNum_Check(Data, 76)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(76, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '　輸出許可条件における車両重量：　最大積載量合計 (1ｔ未満)
    Private Sub CheckKMaxLoadingTotal(csvRow As DataRow)
        ' Column 65, item 66, tag 77. Digits only, limit 5, range, and a multiple of 10 like tag
        ' 74.
        Dim Data As String = csvRow(65).ToString
        Dim ByteDigits As Integer = 5
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 66.ToString
        Dim tagName As String = MsgText(77)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 77) Then
                errorMsg = kodokaNum_Check(Data, 77)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(77, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '車両総重量：前　
    Private Sub CheckCarAllWeightF(csvRow As DataRow)
        ' Column 66, item 67, tag 78. Digits only, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(66).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 67.ToString
        Dim tagName As String = MsgText(78)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 78) Then
                errorMsg = kodokaNum_Check(Data, 78)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(78, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '車両総重量：前-前　　　
    Private Sub CheckCarAllWeightFF(csvRow As DataRow)
        ' Column 67, item 68, tag 79. Digits, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(67).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 68.ToString
        Dim tagName As String = MsgText(79)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 79) Then
                errorMsg = kodokaNum_Check(Data, 79)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(79, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '車両総重量：前-後　　　
    Private Sub CheckCarAllWeightFR(csvRow As DataRow)
        ' Column 68, item 69, tag 80. Digits, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(68).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 69.ToString
        Dim tagName As String = MsgText(80)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 80) Then
                errorMsg = kodokaNum_Check(Data, 80)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(80, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '車両総重量：後　
    Private Sub CheckCarAllWeightR(csvRow As DataRow)
        ' Column 69, item 70, tag 81. Digits, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(69).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 70.ToString
        Dim tagName As String = MsgText(81)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 81) Then
                errorMsg = kodokaNum_Check(Data, 81)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(81, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    tagNumber = 70.ToString
                    tagName = MsgText(81)
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '車両総重量：後-前　　　
    Private Sub CheckCarAllWeightRF(csvRow As DataRow)
        ' Column 70, item 71, tag 82. Digits, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(70).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 71.ToString
        Dim tagName As String = MsgText(82)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 82) Then
                errorMsg = kodokaNum_Check(Data, 82)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(82, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '車両総重量：後-後　　　
    Private Sub CheckCarAllWeightRR(csvRow As DataRow)
        ' Column 71, item 72, tag 83. Digits, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(71).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 72.ToString
        Dim tagName As String = MsgText(83)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 83) Then
                errorMsg = kodokaNum_Check(Data, 83)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(83, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '車両総重量：合計　
    Private Sub CheckCarAllWeightTotal(csvRow As DataRow)
        ' Column 72, item 73, tag 84. The gross-weight total is checked on its own value with the
        ' same chain, without comparing it to the axle values.
        Dim Data As String = csvRow(72).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 73.ToString
        Dim tagName As String = MsgText(84)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 84) Then
                errorMsg = kodokaNum_Check(Data, 84)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(84, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub


    '車両総重量：前 (1ｔ未満)　
    Private Sub CheckKCarAllWeightF(csvRow As DataRow)
        ' Column 73, item 74, tag 85. Digits, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(73).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 74.ToString
        Dim tagName As String = MsgText(85)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 85) Then
                errorMsg = kodokaNum_Check(Data, 85)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(85, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '   車両総重量：後 (1ｔ未満)
    Private Sub CheckKCarAllWeightR(csvRow As DataRow)
        ' Column 74, item 75, tag 86. Digits, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(74).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 75.ToString
        Dim tagName As String = MsgText(86)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 86) Then
                errorMsg = kodokaNum_Check(Data, 86)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(86, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '車両総重量：合計(1ｔ未満)　
    Private Sub CheckKCarAllWeightTotal(csvRow As DataRow)
        ' Column 75, item 76, tag 87. Digits, limit 6, range, multiple of 5.
        Dim Data As String = csvRow(75).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 76.ToString
        Dim tagName As String = MsgText(87)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 87) Then
                errorMsg = kodokaNum_Check(Data, 87)
                If (String.IsNullOrEmpty(errorMsg)) Then
                    errorMsg = rounding(87, Data)
                End If
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If
    End Sub

    '　共有限度：前　
    Private Sub CheckKyoyogendoF(csvRow As DataRow)
        ' Column 76, item 77, tag 88. Digits, limit 6 and range only. Tags 88–94 are in no
        ' rounding group, so there is no step rule and failures use W102D.
        Dim Data As String = csvRow(76).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 77.ToString
        Dim tagName As String = MsgText(88)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 88) Then
                errorMsg = kodokaNum_Check(Data, 88)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If
    End Sub

    '共有限度：前-前　
    Private Sub CheckKyoyogendoFF(csvRow As DataRow)
        ' Column 77, item 78, tag 89. Digits, limit 6, range only.
        Dim Data As String = csvRow(77).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 78.ToString
        Dim tagName As String = MsgText(89)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 89) Then
                errorMsg = kodokaNum_Check(Data, 89)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If
    End Sub

    '共有限度：前-後
    Private Sub CheckKyoyogendoFR(csvRow As DataRow)
        ' Column 78, item 79, tag 90. Digits, limit 6, range only.
        Dim Data As String = csvRow(78).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 79.ToString
        Dim tagName As String = MsgText(90)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 90) Then
                errorMsg = kodokaNum_Check(Data, 90)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '　共有限度：後
    Private Sub CheckKyoyogendoR(csvRow As DataRow)
        ' Column 79, item 80, tag 91. Digits, limit 6, range only.
        Dim Data As String = csvRow(79).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 80.ToString
        Dim tagName As String = MsgText(91)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 91) Then
                errorMsg = kodokaNum_Check(Data, 91)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '　共有限度：後-前
    Private Sub CheckKyoyogendoRF(csvRow As DataRow)
        ' Column 80, item 81, tag 92. Digits, limit 6, range only.
        Dim Data As String = csvRow(80).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 81.ToString
        Dim tagName As String = MsgText(92)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 92) Then
                errorMsg = kodokaNum_Check(Data, 92)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '　共有限度：後-後
    Private Sub CheckKyoyogendoRR(csvRow As DataRow)
        ' Column 81, item 82, tag 93. Digits, limit 6, range only.
        Dim Data As String = csvRow(81).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 82.ToString
        Dim tagName As String = MsgText(93)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 93) Then
                errorMsg = kodokaNum_Check(Data, 93)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '　共有限度：合計
    Private Sub CheckKyoyogendoTotal(csvRow As DataRow)
        ' Column 82, item 83, tag 94. Digits, limit 6, range only; it is not compared with the
        ' other load-limit columns.
        Dim Data As String = csvRow(82).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 83.ToString
        Dim tagName As String = MsgText(94)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 94) Then
                errorMsg = kodokaNum_Check(Data, 94)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    'タイヤサイズ：前-前
    Private Sub CheckTireSizeFF(csvRow As DataRow)
        ' Column 83, item 84. Empty is skipped here, and there is no banned-character check. The
        ' value must fit 25 under alphaNumericTireSize, and a failure lists the allowed characters
        ' through W606L.
        Dim Data As String = csvRow(83).ToString
        Dim ByteDigits As Integer = 25
        Dim tagNumber As String = 84.ToString
        Dim tagName As String = MsgText(95)
        If Not (String.IsNullOrEmpty(Data)) Then
            byteCheck(Data, tagNumber, tagName, ByteDigits, alphaNumericTireSize)
        End If
    End Sub
    '荷重指数：前-前
    Private Sub CheckLoadIndexFF(csvRow As DataRow)
        ' Column 84, item 85, tag 96. At most 3 digits, then the tag's range.
        Dim Data As String = csvRow(84).ToString
        Dim ByteDigits As Integer = 3
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 85.ToString
        Dim tagName As String = MsgText(96)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 96) Then
                errorMsg = kodokaNum_Check(Data, 96)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '速度記号：前-前
    Private Sub CheckSpeedMarkFF(csvRow As DataRow)
        ' Column 85, item 86. Banned characters, then at most 2 letters or digits with no range
        ' check; a failure reads "半角英数字2".
        Dim Data As String = csvRow(85).ToString
        Dim ByteDigits As Integer = 2
        Dim tagNumber As String = 86.ToString
        Dim tagName As String = MsgText(97)
        If banCheck(Data, tagNumber, tagName) Then
            byteCheck(Data, tagNumber, tagName, ByteDigits, alphaNumeric)
        End If

    End Sub
    'タイヤサイズ：前-後
    Private Sub CheckTireSizeFR(csvRow As DataRow)
        ' Column 86, item 87. Tyre size with the same pattern and limit 25 as column 83.
        Dim Data As String = csvRow(86).ToString
        Dim ByteDigits As Integer = 25
        Dim tagNumber As String = 87.ToString
        Dim tagName As String = MsgText(98)
        If Not (String.IsNullOrEmpty(Data)) Then
            byteCheck(Data, tagNumber, tagName, ByteDigits, alphaNumericTireSize)
        End If
    End Sub
    '荷重指数：前-後　
    Private Sub CheckLoadIndexFR(csvRow As DataRow)
        ' Column 87, item 88, tag 99. At most 3 digits, then range.
        Dim Data As String = csvRow(87).ToString
        Dim ByteDigits As Integer = 3
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 88.ToString
        Dim tagName As String = MsgText(99)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 99) Then
                errorMsg = kodokaNum_Check(Data, 99)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub
    '速度記号：前-後　
    Private Sub CheckSpeedMarkFR(csvRow As DataRow)
        ' Column 88, item 89. At most 2 letters or digits after the banned-character check.
        Dim Data As String = csvRow(88).ToString
        Dim ByteDigits As Integer = 2
        Dim tagNumber As String = 89.ToString
        Dim tagName As String = MsgText(100)
        If banCheck(Data, tagNumber, tagName) Then
            byteCheck(Data, tagNumber, tagName, ByteDigits, alphaNumeric)
        End If

    End Sub
    'タイヤサイズ：後-前　
    Private Sub CheckTireSizeRF(csvRow As DataRow)
        ' Column 89, item 90. Tyre size, pattern and limit 25 as above.
        Dim Data As String = csvRow(89).ToString
        Dim ByteDigits As Integer = 25
        Dim tagNumber As String = 90.ToString
        Dim tagName As String = MsgText(101)
        If Not (String.IsNullOrEmpty(Data)) Then
            byteCheck(Data, tagNumber, tagName, ByteDigits, alphaNumericTireSize)
        End If
    End Sub
    '荷重指数：後-前　
    Private Sub CheckLoadIndexRF(csvRow As DataRow)
        ' Column 90, item 91, tag 102. At most 3 digits, then range.
        Dim Data As String = csvRow(90).ToString
        Dim ByteDigits As Integer = 3
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 91.ToString
        Dim tagName As String = MsgText(102)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 102) Then
                errorMsg = kodokaNum_Check(Data, 102)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '速度記号：後-前
    Private Sub CheckSpeedMarkRF(csvRow As DataRow)
        ' Column 91, item 92. At most 2 letters or digits after the banned-character check.
        Dim Data As String = csvRow(91).ToString
        Dim ByteDigits As Integer = 2
        Dim tagNumber As String = 92.ToString
        Dim tagName As String = MsgText(103)
        If banCheck(Data, tagNumber, tagName) Then
            byteCheck(Data, tagNumber, tagName, ByteDigits, alphaNumeric)
        End If

    End Sub
    'タイヤサイズ：後-後　
    Private Sub CheckTireSizeRR(csvRow As DataRow)
        ' Column 92, item 93. Tyre size, pattern and limit 25 as above.
        Dim Data As String = csvRow(92).ToString
        Dim ByteDigits As Integer = 25
        Dim tagNumber As String = 93.ToString
        Dim tagName As String = MsgText(104)
        If Not (String.IsNullOrEmpty(Data)) Then
            byteCheck(Data, tagNumber, tagName, ByteDigits, alphaNumericTireSize)
        End If
    End Sub
    '荷重指数：後-後
    Private Sub CheckLoadIndexRR(csvRow As DataRow)
        ' Column 93, item 94, tag 105. At most 3 digits, then range.
        Dim Data As String = csvRow(93).ToString
        Dim ByteDigits As Integer = 3
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 94.ToString
        Dim tagName As String = MsgText(105)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 105) Then
                errorMsg = kodokaNum_Check(Data, 105)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub
    '速度記号：後-後
    Private Sub CheckSpeedMarkRR(csvRow As DataRow)
        ' Column 94, item 95. At most 2 letters or digits after the banned-character check.
        Dim Data As String = csvRow(94).ToString
        Dim ByteDigits As Integer = 2
        Dim tagNumber As String = 95.ToString
        Dim tagName As String = MsgText(106)
        If banCheck(Data, tagNumber, tagName) Then

            byteCheck(Data, tagNumber, tagName, ByteDigits, alphaNumeric)
        End If

    End Sub

    'タイヤ推奨内圧：前-前
    Private Sub CheckTireSuishoFF(csvRow As DataRow)
        ' Column 95, item 96, tag 107. Digits only, limit 6, range only; no decimal point is
        ' accepted by the numeric pattern.
        Dim Data As String = csvRow(95).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 96.ToString
        Dim tagName As String = MsgText(107)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then

            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 107) Then
                errorMsg = kodokaNum_Check(Data, 107)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    'タイヤ推奨内圧：前-後
    Private Sub CheckTireSuishoFR(csvRow As DataRow)
        ' Column 96, item 97, tag 108. Digits, limit 6, range.
        Dim Data As String = csvRow(96).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 97.ToString
        Dim tagName As String = MsgText(108)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 108) Then
                errorMsg = kodokaNum_Check(Data, 108)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    'タイヤ推奨内圧：後-前
    Private Sub CheckTireSuishoRF(csvRow As DataRow)
        ' Column 97, item 98, tag 109. Digits, limit 6, range.
        Dim Data As String = csvRow(97).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 98.ToString
        Dim tagName As String = MsgText(109)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 109) Then
                errorMsg = kodokaNum_Check(Data, 109)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    'タイヤ推奨内圧：後-後
    Private Sub CheckTireSuishoRR(csvRow As DataRow)
        ' Column 98, item 99, tag 110. Digits, limit 6, range.
        Dim Data As String = csvRow(98).ToString
        Dim ByteDigits As Integer = 6
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 99.ToString
        Dim tagName As String = MsgText(110)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 110) Then
                errorMsg = kodokaNum_Check(Data, 110)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '車体の塗色
    Private Sub CheckCarColor(csvRow As DataRow)
        ' Column 99, item 100. The colour name must be a CarColor master value; a failure gives
        ' W609L listing the ten accepted colours.
        Dim Data As String = csvRow(99).ToString

        Dim tagNumber As String = 100.ToString
        Dim tagName As String = MsgText(115)
        Dim strKbn As String = InitPreEntryMasterKbn.CarColor

        If Not String.IsNullOrEmpty(Data) Then
            valueExistenceCheck(Data, tagNumber, tagName, strKbn, "車体の塗色")
        End If

    End Sub

    '最大安定性傾斜角左
    Private Sub CheckMaxAnteikeishakakuLeft(csvRow As DataRow)
        ' Column 100, item 101, tag 116. At most 2 digits, then range.
        Dim Data As String = csvRow(100).ToString
        Dim ByteDigits As Integer = 2
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 101.ToString
        Dim tagName As String = MsgText(116)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 116) Then
                errorMsg = kodokaNum_Check(Data, 116)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub
    '最大安定性傾斜角右
    Private Sub CheckMaxAnteikeishakakuRight(csvRow As DataRow)
        ' Column 101, item 102, tag 117. At most 2 digits, then range; it is not compared with the
        ' left angle.
        Dim Data As String = csvRow(101).ToString
        Dim ByteDigits As Integer = 2
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 102.ToString
        Dim tagName As String = MsgText(117)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 117) Then
                errorMsg = kodokaNum_Check(Data, 117)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '最大安定性傾斜角基準値
    Private Sub CheckMaxAnteikeishakakuKijun(csvRow As DataRow)
        ' Column 102, item 103. The value must be in the MaxAnteikeishakakuKijun master; a failure
        ' lists 35, 30 and 25.
        Dim Data As String = csvRow(102).ToString


        Dim tagNumber As String = 103.ToString
        Dim tagName As String = MsgText(118)
        Dim strKbn As String = InitPreEntryMasterKbn.MaxAnteikeishakakuKijun


        If Not String.IsNullOrEmpty(Data) Then

            valueExistenceCheck(Data, tagNumber, tagName, strKbn, "最大安定傾斜角基準値")
        End If

    End Sub

    '前軸荷重割合基準値
    Private Sub CheckFKajuwariaikijun(csvRow As DataRow)
        ' Column 103, item 104. The value must be in the FKajuwariaikijun master; a failure lists
        ' 20 and 18.
        Dim Data As String = csvRow(103).ToString

        Dim tagNumber As String = 104.ToString
        Dim tagName As String = MsgText(120)
        Dim strKbn As String = InitPreEntryMasterKbn.FKajuwariaikijun


        If Not String.IsNullOrEmpty(Data) Then
            valueExistenceCheck(Data, tagNumber, tagName, strKbn, "前軸荷重割合基準値")
        End If

    End Sub

    '消音器・原動機等の改造
    Private Sub CheckShoonki(csvRow As DataRow)
        ' Column 104, item 105. The value must be in the Shoonki master; a failure lists 有 and 無.
        Dim Data As String = csvRow(104).ToString


        Dim tagNumber As String = 105.ToString
        Dim tagName As String = MsgText(121)
        Dim strKbn As String = InitPreEntryMasterKbn.Shoonki


        If Not String.IsNullOrEmpty(Data) Then
            valueExistenceCheck(Data, tagNumber, tagName, strKbn, "消音器・原動機等の改造")
        End If

    End Sub

    '燃料あるいは必要とする電力用のタンクの数
    Private Sub CheckNenryoTanksu(csvRow As DataRow)
        ' Column 105, item 106, tag 122. Must be exactly one digit through byteCheckEquals, then
        ' inside the range. It is not compared with how many of the tank columns 106–109 are
        ' filled.
        Dim Data As String = csvRow(105).ToString
        Dim ByteDigits As Integer = 1
        Dim tagNumber As String = 106.ToString
        Dim tagName As String = MsgText(122)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheckEquals(Data, tagNumber, tagName, ByteDigits, numeric, 122) Then
                errorMsg = kodokaNum_Check(Data, 122)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub
    '燃料あるいは必要とする電力用のタンク：一のタンク
    Private Sub CheckNenryoTank1(csvRow As DataRow)
        ' Column 106, item 107, tag 123. At most 3 digits, then range.
        Dim Data As String = csvRow(106).ToString
        Dim ByteDigits As Integer = 3
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 107.ToString
        Dim tagName As String = MsgText(123)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 123) Then
                errorMsg = kodokaNum_Check(Data, 123)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '燃料あるいは必要とする電力用のタンク：他のタンク(二つ目)
    Private Sub CheckNenryoTank2(csvRow As DataRow)
        ' Column 107, item 108, tag 124. At most 3 digits, then range.
        Dim Data As String = csvRow(107).ToString
        Dim ByteDigits As Integer = 3
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 108.ToString
        Dim tagName As String = MsgText(124)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 124) Then
                errorMsg = kodokaNum_Check(Data, 124)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub
    '燃料あるいは必要とする電力用のタンク：他のタンク(三つ目)
    Private Sub CheckNenryoTank3(csvRow As DataRow)
        ' Column 108, item 109, tag 125. At most 3 digits, then range.
        Dim Data As String = csvRow(108).ToString
        Dim ByteDigits As Integer = 3
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 109.ToString
        Dim tagName As String = MsgText(125)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 125) Then
                errorMsg = kodokaNum_Check(Data, 125)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If


    End Sub

    '燃料あるいは必要とする電力用のタンク：他のタンク(四つ目)
    Private Sub CheckNenryoTank4(csvRow As DataRow)
        ' Column 109, item 110, tag 126. At most 3 digits, then range.
        Dim Data As String = csvRow(109).ToString
        Dim ByteDigits As Integer = 3
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 110.ToString
        Dim tagName As String = MsgText(126)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 126) Then
                errorMsg = kodokaNum_Check(Data, 126)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub

    '仮ナンバー有効期限
    Private Sub CheckYukokigen(csvRow As DataRow)
        ' Column 110, item 111. Looked up as a code in the Yukokigen master, not parsed as a date;
        ' an unknown value falls to W610L.
        Dim Data As String = csvRow(110).ToString
        Dim tagNumber As String = 111.ToString
        Dim tagName As String = MsgText(127)
        Dim error_itemName As String = MsgText(127)
        Dim strKbn As String = InitPreEntryMasterKbn.Yukokigen


        If Not String.IsNullOrEmpty(Data) Then

            existenceCheck(Data, tagNumber, tagName, strKbn, "有効期限")
        End If

    End Sub

    '輸出許可条件における車両重量：　的属車
    Private Sub CheckCapacityChild(csvRow As DataRow)
        ' Column 111, item 112, tag 129, the last column checked. At most 3 digits, then range.
        Dim Data As String = csvRow(111).ToString
        Dim ByteDigits As Integer = 3
        Dim outByte As Integer = LenB(Data)
        Dim tagNumber As String = 112.ToString
        Dim tagName As String = MsgText(129)
        Dim errorMsg As String
        If banCheck(Data, tagNumber, tagName) Then
            If byteCheck(Data, tagNumber, tagName, ByteDigits, numeric, 129) Then
                errorMsg = kodokaNum_Check(Data, 129)
                If Not (String.IsNullOrEmpty(errorMsg)) Then
                    errors.Add(ErrStrConcat(tagNumber, tagName, errorMsg, Data))
                End If
            End If
        End If

    End Sub


End Class
