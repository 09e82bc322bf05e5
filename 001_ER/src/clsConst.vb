''' <summary>
''' 定数定義クラス
''' </summary>		
Public Class clsConst

#Region "メッセージID(文字列)"
    ''' <summary>
    ''' Information用
    ''' </summary>
    ''' <remarks>
    ''' 例) I101D 入力情報はまだ登録されていません。
    ''' </remarks>

    Public Const MsgI101D As String = "I101D"
    ''' <summary>
    ''' Each ID constant holds its own name as its value. That value is the id attribute looked up
    ''' in the message XML, and its first letter, here I, selects the information icon in
    ''' MessageManager.DispMessage.
    ''' </summary>
    Public Const MsgI102D As String = "I102D"
    Public Const MsgI103D As String = "I103D"
    Public Const MsgI104D As String = "I104D"
    Public Const MsgI105D As String = "I105D"
    Public Const MsgI106D As String = "I106D"

    ''' <summary>
    ''' Warning用
    ''' </summary>
    ''' <remarks>
    ''' 例) W101D 入力情報に誤りがあります。
    ''' </remarks>
    Public Const MsgW101D As String = "W101D"
    ''' <summary>
    ''' W IDs show the warning icon; clsCommon.CheckShadaiNo returns W116D for its callers to
    ''' display.
    ''' </summary>
    Public Const MsgW102D As String = "W102D"
    Public Const MsgW103D As String = "W103D"
    Public Const MsgW104D As String = "W104D"
    Public Const MsgW105D As String = "W105D"
    Public Const MsgW106D As String = "W106D"
    Public Const MsgW107D As String = "W107D"
    Public Const MsgW108D As String = "W108D"
    Public Const MsgW109D As String = "W109D"
    Public Const MsgW110D As String = "W110D"
    Public Const MsgW111D As String = "W111D"
    Public Const MsgW112D As String = "W112D"
    Public Const MsgW113D As String = "W113D"
    Public Const MsgW114D As String = "W114D"
    Public Const MsgW115D As String = "W115D"
    Public Const MsgW116D As String = "W116D"
    Public Const MsgW117D As String = "W117D"
    Public Const MsgW118D As String = "W118D"

    ''' <summary>
    ''' Error用
    ''' </summary>
    ''' <remarks>
    ''' 例) E999D システムエラーが発生しました。管理者に連絡してください。
    ''' </remarks>
    Public Const MsgE999D As String = "E999D"
    ''' <summary>
    ''' E IDs show the error icon; clsCommon.DispSystemErrorMessage displays E999D for an unexpected
    ''' exception.
    ''' </summary>
    Public Const MsgE101D As String = "E101D"
    Public Const MsgE102D As String = "E102D"
    Public Const MsgE301D As String = "E301D"
    Public Const MsgE302D As String = "E302D"
    Public Const MsgE303D As String = "E303D"
    Public Const MsgE304D As String = "E304D"
    Public Const MsgE399D As String = "E399D"
    Public Const MsgE601D As String = "E601D"
    Public Const MsgE602D As String = "E602D"
    ''' <summary>
    ''' Question用
    ''' </summary>
    ''' <remarks>
    ''' 例) Q101D 入力情報を保存しますか。
    ''' </remarks>
    Public Const MsgQ101D As String = "Q101D"
    ''' <summary>
    ''' Q IDs show the question icon, and DispMessage returns the clicked button so callers can
    ''' branch on it.
    ''' </summary>
    Public Const MsgQ102D As String = "Q102D"
    Public Const MsgQ103D As String = "Q103D"
    Public Const MsgQ104D As String = "Q104D"
    Public Const MsgQ105D As String = "Q105D"
    Public Const MsgQ106D As String = "Q106D"

#End Region

