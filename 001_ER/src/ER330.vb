''' <summary>
''' 新規検査等届出書（３軸トレーラ用）：ER310 と同じ帳票に帳票名を替えて出力する（自由入力があれば ER331RP を続ける）。
''' </summary>
Public Class ER330
    Inherits ER310

    Public Sub New()
        ChohyoName = clsConst.trailerChohyoName
    End Sub

End Class
