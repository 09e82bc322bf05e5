''' <summary>
''' フォームタイトル定義クラス
''' </summary>
Public Class FormTitle
    ' 型定義文字はそのフォームIDにすること。
    ''' <summary>ER120：新規検査等届出書入力一覧</summary>
    Public Const ER120 As String = "ER120：新規検査等届出書入力一覧 "
    Public Const ER130 As String = "ER130：新規検査等届出書入力（新規） "
    ''' <summary>
    ''' ER131 and ER132 show the same ER130 prefix as ER130 and differ only in the bracketed mode.
    ''' Every title ends in a space.
    ''' </summary>
    Public Const ER131 As String = "ER130：新規検査等届出書入力（変更） "
    Public Const ER132 As String = "ER130：新規検査等届出書入力（引用） "

    Public Const ER140 As String = "ER140：牽引車・被牽引車入力一覧 "
    ''' <summary>
    ''' Same pattern for the ER150 screen: three constants, one per mode, all showing the ER150
    ''' prefix.
    ''' </summary>
    Public Const ER150 As String = "ER150：牽引車・被牽引車入力（新規） "
    Public Const ER151 As String = "ER150：牽引車・被牽引車入力（変更） "
    Public Const ER152 As String = "ER150：牽引車・被牽引車入力（引用） "

    Public Const ER160 As String = "ER160：原動機型式職権打刻コード入力 "

End Class