#Region "メッセージID(文字列)LOG "
    ''' <summary>
    ''' Warning用(ログメッセージ)
    ''' </summary>
    ''' <remarks>
    ''' 例) W101L 入力情報に誤りがあります。
    ''' </remarks>
    Public Const MsgW101L As String = "W101L"
    ''' <summary>
    ''' E999L, for example, is only fetched as text through MessageManager.GetMessage and passed to
    ''' the logger in DispSystemErrorMessage. If an L ID were passed to DispMessage, its first
    ''' letter would still choose an icon.
    ''' </summary>
    Public Const MsgW102L As String = "W102L"
    Public Const MsgW103L As String = "W103L"
    Public Const MsgW104L As String = "W104L"
    Public Const MsgW105L As String = "W105L"
    Public Const MsgW106L As String = "W106L"
    Public Const MsgW601L As String = "W601L"
    Public Const MsgW602L As String = "W602L"
    Public Const MsgW603L As String = "W603L"
    Public Const MsgW604L As String = "W604L"
    Public Const MsgW605L As String = "W605L"
    Public Const MsgW606L As String = "W606L"
    Public Const MsgW607L As String = "W607L"
    Public Const MsgW608L As String = "W608L"
    Public Const MsgW609L As String = "W609L"
    Public Const MsgW610L As String = "W610L"
    Public Const MsgW611L As String = "W611L"

    ''' <summary>
    ''' Error用(ログメッセージ)
    ''' </summary>
    ''' <remarks>
    ''' 例) E999L システムエラーが発生しました。管理者に連絡してください。
    ''' </remarks>
    Public Const MsgE999L As String = "E999L"

    ''' <summary>
    ''' Same text as chohyoName below.
    ''' </summary>
    Public Const ShoruiNm As String = "新規検査等届出書"

#End Region

    ''' <summary>
    ''' NaviファイルDrop
    ''' </summary>
    ''' <remarks></remarks>
    Public Const cstrFileDelimiter As String = ControlChars.Tab


