''' <summary>
''' 画面の表示タイトル
''' </summary>
''' <remarks></remarks>
Public Class DisplayTitle
    ''' <summary>
    ''' Window titles keyed by screen ID. Each list screen (ER120, ER140) has new, change and quote
    ''' screens numbered 10, 11 and 12 above it.
    ''' </summary>
    Public Const ER120 As String = "新規検査等届出書入力一覧"
    Public Const ER130 As String = "新規検査等届出書入力（新規）"
    Public Const ER131 As String = "新規検査等届出書入力（変更）"
    Public Const ER132 As String = "新規検査等届出書入力（引用）"
    Public Const ER140 As String = "牽引車・被牽引車入力一覧"
    Public Const ER150 As String = "牽引車・被牽引車入力（新規）"
    Public Const ER151 As String = "牽引車・被牽引車入力（変更）"
    Public Const ER152 As String = "牽引車・被牽引車入力（引用）"
    Public Const ER160 As String = "職権打刻コード入力"
End Class
