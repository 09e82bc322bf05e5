''' <summary>
''' マスタ区分の定数
''' </summary>
Public Class InitPreEntryMasterKbn
    ''' <summary>
    ''' 前軸数
    ''' </summary>
    Public Shared ReadOnly Zenjikusu As String = "101"
    ''' <summary>
    ''' 後軸数
    ''' </summary>
    Public Shared ReadOnly Kojikusu As String = "102"
    ''' <summary>
    ''' 総排気量　単位
    ''' </summary>
    Public Shared ReadOnly Tani As String = "103"
    ''' <summary>
    ''' 車名
    ''' </summary>
    Public Shared ReadOnly Shamei As String = "104"
    ''' <summary>
    ''' 職権打刻
    ''' </summary>
    Public Shared ReadOnly ShokkenDakoku As String = "105"
    ''' <summary>
    ''' 自動車の種別
    ''' </summary>
    Public Shared ReadOnly Shubetsu As String = "106"
    ''' <summary>
    ''' 車体の形状
    ''' </summary>
    Public Shared ReadOnly ShataiKeijo As String = "107"
    ''' <summary>
    ''' 燃料の種類
    ''' </summary>
    Public Shared ReadOnly NenryoShurui As String = "108"
    ''' <summary>
    ''' 用途
    ''' </summary>
    Public Shared ReadOnly Yoto As String = "109"
    ''' <summary>
    ''' 型式
    ''' </summary>
    Public Shared ReadOnly Katashiki As String = "110"

    ''' <summary>
    ''' 車体の塗色
    ''' </summary>
    Public Shared ReadOnly CarColor As String = "111"

    ''' <summary>
    ''' リヤ・オーバーハング
    ''' </summary>
    Public Shared ReadOnly RiyaOverHang As String = "201"
    ''' <summary>
    ''' 前軸荷重割合基準値
    ''' </summary>
    Public Shared ReadOnly FKajuwariaikijun As String = "202"   '20250120

    ''' <summary>
    ''' 最大安定傾斜角基準値
    ''' </summary>
    Public Shared ReadOnly MaxAnteikeishakakuKijun As String = "203"   '20250120
    ''' <summary>
    ''' 消音器・原動機等の改造
    ''' </summary>
    Public Shared ReadOnly Shoonki As String = "204"   '20250120
    ''' <summary>
    ''' 有効期限
    ''' </summary>
    Public Shared ReadOnly Yukokigen As String = "205"   '20250120
    ''' <summary>
    ''' NR有無
    ''' </summary>
    Public Shared ReadOnly NRUmu As String = "206"   '20250120

End Class
