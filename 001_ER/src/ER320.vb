''' <summary>
''' 新規検査等届出書（括弧書き用）：ER310 と同じ帳票に帳票名を替えて出力する（自由入力があれば ER331RP を続ける）。
''' </summary>
Public Class ER320
    Inherits ER310

    Public Sub New()
        ChohyoName = clsConst.parenthesesChohyoName
    End Sub

End Class
