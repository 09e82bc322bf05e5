''' <summary>
''' 画面間で共有する項目（編集モード・一覧データ・項目名・入力範囲）
''' </summary>
Public Module modCommon

    ''' <summary>
    ''' 一覧データの列名
    ''' </summary>
    Public Class ColumnName
        ''' <summary>
        ''' Set once in the constructor. Callers read the column name through DataName.
        ''' </summary>
        Public ReadOnly DataName As String

        Public Sub New(ByVal name As String)
            DataName = name
        End Sub
    End Class

    ''' <summary>
    ''' 牽引車・被牽引車の区分（rdoKeninShu1/2）
    ''' </summary>
    Public Enum KeninShu As Integer
        ''' <summary>
        ''' The values start at 1, so 0 is not a member.
        ''' </summary>
        NRTaikyaku = 1 '牽引車
        Kensya = 2 '被牽引車
    End Enum

    ''' <summary>
    ''' Module-level instances shared by every form, each holding a column name of the list table.
    ''' </summary>
    Public ReadOnly KanriNo As New ColumnName("strKanriNo")
    Public ReadOnly LastUpdateYmd As New ColumnName("strLastUpdateYmd")
    Public ReadOnly ShadaiNo As New ColumnName("strShadaiNo")
    Public ReadOnly Shamei As New ColumnName("strShamei")
    Public ReadOnly Katashiki As New ColumnName("strKatashiki")
    Public ReadOnly SortKanriNo As New ColumnName("strSortKanriNo")
    Public ReadOnly FullPath As New ColumnName("strFullPath")
    Public ReadOnly KeninType As New ColumnName("strKeninType")
    Public ReadOnly MoushiokuriUmu As New ColumnName("strMoushiokuriUmu")

    ''' <summary>
    ''' 編集モード（EnumItem.EditMode：0 新規、1 変更、2 引用）
    ''' </summary>
    Public editMode As Integer

    ''' <summary>
    ''' 新規検査等届出書：一覧データと編集中の行
    ''' </summary>
    Public dtInitPreEntry As DataTable
    ''' <summary>
    ''' Shared state that any form can replace. A form reading it sees whatever row was stored last.
    ''' </summary>
    Public drInitPreEntryRowData As DataRow

    ''' <summary>
    ''' 牽引車・被牽引車：一覧データと編集中の行
    ''' </summary>
    Public dtKeninReq As DataTable
    Public drKeninReqRowData As DataRow

    ''' <summary>
    ''' csv読込：エラーログのパス、行数不一致時の行数、読込んだ行
    ''' </summary>
    Public csvErrLogPath As String = String.Empty
    ''' <summary>
    ''' Starts empty and is held as a string, not a number.
    ''' </summary>
    Public fileColumnsLength As String = String.Empty
    Public csvRowData As DataRow

    ''' <summary>
    ''' 項目名（EnumItem.dtRowItem の順）
    ''' </summary>
    Public ReadOnly MsgText() As String = {
        "管理番号", "最終更新日時", "車台番号", "車名", "型式",
        "入力区分", "前軸数", "後軸数", "管理番号", "諸元確認者の氏名又は名称", "所在地", "電話番号",
        "車名コード", "車名", "職権打刻", "車台番号", "車台番号", "型式の種類", "型式", "種別", "用途",
        "車体の形状コード", "車体の形状", "原動機型式コード", "原動機型式", "原動機型式コード",
        "総排気量又は定格出力", "総排気量単位", "燃料の種類コード", "燃料の種類",
        "全長", "トレーラ全長", "全幅", "全高",
        "荷台内法長さ", "荷台内法幅", "荷台内法高さ", "荷台内法長さ（括弧書き）", "荷台内法幅（括弧書き）", "荷台内法高さ（括弧書き）",
        "ホイールベース：前輪1-2軸間", "ホイールベース", "ホイールベース：後輪1-2軸間", "ホイールベース：後輪2-3軸間",
        "ホイールベース（合計）", "計算上ホイールベース",
        "リヤ・オーバーハング", "リヤ・オーバーハング〔荷台内側〕", "リヤ・オーバーハング限度", "リヤ・オーバーハング判定",
        "オフセット", "オフセット（括弧書き）", "計算上オフセット", "計算上オフセット（括弧書き）",
        "車両重量：前", "車両重量：前-前", "車両重量：前-後", "車両重量：後", "車両重量：後-前", "車両重量：後-後", "車両重量：合計",
        "前２軸車の補正値：前", "前２軸車の補正値：後", "前２軸車の補正値：合計",
        "乗車定員", "乗車定員（括弧書き）",
        "乗車定員重量：前", "乗車定員重量：後", "乗車定員重量：合計",
        "乗車定員重量（括弧書き）：前", "乗車定員重量（括弧書き）：後", "乗車定員重量（括弧書き）：合計",
        "最大積載量：前", "最大積載量：後", "最大積載量：合計",
        "最大積載量（括弧書き）：前", "最大積載量（括弧書き）：後", "最大積載量（括弧書き）：合計",
        "車両総重量：前", "車両総重量：前-前", "車両総重量：前-後", "車両総重量：後", "車両総重量：後-前", "車両総重量：後-後", "車両総重量：合計",
        "車両総重量（括弧書き）：前", "車両総重量（括弧書き）：後", "車両総重量（括弧書き）：合計",
        "許容軸重限度：前", "許容軸重限度：前-前", "許容軸重限度：前-後", "許容軸重限度：後", "許容軸重限度：後-前", "許容軸重限度：後-後", "許容軸重限度：合計",
        "タイヤサイズ：前-前", "ロードインデックス：前-前", "速度記号：前-前",
        "タイヤサイズ：前-後", "ロードインデックス：前-後", "速度記号：前-後",
        "タイヤサイズ：後-前", "ロードインデックス：後-前", "速度記号：後-前",
        "タイヤサイズ：後-後", "ロードインデックス：後-後", "速度記号：後-後",
        "タイヤ推奨荷重：前-前", "タイヤ推奨荷重：前-後", "タイヤ推奨荷重：後-前", "タイヤ推奨荷重：後-後",
        "タイヤ負荷率：前-前", "タイヤ負荷率：前-後", "タイヤ負荷率：後-前", "タイヤ負荷率：後-後",
        "車体の塗色", "最大安定傾斜角度：左", "最大安定傾斜角度：右", "最大安定傾斜角度基準値",
        "前輪荷重割合", "前輪荷重割合基準値", "消音器・原動機等の改造",
        "燃料タンクの数", "燃料タンク：一のタンク", "燃料タンク：二つ目のタンク", "燃料タンク：三つ目のタンク", "燃料タンク：四つ目のタンク",
        "有効期限", "総排気量又は定格出力（定格）", "乗車定員（小人）", "自由入力", "整列用管理番号", "ファイルパス"}

    ''' <summary>
    ''' 項目名（EnumItem.dtRowItem2 の順）
    ''' </summary>
    Public ReadOnly MsgText2() As String = MakeMsgText2()

    ''' <summary>
    ''' 項目名（EnumItem.CsvRowItem の順、dtRowItem の同名項目の名称）
    ''' </summary>
    Public ReadOnly MsgTextCsv() As String = MakeMsgTextCsv()

    ''' <summary>
    ''' 入力範囲（EnumItem.dtRowItem の順）：桁数・小数桁・符号・刻みから決まる範囲
    ''' </summary>
    Public ReadOnly rangeFrom() As String = MakeRange(False)
    ''' <summary>
    ''' Both arrays are built once when the module is first used. Entries that MakeRange does not
    ''' set stay Nothing.
    ''' </summary>
    Public ReadOnly rangeTo() As String = MakeRange(True)

    ''' <summary>
    ''' 入力範囲（EnumItem.dtRowItem2 の順）：車名コード1～14
    ''' </summary>
    Public ReadOnly rangeFrom2(EnumItem.dtRowItem2.FullPath) As String
    ''' <summary>
    ''' rangeFrom2 is only sized to FullPath + 1 entries and gets no values here. rangeTo2 gets its
    ''' entries from MakeRange2.
    ''' </summary>
    Public ReadOnly rangeTo2() As String = MakeRange2()

    ''' <summary>
    ''' The list is 8 fixed names, then 14 × 7 vehicle names, then 3, for 109 in all. Vehicle 1's
    ''' 車名コード1 is at index 8. ER340RP's headings depend on each vehicle name ending in its vehicle
    ''' number.
    ''' </summary>
    Private Function MakeMsgText2() As String()
        Dim names As New List(Of String) From {"管理番号", "最終更新日時", "車台番号", "牽引車・被牽引車", "申し送り有無", "牽引車・被牽引車", "車台番号", "管理番号"}
        For i As Integer = 1 To 14
            names.AddRange({"車名コード" & i, "車名" & i, "型式の種類" & i, "職権打刻" & i, "シリアル番号" & i, "職権打刻番号" & i, "NR有無" & i})
        Next
        names.AddRange({"申し送り", "整列用管理番号", "ファイルパス"})
        Return names.ToArray()
    End Function

    ''' <summary>
    ''' Matches each CsvRowItem member to the dtRowItem member of the same name and takes that
    ''' MsgText entry. GetValues yields members in value order. If a name has no dtRowItem
    ''' counterpart, Enum.Parse throws while the module initializes.
    ''' </summary>
    Private Function MakeMsgTextCsv() As String()
        Dim names As New List(Of String)
        For Each item As EnumItem.CsvRowItem In [Enum].GetValues(GetType(EnumItem.CsvRowItem))
            names.Add(MsgText(CInt([Enum].Parse(GetType(EnumItem.dtRowItem), item.ToString()))))
        Next
        Return names.ToArray()
    End Function

    ''' <summary>
    ''' 範囲：バイト数 digits、小数桁 decimals、符号あり signed、刻み stepValue
    ''' 上限は桁いっぱいの数（刻みの倍数に切捨て）、符号ありの下限は "-" を除いた桁の負数
    ''' </summary>
    Private Sub SetRange(ByVal ranges() As String, ByVal isTo As Boolean, ByVal digits As Integer, ByVal decimals As Integer,
                         ByVal signed As Boolean, ByVal stepValue As Integer, ByVal ParamArray tags() As Integer)
        ' digits counts bytes, including the decimal point when decimals > 0. For example, 6 bytes
        ' with 2 decimals leave 3 integer digits, so upper = 1000 - 0.01 = 999.99.
        Dim intDigits As Integer = If(decimals > 0, digits - decimals - 1, digits)
        Dim upper As Decimal = CDec(10 ^ intDigits) - CDec(10 ^ -decimals)
        ' A signed value gives up one digit to "-". For 6 bytes with 3 decimals, intDigits is 2,
        ' so upper = 99.999 and lower = -(10 - 0.001) = -9.999. Unsigned values start at 0.
        Dim lower As Decimal = If(signed, -(CDec(10 ^ (intDigits - 1)) - CDec(10 ^ -decimals)), 0D)
        ' Both limits are cut to a multiple of the step, toward zero. With 5 digits signed and
        ' step 5, upper 99999 becomes 99995. lower is -9999; VB Mod keeps the dividend's sign,
        ' giving -4, so lower becomes -9995.
        If stepValue > 1 Then upper -= upper Mod stepValue : lower -= lower Mod stepValue
        For Each tag As Integer In tags
            ' Each listed tag gets the same limit as a Decimal string, such as "999.99" or
            ' "-9995".
            ranges(tag) = If(isTo, upper, lower).ToString()
        Next
    End Sub

    Private Function MakeRange(ByVal isTo As Boolean) As String()
        ' The array has FullPath + 1 entries, and the tag numbers are positions in MsgText. For
        ' example, 26 is 総排気量又は定格出力, which with 6 bytes and 2 decimals gets the range 0 to 999.99.
        Dim ranges(EnumItem.dtRowItem.FullPath) As String
        If isTo Then
            ' Positions 5, 6 and 7 (入力区分, 前軸数, 後軸数) get fixed small ranges instead of ones derived
            ' from byte counts.
            ranges(5) = "3" : ranges(6) = "2" : ranges(7) = "3"
        Else
            ranges(5) = "1" : ranges(6) = "0" : ranges(7) = "1"
        End If
        SetRange(ranges, isTo, 3, 0, False, 1, 12, 21, 64, 65, 96, 99, 102, 105, 123, 124, 125, 126, 129)
        SetRange(ranges, isTo, 6, 2, False, 1, 26)
        SetRange(ranges, isTo, 6, 3, False, 1, 30, 31, 34, 37, 40, 41, 42, 43, 44, 45)
        SetRange(ranges, isTo, 5, 3, False, 1, 32, 33, 35, 36, 38, 39, 46, 47)
        SetRange(ranges, isTo, 6, 3, True, 1, 50, 51, 52, 53)
        SetRange(ranges, isTo, 5, 0, False, 10, 54, 55, 56, 57, 58, 59, 60, 74, 77)
        SetRange(ranges, isTo, 5, 0, True, 5, 61, 66, 67, 69, 70)
        SetRange(ranges, isTo, 4, 0, False, 5, 68, 71)
        SetRange(ranges, isTo, 6, 0, True, 5, 72, 73, 75, 76)
        SetRange(ranges, isTo, 6, 0, False, 5, 78, 79, 80, 81, 82, 83, 84, 85, 86, 87)
        SetRange(ranges, isTo, 6, 0, False, 1, 88, 89, 90, 91, 92, 93, 94, 107, 108, 109, 110)
        SetRange(ranges, isTo, 2, 0, False, 1, 116, 117)
        SetRange(ranges, isTo, 1, 0, False, 1, 122)
        Return ranges
    End Function

    Private Function MakeRange2() As String()
        Dim ranges(EnumItem.dtRowItem2.FullPath) As String
        ' A stride of 7 lands on each vehicle's 車名コード as long as one vehicle has 7 items, as
        ' MakeMsgText2 builds them. That yields 14 entries of "999".
        For tag As Integer = EnumItem.dtRowItem2.ShameiCd1 To EnumItem.dtRowItem2.ShameiCd14 Step 7
            ranges(tag) = "999"
        Next
        Return ranges
    End Function

End Module