#Region "固定値"
    ''' <summary>
    ''' katashikiKai, katashikiKumitate and katashikiShisaku match three of the four values listed
    ''' in KatashikiOutput; the fourth, 不明, has no constant here.
    ''' </summary>
    Public Const country As String = "国"
    Public Const katashikiKai As String = "改"
    Public Const katashikiKumitate As String = "組立"
    Public Const katashikiShisaku As String = "試作"
    ''' <summary>
    ''' Codes are kept as strings so leading zeros survive, for example '01' rather than 1.
    ''' </summary>
    Public Const NRumuAri As String = "01"
    Public Const KeninType As String = "1"

    ''' <summary>
    ''' Extensions include the leading dot, so a base name plus PDF_EXTENSION gives name.pdf
    ''' directly.
    ''' </summary>
    Public Const DAT_EXTENSION As String = ".dat"
    Public Const PDF_EXTENSION As String = ".pdf"
    Public Const LOG_EXTENSION As String = ".log"
    ''' <summary>
    ''' Encoding name passed to Encoding.GetEncoding by clsCommon.LenB and clsCommon.WriteFile, so
    ''' byte counts and written files use the same encoding.
    ''' </summary>
    Public Const SJIS As String = "Shift_JIS"
    Public Const SORT_CODE As String = "熙"
    Public Const roundTen As Integer = 10
    Public Const roundFive As Integer = 5
    Public Const twoDigit As Integer = 2
    Public Const threeDigit As Integer = 3
    Public Const shubetsuOne As String = "1"
    Public Const shubetsuTwo As String = "2"
    Public Const shubetsuThree As String = "3"
    Public Const jikusuZero As String = "0"
    Public Const jikusuOne As String = "1"
    Public Const jikusuTwo As String = "2"
    Public Const jikusuThree As String = "3"
    Public Const numZero As String = "0"
    ''' <summary>
    ''' Custom numeric format strings, where each 0 forces a digit. 1.5 with digitFormat2 prints
    ''' '01.500', 12.3 with digitFormat5 prints '00000012.3', and 7 with numFormat2 prints '007'.
    ''' </summary>
    Public Const digitFormat1 As String = "0.000"
    Public Const digitFormat2 As String = "00.000"
    Public Const digitFormat3 As String = "000.00"
    Public Const digitFormat4 As String = "000.000"
    Public Const digitFormat5 As String = "00000000.0"
    Public Const numFormat1 As String = "0"
    Public Const numFormat2 As String = "000"
    Public Const hyphen As String = "-"
    ''' <summary>
    ''' The three report names below share the base text of chohyoName, and each has a matching
    ''' sheet-name constant: sheetName, parenthesesSheetName and trailerSheetName.
    ''' </summary>
    Public Const chohyoName As String = "新規検査等届出書"
    Public Const parenthesesChohyoName As String = "新規検査等届出書（括弧書き用）"
    Public Const trailerChohyoName As String = "新規検査等届出書（３軸トレーラ用）"
    Public Const chohyoName2 As String = "牽引車・被牽引車"
    Public Const sheetName2 As String = "申請書"
    Public Const sheetName As String = "括弧書き無し"
    Public Const parenthesesSheetName As String = "括弧書き有り"
    Public Const trailerSheetName As String = "３軸トレーラ"
    Public Const SONOTA_CODE As String = "999"
    Public Const NENRYO_SONOTA_CODE As String = "99"
    Public Const SHIKIBETSUSHI_VALUE As String = "#JC002"
    Public Const SHIKIBETSUSHI_VALUE_K1 As String = "#BK001"
    Public Const SHIKIBETSUSHI_VALUE_K2 As String = "#BK002"
    ''' <summary>
    ''' The _K1 and _K2 image names share their suffix with the K1/K2 identifier constants above and
    ''' the K1/K2 positions below.
    ''' </summary>
    Public Const HOAN_QR_GAZOU_NAME As String = "HOAN_QR.tiff"
    Public Const QR_GAZOU_NAME As String = "QR.tiff"
    Public Const QR_GAZOU_NAME_K1 As String = "QR_K1.tiff"
    Public Const QR_GAZOU_NAME_K2 As String = "QR_K2.tiff"
    Public Const midPoint As String = "・"
    Public Const plus As String = "＋"
    Public Const equal As String = "＝"
    Public Const comma As String = ","
    Public Const dot As String = "."

#End Region

#Region "レポート画像"
    ''HOAN_QR画像を設定する位置
    Public Const HOAN_QR_IMAGE_POSITION_LEFT As Integer = 427 ' 単位:pixel
    ''' <summary>
    ''' HOAN_QR sits at 427,570 pixels, 425 to the right of and 125 higher than the main QR at
    ''' 2,695.
    ''' </summary>
    Public Const HOAN_QR_IMAGE_POSITION_TOP As Integer = 570 ' 単位:pixel
    ''QR画像を設定する位置
    Public Const QR_IMAGE_POSITION_LEFT As Integer = 2 ' 単位:pixel
    ''' <summary>
    ''' The K1 and K2 images share X 13 and sit 245 pixels apart vertically, at 225 and 470.
    ''' </summary>
    Public Const QR_IMAGE_POSITION_TOP As Integer = 695 ' 単位:pixel
    ''QR画像（K1・K2）を設定するX座標
    Public Const QR_IMAGE_POSITION_LEFT_K As Integer = 13 ' 単位:pixel
    ''QR画像（K1）を設定するY座標
    Public Const QR_IMAGE_POSITION_TOP_K1 As Integer = 225 ' 単位:pixel
    ''QR画像（K2）を設定するY座標
    Public Const QR_IMAGE_POSITION_TOP_K2 As Integer = 470 ' 単位:pixel

#End Region

