''' <summary>
''' Holds the column positions and field widths used by the Excel bulk import and by the two entry
''' screens' tables. CsvRowItem numbers the import columns from 0, and byteDigits gives a value for
''' each of those same names, in the same order. dtRowItem and dtRowItem2 number the columns of the
''' two screens' tables, with list columns 0–4 followed by input columns. Most members take their
''' value from their position, so inserting one moves every later value. The same name can carry
''' different numbers in different enums, so values should not be passed between them.
''' </summary>
Public Class EnumItem

    ''' <summary>
    ''' エクセル一括入力のExcel列方向アイテム
    ''' </summary>
    Public Enum CsvRowItem As Integer
        ''' <summary>
        ''' Only the first member is set, and each later one is one higher. So Name = 3, Wheelbase =
        ''' 33 and CapacityChild = 111, which gives 112 columns in this order.
        ''' </summary>
        NyuryokuCd = 0
        Zenjikusu
        Kojikusu
        Name
        ''' <summary>
        ''' Here Name is followed by Tel and then Address, while dtRowItem puts Address before Tel.
        ''' Tel is 4 here but 11 in dtRowItem.
        ''' </summary>
        Tel
        Address
        ShameiCd
        Shamei
        ShadaiNoCd
        ShadaiNo
        KatashikiCd
        Katashiki
        Shubetsu
        Yoto
        ShataiKeijoCd
        ShataiKeijo
        GendokiKatashikiCd
        GendokiKatashiki
        Sohaikiryo
        Tani
        NenryoShuruiCd
        NenryoShurui
        Zencho
        TrailerZencho
        Zempuku
        Zenko
        NidaiL
        NidaiW
        NidaiH
        KnidaiL
        KnidaiW
        KnidaiH
        Wheelbase_F1_2
        Wheelbase
        Wheelbase_R1_2
        Wheelbase_R2_3
        CalWheelbase
        RiyaOverHang
        RiyaOverHang_Nidai
        OverHangJudg
        Offset
        Koffset
        CalOffset
        KCalOffset
        CarWeightF
        CarWeightFF
        CarWeightFR
        CarWeightR
        CarWeightRF
        CarWeightRR
        CarWeightTotal
        F2HoseiF
        Capacity
        KCapacity
        CapacityF
        CapacityR
        CapacityTotal
        KCapacityF
        KCapacityR
        KCapacityTotal
        MaxLoadingF
        MaxLoadingR
        MaxLoadingTotal
        KMaxLoadingF
        KMaxLoadingR
        KMaxLoadingTotal
        CarAllWeightF
        CarAllWeightFF
        CarAllWeightFR
        CarAllWeightR
        CarAllWeightRF
        CarAllWeightRR
        CarAllWeightTotal
        KCarAllWeightF
        KCarAllWeightR
        KCarAllWeightTotal
        KyoyogendoF
        KyoyogendoFF
        KyoyogendoFR
        KyoyogendoR
        KyoyogendoRF
        KyoyogendoRR
        KyoyogendoTotal
        TireSizeFF
        LoadIndexFF
        SpeedMarkFF
        TireSizeFR
        LoadIndexFR
        SpeedMarkFR
        TireSizeRF
        LoadIndexRF
        SpeedMarkRF
        TireSizeRR
        LoadIndexRR
        SpeedMarkRR
        TireSuishoFF
        TireSuishoFR
        TireSuishoRF
        TireSuishoRR
        CarColor
        MaxAnteikeishakakuLeft
        MaxAnteikeishakakuRight
        MaxAnteikeishakakuKijun
        FKajuwariaikijun
        Shoonki
        NenryoTanksu
        NenryoTank1
        NenryoTank2
        NenryoTank3
        NenryoTank4
        Yukokigen
        ''' <summary>
        ''' CapacityChild is the last member, at 111, so a column added after it gets 112 and moves
        ''' no earlier value.
        ''' </summary>
        CapacityChild
    End Enum

    ''' <summary>
    ''' 一覧の列位置(ER110)
    ''' </summary>
    Public Enum ER110List As Integer
        ''' <summary>
        ''' The first five values match dtRowItem's KanriNoView to KatashikiView (0–4). FullPath is
        ''' 5 here, while 5 in dtRowItem is NyuryokuCd.
        ''' </summary>
        KanriNo = 0
        LastUpdateYMDView = 1
        ShadaiNoView = 2
        ShameiView = 3
        KatashikiView = 4
        FullPath = 5 '非表示
    End Enum
    ''' <summary>
    ''' 一覧の列位置(ER140)
    ''' </summary>
    Public Enum ER140List As Integer
        ''' <summary>
        ''' Same layout as ER110List, with KeninTypeView and MoushiokuriView at 3 and 4, the same as
        ''' dtRowItem2's list columns.
        ''' </summary>
        KanriNo = 0
        LastUpdateYMDView = 1
        ShadaiNoView = 2
        KeninTypeView = 3
        MoushiokuriView = 4
        FullPath = 5 '非表示
    End Enum

    ' 修理入力編集モード
    Public Enum EditMode As Integer
        ''' <summary>
        ''' Create = 0, Update = 1 and Quotation = 2. FormTitle likewise keeps three titles (新規, 変更,
        ''' 引用) for each of ER130 and ER150.
        ''' </summary>
        Create
        Update
        Quotation
    End Enum

    ''' <summary>
    ''' Lists the same 112 names in the same order as CsvRowItem, each value being a width for that
    ''' column. Many members share a value (NyuryokuCd, Zenjikusu and Kojikusu are all 1), so
    ''' turning a number back into a name with ToString or Enum.GetName cannot tell which member was
    ''' meant.
    ''' </summary>
    Public Enum byteDigits As Integer
        NyuryokuCd = 1
        Zenjikusu = 1
        Kojikusu = 1
        Name = 40
        Tel = 14
        Address = 60
        ShameiCd = 3
        Shamei = 40
        ShadaiNoCd = 2
        ShadaiNo = 23
        KatashikiCd = 4
        Katashiki = 16
        Shubetsu = 1
        Yoto = 2
        ShataiKeijoCd = 3
        ShataiKeijo = 40
        GendokiKatashikiCd = 2
        GendokiKatashiki = 24
        Sohaikiryo = 6
        Tani = 1
        NenryoShuruiCd = 2
        NenryoShurui = 20
        Zencho = 6
        TrailerZencho = 6  '20240515
        Zempuku = 5
        Zenko = 5
        NidaiL = 6
        NidaiW = 5
        NidaiH = 5
        KnidaiL = 6
        KnidaiW = 5
        KnidaiH = 5
        Wheelbase_F1_2 = 6
        Wheelbase = 6
        Wheelbase_R1_2 = 6
        Wheelbase_R2_3 = 6
        CalWheelbase = 6
        RiyaOverHang = 5
        RiyaOverHang_Nidai = 5
        OverHangJudg = 1
        Offset = 6
        Koffset = 6
        CalOffset = 6
        KCalOffset = 6
        CarWeightF = 5
        CarWeightFF = 5
        CarWeightFR = 5
        CarWeightR = 5
        CarWeightRF = 5
        CarWeightRR = 5
        CarWeightTotal = 5
        F2HoseiF = 5
        Capacity = 3
        KCapacity = 3
        CapacityF = 5
        CapacityR = 5
        CapacityTotal = 4
        KCapacityF = 5
        KCapacityR = 5
        KCapacityTotal = 4
        MaxLoadingF = 6
        MaxLoadingR = 6
        MaxLoadingTotal = 5
        KMaxLoadingF = 6
        KMaxLoadingR = 6
        KMaxLoadingTotal = 5
        CarAllWeightF = 6
        CarAllWeightFF = 6
        CarAllWeightFR = 6
        CarAllWeightR = 6
        CarAllWeightRF = 6
        CarAllWeightRR = 6
        CarAllWeightTotal = 6
        KCarAllWeightF = 6
        KCarAllWeightR = 6
        KCarAllWeightTotal = 6
        KyoyogendoF = 6
        KyoyogendoFF = 6
        KyoyogendoFR = 6
        KyoyogendoR = 6
        KyoyogendoRF = 6
        KyoyogendoRR = 6
        KyoyogendoTotal = 6
        ''' <summary>
        ''' The four tire sizes are 25 wide, the same 25-byte limit InitPreEntryTireSizeMaster
        ''' checks with clsCommon.LenB when it loads tire sizes.
        ''' </summary>
        TireSizeFF = 25
        LoadIndexFF = 3
        SpeedMarkFF = 2
        TireSizeFR = 25
        LoadIndexFR = 3
        SpeedMarkFR = 2
        TireSizeRF = 25
        LoadIndexRF = 3
        SpeedMarkRF = 2
        TireSizeRR = 25
        LoadIndexRR = 3
        SpeedMarkRR = 2
        TireSuishoFF = 6
        TireSuishoFR = 6
        TireSuishoRF = 6
        TireSuishoRR = 6
        CarColor = 2
        MaxAnteikeishakakuLeft = 2
        MaxAnteikeishakakuRight = 2
        MaxAnteikeishakakuKijun = 2
        FKajuwariaikijun = 2
        Shoonki = 2
        NenryoTanksu = 1
        NenryoTank1 = 3
        NenryoTank2 = 3
        NenryoTank3 = 3
        NenryoTank4 = 3
        Yukokigen = 1
        CapacityChild = 3
    End Enum

    ''' <summary>
    ''' Input columns start at 5, right after the five list columns, and count up from there. So
    ''' Zenjikusu = 6, KanriNo = 8, SortKanriNo = 131 and FullPath = 132. This enum also has members
    ''' that CsvRowItem lacks, such as KanriNo, ShadaiNoLbl, Limit, F2HoseiR and TireFukaFF, so
    ''' shared names get different numbers: Zencho is 22 in CsvRowItem and 30 here.
    ''' </summary>
    Public Enum dtRowItem As Integer
        '一覧用
        KanriNoView = 0
        LastUpdateYMDView = 1
        ShadaiNoView = 2
        ShameiView = 3
        KatashikiView = 4

        '入力用
        NyuryokuCd = 5
        Zenjikusu
        Kojikusu
        KanriNo
        Name
        Address
        Tel
        ShameiCd
        Shamei
        ShadaiNoCd
        ShadaiNo
        ShadaiNoLbl
        KatashikiCd
        Katashiki
        Shubetsu
        Yoto
        ShataiKeijoCd
        ShataiKeijo
        GendokiKatashikiCd
        GendokiKatashiki
        GendokiKatashikiCdLbl
        Sohaikiryo
        Tani
        NenryoShuruiCd
        NenryoShurui
        Zencho
        TrailerZencho '20240513
        Zempuku
        Zenko
        NidaiL
        NidaiW
        NidaiH
        KnidaiL
        KnidaiW
        KnidaiH
        Wheelbase_F1_2 '20250211
        Wheelbase
        Wheelbase_R1_2 'Limit項目の「Wheelbase:F1/2」を再掲 20240513
        Wheelbase_R2_3 'Limit項目の「Wheelbase:F1/2」を再掲 20240513
        WheelbaseCal
        CalWheelbase
        RiyaOverHang
        RiyaOverHang_Nidai 'ER110
        Limit
        OverHangJudg
        Offset 'Limit項目の「Offset」を再掲 20240513
        Koffset 'Limit項目の「Offset」を再掲 20240513
        CalOffset
        KCalOffset
        CarWeightF
        CarWeightFF
        CarWeightFR
        CarWeightR
        CarWeightRF
        CarWeightRR
        CarWeightTotal
        F2HoseiF
        F2HoseiR
        F2HoseiTotal
        Capacity
        KCapacity
        CapacityF
        CapacityR
        CapacityTotal
        KCapacityF
        KCapacityR
        KCapacityTotal
        MaxLoadingF
        MaxLoadingR
        MaxLoadingTotal
        KMaxLoadingF
        KMaxLoadingR
        KMaxLoadingTotal
        CarAllWeightF
        CarAllWeightFF
        CarAllWeightFR
        CarAllWeightR
        CarAllWeightRF
        CarAllWeightRR
        CarAllWeightTotal
        KCarAllWeightF
        KCarAllWeightR
        KCarAllWeightTotal
        KyoyogendoF
        KyoyogendoFF
        KyoyogendoFR
        KyoyogendoR
        KyoyogendoRF
        KyoyogendoRR
        KyoyogendoTotal
        TireSizeFF
        LoadIndexFF
        SpeedMarkFF
        TireSizeFR
        LoadIndexFR
        SpeedMarkFR
        TireSizeRF
        LoadIndexRF
        SpeedMarkRF
        TireSizeRR
        LoadIndexRR
        SpeedMarkRR
        TireSuishoFF
        TireSuishoFR
        TireSuishoRF
        TireSuishoRR
        TireFukaFF
        TireFukaFR
        TireFukaRF
        TireFukaRR
        CarColor
        MaxAnteikeishakakuLeft
        MaxAnteikeishakakuRight
        MaxAnteikeishakakuKijun
        FKajuwariai
        FKajuwariaikijun
        Shoonki
        NenryoTanksu
        NenryoTank1
        NenryoTank2
        NenryoTank3
        NenryoTank4
        Yukokigen
        SohaikiryoTeikaku
        CapacityChild '被けん引自動車の車両総重量
        JiyuNyuryoku
        SortKanriNo '整列用管理番号
        '20230907
        FullPath
    End Enum

    ''' <summary>
    ''' After the same 0–4 list columns come KeninTypeCd = 5, ShadaiNo = 6 and KanriNo = 7. Then
    ''' follow fourteen seven-member groups of ShameiCd, Shamei, KatashikiCd, DakokuCd, SerialNo,
    ''' Dakoku and NRUmu. Group n begins at ShameiCd = 1 + 7n, so ShameiCd1 = 8 and NRUmu14 = 105.
    ''' After the groups, Moushiokuri = 106, SortKanriNo = 107 and FullPath = 108.
    ''' </summary>
    Public Enum dtRowItem2 As Integer
        '一覧用
        KanriNoView = 0
        LastUpdateYMDView = 1
        ShadaiNoView = 2
        KeninTypeView = 3
        MoushiokuriView = 4

        '入力用
        KeninTypeCd = 5
        ShadaiNo
        KanriNo
        ''' <summary>
        ''' The 1 + 7n start of each group holds only while every group keeps exactly seven members.
        ''' Adding one inside a group shifts every later group and the three trailing members.
        ''' </summary>
        ShameiCd1
        Shamei1
        KatashikiCd1
        DakokuCd1
        SerialNo1
        Dakoku1
        NRUmu1 'add 20240522
        ShameiCd2
        Shamei2
        KatashikiCd2
        DakokuCd2
        SerialNo2
        Dakoku2
        NRUmu2 'add 20240522
        ShameiCd3
        Shamei3
        KatashikiCd3
        DakokuCd3
        SerialNo3
        Dakoku3
        NRUmu3 'add 20240522
        ShameiCd4
        Shamei4
        KatashikiCd4
        DakokuCd4
        SerialNo4
        Dakoku4
        NRUmu4 'add 20240522
        ShameiCd5
        Shamei5
        KatashikiCd5
        DakokuCd5
        SerialNo5
        Dakoku5
        NRUmu5 'add 20240522
        ShameiCd6
        Shamei6
        KatashikiCd6
        DakokuCd6
        SerialNo6
        Dakoku6
        NRUmu6 'add 20240522
        ShameiCd7
        Shamei7
        KatashikiCd7
        DakokuCd7
        SerialNo7
        Dakoku7
        NRUmu7 'add 20240522
        ShameiCd8
        Shamei8
        KatashikiCd8
        DakokuCd8
        SerialNo8
        Dakoku8
        NRUmu8 'add 20240522
        ShameiCd9
        Shamei9
        KatashikiCd9
        DakokuCd9
        SerialNo9
        Dakoku9
        NRUmu9 'add 20240522
        ShameiCd10
        Shamei10
        KatashikiCd10
        DakokuCd10
        SerialNo10
        Dakoku10
        NRUmu10 'add 20240522
        ShameiCd11
        Shamei11
        KatashikiCd11
        DakokuCd11
        SerialNo11
        Dakoku11
        NRUmu11 'add 20240522
        ShameiCd12
        Shamei12
        KatashikiCd12
        DakokuCd12
        SerialNo12
        Dakoku12
        NRUmu12 'add 20240522
        ShameiCd13
        Shamei13
        KatashikiCd13
        DakokuCd13
        SerialNo13
        Dakoku13
        NRUmu13 'add 20240529
        ShameiCd14
        Shamei14
        KatashikiCd14
        DakokuCd14
        SerialNo14
        Dakoku14
        NRUmu14 'add 20240529
        Moushiokuri
        SortKanriNo '整列用管理番号
        '20230907
        FullPath '非表示
    End Enum

End Class