#Region "エラー出力用文字列定数"
    ''' <summary>
    ''' Labels used by clsCommon.ErrStrConcat. errorItemLine, errorItemName and errorContent start
    ''' its three lines, and errorInputValue appears inside full-width parentheses after the
    ''' content.
    ''' </summary>
    Public Const errorItemLine As String = "エラー項目行 ： "
    Public Const errorItemName As String = "エラー項目名 ： "
    Public Const errorContent As String = "エラー内容   ： "
    Public Const errorInputValue As String = "入力値："
    ''' <summary>
    ''' Character-class wording: errorFormatTireSize adds slash, parentheses and space to the
    ''' characters named in errorFormat.
    ''' </summary>
    Public Const errorEm As String = "全角文字"
    Public Const errorNumeric As String = "半角数字"
    Public Const errorAlphaNumeric As String = "半角英数字"
    Public Const errorFormat As String = "半角英数、半角ハイフン、半角ドット"
    Public Const errorFormatTireSize As String = "半角英数、半角ハイフン、半角ドット、半角スラッシュ、半角括弧、半角スペース"

    ''' <summary>
    ''' Item names. Katashiki, CarColor, FKajuwariaikijun, MaxAnteikeishakakuKijun and Shoonki each
    ''' have an Output counterpart below that lists their allowed values.
    ''' </summary>
    Public Const Zenjikusu As String = "前軸数"
    Public Const Kojikusu As String = "後軸数"
    Public Const Tani As String = "総排気量　単位"
    Public Const Shamei As String = "車名"
    Public Const ShokkenDakoku As String = "職権打刻"
    Public Const Shubetsu As String = "自動車の種別"
    Public Const ShataiKeijo As String = "車体の形状"
    Public Const NenryoShurui As String = "燃料の種類"
    Public Const Yoto As String = "用途"
    Public Const Katashiki As String = "型式"
    Public Const CarColor As String = "車体の塗色"
    Public Const RiyaOverHang As String = "リヤ・オーバーハング"
    Public Const FKajuwariaikijun As String = "前軸荷重割合基準値"
    Public Const MaxAnteikeishakakuKijun As String = "最大安定傾斜角基準値"
    Public Const Shoonki As String = "消音器・原動機等の改造"
    Public Const Yukokigen As String = "有効期限"
    Public Const NRUmu As String = "NR有無"
    ''' <summary>
    ''' Allowed values are written in 「」 quotes joined by 、. For example, CarColorOutput lists ten
    ''' colours and MaxAnteikeishakakuKijunOutput lists three numbers.
    ''' </summary>
    Public Const KatashikiOutput As String = "「試作」、「組立」、「不明」、「改」"
    Public Const CarColorOutput As String = "「赤」、「橙」、「茶」、「黄」、「緑」、「青」、「紫」、「白」、「灰」、「黒」"
    Public Const FKajuwariaikijunOutput As String = "「20」、「18」"
    Public Const MaxAnteikeishakakuKijunOutput As String = "「35」、「30」、「25」"
    Public Const ShoonkiOutput As String = "「有」、「無」"
#End Region

#Region "色"
    ''' <summary>
    ''' Color is a structure, so these are Shared ReadOnly fields rather than Const, and the Private
    ''' constructor keeps the holder class from being instantiated.
    ''' </summary>
    Public NotInheritable Class COLORS
        Public Shared ReadOnly CTRL_INPUT_BACKCOLOR As Color = Color.White ' 入力可
        ''' <summary>
        ''' Three-argument FromArgb gives an opaque colour. Input-disabled controls use pale cyan
        ''' 215,255,255 and fixed ones pale yellow 255,255,192, against white for editable fields.
        ''' </summary>
        Public Shared ReadOnly CTRL_OUTPUT_BACKCOLOR As Color = Color.FromArgb(215, 255, 255) ' 入力不可
        Public Shared ReadOnly CTRL_KODOKA_BACKCOLOR As Color = Color.FromArgb(255, 255, 192) ' 固定化

        Private Sub New()
        End Sub
    End Class
#End Region

End Class
