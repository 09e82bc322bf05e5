' Gathers the program's shared constants and enumerations in one place. These cover log message
' templates with composite-format placeholders, screen and display titles, settings file names,
' code group keys, scanned-code prefixes, date patterns, inspection kind and result codes, error
' IDs, and numeric status values. Every member is a compile-time Const or an Enum, so callers read
' them through the class name and no state exists at run time. Two enums after the class take
' their values from here: ShadaiDoitsuType uses the class's null sentinel.
Imports Microsoft.VisualBasic.Constants
Imports Microsoft.VisualBasic.Strings



''' <summary>
''' NotInheritable together with the private constructor below means the class is never subclassed
''' or instantiated, so it acts purely as a namespace for constants.
''' </summary>
Public NotInheritable Class CommonConst


    '------------------共通定数定義-------------'
    Public Const cstLOG_METHOD_IN As String = "開始" ''/開始ログメッセージ
    Public Const cstLOG_METHOD_OUT As String = "終了" ''/終了ログメッセージ
    ''' <summary>
    ''' The {0} placeholder is filled by String.Format, so formatting with the value 5 gives
    ''' "戻り値=5".
    ''' </summary>
    Public Const cstLOG_METHOD_RETURN_VALUE As String = "戻り値={0}" ''/戻り値ログメッセージ
    Public Const cstLOG_METHOD_PARAM As String = "パラメータ" ''/パラメータログメッセージ
    ''' <summary>
    ''' Takes two arguments, the setting name and its value, and produces a key=value pair after the
    ''' fixed prefix.
    ''' </summary>
    Public Const cstLOG_XML As String = "XMLファイルの内容 {0}={1}" ''/XMLファイルの内容メッセージ
    Public Const cstLOG_DB_INSERT As String = "INSERT" ''/DBデータ操作ログ(insert)メッセージ
    Public Const cstLOG_DB_DELETE As String = "DELETE" ''/DBデータ操作ログ(delete)メッセージ
    Public Const cstLOG_DB_UPDATE As String = "UPDATE" ''/DBデータ操作ログ(update)メッセージ
    Public Const cstLOG_DB_COMMIT As String = "COMMIT" ''/DBデータ操作ログ(commit)メッセージ
    Public Const cstLOG_DB_ROLLBACK As String = "ROLLBACK" ''/DBデータ操作ログ(rollback)メッセージ
    Public Const cstLOG_DB_KEY As String = "キー項目={0}" ''/DBデータ操作ログキーメッセージ
    Public Const cstLOG_DB_VALUE As String = "値={0}" ''/DBデータ操作ログ値メッセージ
    Public Const cstLOG_AP_START As String = "アプリケーション{0} 起動" ''/アプリケーション起動ログメッセージ
    Public Const cstLOG_AP_END As String = "アプリケーション{0} 終了" ''/アプリケーション終了ログメッセージ
    Public Const cstLOG_LOGIN As String = "ログイン ユーザID={0}" ''/ログインログメッセージ
    Public Const cstLOG_LOGOUT As String = "ログアウト" ''/ログアウトログメッセージ
    Public Const cstLOG_TRANS_SCREEN As String = "画面遷移 画面ID={0}" ''/画面遷移ログメッセージ
    Public Const cstLOG_BUTTON_CLICK As String = "ボタン押下" ''/ボタン押下ログメッセージ
    Public Const cstLOG_VERSION_SYSTEM As String = "自動車審査高度化施設バージョン={0}" ''/バージョンログメッセージ
    Public Const cstLOG_VERSION_APPLICATION As String = "端末バージョン={0}" ''/バージョンログメッセージ
    Public Const cstLOG_VERSION_CONFIG_FILE As String = "ファイルバージョン={0}" ''/バージョンログメッセージ
    Public Const cstLOG_EXCEPTION As String = "エクセプション" ''/エクセプションログメッセージ

    ''' <summary>
    ''' Passing the template straight through String.Format lets a caller log a single value with no
    ''' surrounding text.
    ''' </summary>
    Public Const cstLOG_PARAM1 As String = "{0}" ''/パラメータ共通ログメッセージ
    ''' <summary>
    ''' References argument index 1, so String.Format needs at least two arguments here; with only
    ''' one it throws a FormatException.
    ''' </summary>
    Public Const cstLOG_PARAM2 As String = "{1}" ''/パラメータ共通ログメッセージ

    Public Const cstLOG_METHOD_PARAM_LOG As String = "パラメータ {0}={1}" ''/メソッド開始時のパラメータチェックログメッセージ

    ''' <summary>
    ''' This gives the first key=value pair of a scan; cstLOG_BARCODE_CODE's leading comma lets
    ''' further pairs be appended, e.g. "バーコードスキャナ読取 a=1,b=2".
    ''' </summary>
    Public Const cstLOG_BARCODE_READ As String = "バーコードスキャナ読取 {0}={1}" ''/バーコードスキャナログメッセージ
    ''' <summary>
    ''' Variant for a scan that is logged as a single value rather than as key=value pairs.
    ''' </summary>
    Public Const cstLOG_BARCODE_READ2 As String = "バーコードスキャナ読取 {0}" ''/バーコードスキャナログメッセージ
    Public Const cstLOG_BARCODE_CODE As String = ",{0}={1}" ''/バーコードスキャナログメッセージ

#Region "フォームタイトル"
    '画面単位
    Public Const cstFORM_TITLE_C010 As String = "C010：初期診断" 'C010:初期診断
    Public Const cstFORM_TITLE_C020 As String = "C020：バージョン確認" 'C020:バージョン確認
    Public Const cstFORM_TITLE_C200 As String = "C200：判定証読取" 'C200:判定証読取
#End Region

#Region "表示タイトル"
    '画面内
    Public Const cstDISP_TITLE_C010 As String = "起動時警告" 'C010:起動時警告
    Public Const cstDISP_TITLE_C020 As String = "プログラムバージョンアップ" 'C020:プログラムバージョンアップ
    Public Const cstDISP_TITLE_C200 As String = "判定証読取" 'C200:判定証読取
#End Region

#Region "起動KEY"
    ''' <summary>
    ''' Plain file names with no directory, so each one is resolved against whatever base path the
    ''' opening code uses.
    ''' </summary>
    Public Const cstXML_DEFAULT_XML_NAME As String = "VenusSetting.xml" ''/XMLファイル名
    Public Const cstMESSAGE_FILE_PATH As String = "message.xml" ''/メッセージファイルパス
    Public Const cstVERSION_FILE_PATH As String = "version.xml" ''/バージョンコンフィグファイルパス
#End Region

#Region "コードグループ"
    ''' <summary>
    ''' Each code group key is a letter followed by three digits, and the letter prefixes C, H and K
    ''' split the groups into separate families.
    ''' </summary>
    Public Const cstCODE_GROUP_SHOKKEN_DAKOKU As String = "C001" ''//初期診断

    Public Const cstCODE_GROUP_KATASHIKI As String = "C002" ''//型式

    Public Const cstCODE_GROUP_SHINSA_KEKKA As String = "H001" ''//審査結果

    Public Const cstCODE_GROUP_KENSA_SHUBETSU As String = "C003" ''//検査種別

    Public Const cstCODE_GROUP_KOSHIN_AP As String = "C004" ''//自動車審査高度化施設プログラムバージョンアップ

    Public Const cstCODE_GROUP_UMU As String = "C005" ''//有無

    Public Const cstCODE_GROUP_UMU_SHINSA As String = "H002" ''//有無（項目点数あり）

    Public Const cstCODE_GROUP_KYORI_TANI As String = "C006" ''//距離単位

    Public Const cstCODE_GROUP_KANKEN_MASSHO As String = "C007"

    Public Const cstCODE_GROUP_YES_NO As String = "C008" ''//Yes No

    Public Const cstCODE_GROUP_MIUKETSUKE_YES_NO As String = "K008" ''//未受付Yes No

    Public Const cstCODE_GROUP_HANTEI_KEKKA As String = "C009" ''//審査結果

    Public Const cstCODE_GROUP_POSITION As String = "C010" ''//位置

    Public Const cstCODE_GROUP_RIREKI_SHUBETSU As String = "K009" ''//履歴種別

    Public Const cstCODE_GROUP_IN_OUT As String = "H003" ''//入 or 出

    Public Const cstCODE_GROUP_HANTEI As String = "H004" ''//判定

    Public Const cstCODE_GROUP_KANSHITSU As String = "H005" ''//完室

    Public Const cstCODE_GROUP_TENKO As String = "H006" ''//点検

    Public Const cstCODE_GROUP_KENSA_DATA_SHOKAI_BUNRUI As String = "C011" ''//検査情報照会データ区分

    Public Const cstCODE_GROUP_SHOKAI_KEKKA As String = "C012" ''//照会結果

    Public Const cstCODE_GROUP_KEIKOKU_RIYU As String = "C013"

    Public Const cstCODE_GROUP_MOSHIUKE_MOSHIOKURI_SHUBETSU As String = "C014" ''//申し受け申し送り結果

    Public Const cstCODE_GROUP_GAZO_SHUBETSU As String = "K010" ''//画像種別

    Public Const cstCODE_GROUP_3JIGEN_SATSUEI_ICHI As String = "K011" ''//3次元測定位置

    Public Const cstCODE_GROUP_TSUJHO_KAKKO As String = "K012" ''//通常 or 仮高

    ''' <summary>
    ''' Shares the value "K013" with cstCODE_GROUP_JIGYOYO_TEKIHI further down, so either name
    ''' selects the same code group.
    ''' </summary>
    Public Const cstCODE_GROUP_JIGYOYO_TEKIHI_NO_HANTEI As String = "K013" ''//事業用 or 適否の判定

    Public Const cstCODE_GROUP_NENRYO_NO_SHUBETSU As String = "K014" ''//燃料の種別

    Public Const cstCODE_GROUP_TANI As String = "K015" ''//単位

    Public Const cstCODE_GROUP_SHUTSURYOKU_KUBUN As String = "K016" ''//出力区分

    Public Const cstCODE_GROUP_SHATAI_NO_TOSHOKU As String = "K017" ''//車体の塗色

    Public Const cstCODE_GROUP_SINGLE_DOUBLE_SHUBETSU As String = "K018" ''//シングル or ダブルの種別

    Public Const cstCODE_GROUP_KAKUDO_SHUBETSU As String = "K019" ''//角度の種別

    Public Const cstCODE_GROUP_OVERHANG_HANTEI_KUBUN As String = "K020" ''//オーバーハング判定区分

    Public Const cstCODE_GROUP_NYURYOKU_SHUBETSU As String = "K021" ''//入力種別

    Public Const cstCODE_GROUP_TOROKUBANGO_SHIKYOKUMEI As String = "C015" ''//登録番号－指局名

    Public Const cstCODE_GROUP_TOROKUBANGO_KANA As String = "C016" ''//登録番号－かな

    Public Const cstCODE_GROUP_SHIKYOKUMEI As String = "C017" ''//指局名

    Public Const cstCODE_GROUP_KAGONO_SETTEI As String = "H007" ''//項目名

    Public Const cstCODE_GROUP_SHINSA_JHOHO As String = "H008" ''//審査情報

    Public Const cstCODE_GROUP_JIGYOYO_TEKIHI As String = "K013" ''//事業用・適否の判断

    Public Const cstCODE_GROUP_JIDOSHA_SHUBETSU As String = "K025" ''//自動車の種別

    Public Const cstCODE_GROUP_YOTO As String = "K026" ''//自動車の用途

    Public Const cstCODE_GROUP_SHOKKEN_TEISEI_RIYU As String = "H009" ''//審査工程 再審査区分(H003:審査工程の時の訂正事由)

    Public Const cstCODE_GROUP_SHITSUJUNJI_TEISEI_RIYU As String = "H010" ''//審査工程 質情報順位訂正事由

    Public Const cstCODE_GROUP_SHINSAJUN_TESEI_RIYU_TENKO As String = "H011" ''//審査工程 審査順訂正事由 点検用

    Public Const cstCODE_GROUP_KEIKOKU_MONGONSHU As String = "H012" ''//警告メッセージ一覧

    Public Const cstCODE_GROUP_SHOKKEN_TEISEI_RIYU_KEISOKU As String = "K027" ''//審査工程　訂正事由（計測者判定画面）
    Public Const cstCODE_GROUP_YUKO_MUKO As String = "C021" ''有効、無効

    Public Const cstCODE_GROUP_TSUCHI_BUNSHO_HAKKO_GENGO As String = "K028" ''//通知文書発行言語

    Public Const cstCODE_GROUP_SHOGEN_HENKO_UMU As String = "C018" ''//証言願の変更

    Public Const cstCODE_GROUP_JOGE As String = "H013" ''//上下

    Public Const cstCODE_GROUP_SAYU As String = "H014" ''//左右

    ''' <summary>
    ''' コードグループ C023 used in 検査情報照会
    ''' </summary>
    Public Const cstCODE_GROUP_HANTEISHO As String = "C023"

    ''' <summary>
    ''' コードグループ C024 used in 検査情報照会
    ''' </summary>
    Public Const cstCODE_GROUP_KAKUNIN As String = "C024"
#End Region

#Region "QRコード定義"
    ''' <summary>
    ''' Every QR prefix is six characters long: a "#", two letters, and three digits.
    ''' </summary>
    Public Const cstQR_CODE_ENTRY_TSUCHI1 As String = "#HN002" ''予備検査通知書入力
    Public Const cstQR_CODE_TSUCHI_TSUCHI1 As String = "#HM002" '予備検査通知書シート
    Public Const cstQR_CODE_ENTRY_KIROKU As String = "#HK002" '検査記録書1入力
    Public Const cstQR_CODE_ENTRY_TSUCHI2 As String = "#KN002" '検査終了通知書入力
    Public Const cstQR_CODE_TSUCHI_TSUCHI2 As String = "#KM002" '検査終了通知書シート
    Public Const cstQR_CODE_ENTRY_SAGYO As String = "#KW002" '検査記録書2入力
    Public Const cstQR_CODE_USER_ENTRY As String = "#JC001" 'ユーザー情報
#End Region

#Region "日付パターン定数"
    '日付文字列の和暦
    Public Const cstWAREKI_MEIJI As String = "明治"
    Public Const cstWAREKI_TAISHO As String = "大正"
    Public Const cstWAREKI_SHOWA As String = "昭和"
    Public Const cstWAREKI_HEISEI As String = "平成"

    '日付文字列
    Public Const cstDATE_FORMAT_MMDD As String = "年MM月dd日"
    Public Const cstDATE_FORMAT_HHMM As String = "HH時mm分"
    ''' <summary>
    ''' In .NET custom formats "/" and ":" are the current culture's separators, not fixed
    ''' characters, so output follows the culture in effect.
    ''' </summary>
    Public Const cstDATE_FORMAT_YYYYMMDD As String = "yyyy/MM/dd"
    Public Const cstDATE_FORMAT_YYYYMMDDHHMM As String = "yyyy/MM/dd HH:mm"
    ''' <summary>
    ''' Const concatenation with vbCrLf is resolved at compile time; the formatted result puts the
    ''' time on a second line beneath the date.
    ''' </summary>
    Public Const cstDATE_FORMAT_YYYYMMDDEHHMM As String = "yyyy/MM/dd" & vbCrLf & "HH:mm"
    Public Const cstDATE_FORMAT_MMDDHHMM As String = "MM/dd HH:mm"

#End Region

#Region "検査種別定数"
    ''' <summary>
    ''' Kind codes are two-character strings, so comparisons must use the zero-padded text, "01",
    ''' not 1.
    ''' </summary>
    Public Const cstKENSA_KIND_KEIZOKU As String = "01" '継続
    Public Const cstKENSA_KIND_SINKI As String = "02" '新規
    Public Const cstKENSA_KIND_KOUHEN As String = "03" '構変
    Public Const cstKENSA_KIND_KISAIHENKO As String = "04" '記載事項変更
    Public Const cstKENSA_KIND_YOBI As String = "05" '予備
    Public Const cstKENSA_KIND_GEN_KEIZOKU As String = "06" '限定継続
    Public Const cstKENSA_KIND_GEN_SINKI As String = "07" '限定新規
    Public Const cstKENSA_KIND_GEN_YOBI As String = "08" '限定予備
    Public Const cstKENSA_KIND_SITEIKENSA As String = "09" '指定検査
    Public Const cstKENSA_KIND_KOUINAIKENSA As String = "31" '構内検査
    Public Const cstKENSA_KIND_IPPAN As String = "32" '一般
    Public Const cstKENSA_KIND_SINYA As String = "33" '深夜
    Public Const cstKENSA_KIND_SEIBIMEIREI As String = "34" '整備命令
    Public Const cstKENSA_KIND_SEIBITUKOKU As String = "35" '整備勧告
    Public Const cstKENSA_KIND_KIGYOKENSA As String = "36" '企業検査
    Public Const cstKENSA_KIND_KEISATUYOSEI As String = "37" '警察要請
    Public Const cstKENSA_KIND_SONOTA As String = "38" 'その他

    ''' <summary>
    ''' Each _FREE code is its counterpart in 01–09 plus 50, e.g. 継続 01 becomes 51 and 指定検査 09
    ''' becomes 59.
    ''' </summary>
    Public Const cstKENSA_KIND_KEIZOKU_FREE As String = "51" '継続
    Public Const cstKENSA_KIND_SINKI_FREE As String = "52" '新規
    Public Const cstKENSA_KIND_KOUHEN_FREE As String = "53" '構変
    Public Const cstKENSA_KIND_KISAIHENKO_FREE As String = "54" '記載事項変更
    Public Const cstKENSA_KIND_YOBI_FREE As String = "55" '予備
    Public Const cstKENSA_KIND_GEN_KEIZOKU_FREE As String = "56" '限定継続
    Public Const cstKENSA_KIND_GEN_SINKI_FREE As String = "57" '限定新規
    Public Const cstKENSA_KIND_GEN_YOBI_FREE As String = "58" '限定予備
    Public Const cstKENSA_KIND_SITEIKENSA_FREE As String = "59" '指定検査



#End Region

#Region "検査結果"
    Public Const cstRESULT_MARU As String = "○"
    Public Const cstRESULT_BATSU_MARU As String = "×→○"
    Public Const cstRESULT_BATSU As String = "×"
    ''' <summary>
    ''' This is the full-width horizontal bar "―", a different character from the ASCII cstHYPHEN
    ''' below, so the two never compare equal.
    ''' </summary>
    Public Const cstRESULT_HYPHEN As String = "―"
    Public Const cstRESULT_MI As String = "未"

    'DB:OFL_TESTRESULT2の検査結果コード
    Public Const cstRESULT_CODE_10 As String = "10"
    Public Const cstRESULT_CODE_11 As String = "11"
    Public Const cstRESULT_CODE_12 As String = "12"
    Public Const cstRESULT_CODE_13 As String = "13"
    Public Const cstRESULT_CODE_14 As String = "14"
    Public Const cstRESULT_CODE_20 As String = "20"
    Public Const cstRESULT_CODE_21 As String = "21"
    Public Const cstRESULT_CODE_22 As String = "22"
    Public Const cstRESULT_CODE_23 As String = "23"
    Public Const cstRESULT_CODE_24 As String = "24"
    Public Const cstRESULT_CODE_30 As String = "30"
    Public Const cstRESULT_CODE_31 As String = "31"
    Public Const cstRESULT_CODE_32 As String = "32"
    Public Const cstRESULT_CODE_34 As String = "34"
    Public Const cstRESULT_CODE_40 As String = "40"
    Public Const cstRESULT_CODE_41 As String = "41"
    Public Const cstRESULT_CODE_42 As String = "42"
    Public Const cstRESULT_CODE_43 As String = "43"
#End Region

#Region "不適合種別"
    Public Const cstFUTEKIGO_A As String = "サイドスリップ-不適合"
    Public Const cstFUTEKIGO_B As String = "ブレーキ-不適合"
    Public Const cstFUTEKIGO_S As String = "スピードメータ-不適合"
    Public Const cstFUTEKIGO_H As String = "ヘッドライト-不適合"
    Public Const cstFUTEKIGO_X As String = "排出ガス(X)-不適合"
    Public Const cstFUTEKIGO_DS As String = "排出ガス(DS)-不適合"
    Public Const cstFUTEKIGO_PM As String = "排出ガス(PM)-不適合"
    Public Const cstFUTEKIGO_DSPM As String = "排出ガス(PM/DS)-不適合"
#End Region

#Region "検査情報照会URLモード"
    Public Const cstREFERMODE_SHOKAI As String = "検査データ照会"
    Public Const cstREFERMODE_HUSHINSHA As String = "不審車両・不適合車両照会"
#End Region

#Region "共通エラーIDおよびメッセージ"
    ''' <summary>
    ''' The H and K IDs come in pairs, 097 with the DB title and code, 098 with the processing-error
    ''' title and code, matching the titles and codes below.
    ''' </summary>
    Public Const cstFROM_ID_H_DB As String = "H097"
    Public Const cstFROM_ID_H_EX As String = "H098"
    Public Const cstFROM_ID_K_DB As String = "K097"
    Public Const cstFROM_ID_K_EX As String = "K098"

    Public Const cstTITLE_DB_ERROR As String = "通信エラー"
    Public Const cstTITLE_EX_ERROR As String = "処理エラー"
    ''' <summary>
    ''' Codes are built as a screen ID plus a suffix, and E001 and E002 pair with the
    ''' communication-error and processing-error titles above.
    ''' </summary>
    Public Const cstCODE_DB_ERROR As String = "C999-E001"
    Public Const cstCODE_EX_ERROR As String = "C999-E002"
#End Region

#Region "表示文字"

    Public Const cstSTAR_SHISAKU As String = "*SHISAKU"
    Public Const cstSTAR_KUMITATE As String = "*KUMITATE"
    Public Const cstSTAR_FUMEI As String = "*FUMEI"

    Public Const cstSTAR_KAI As String = "*K"
    Public Const cstSTAR_S As String = "*S"

    ''' <summary>
    ''' Each bracketed tag is four characters long and pairs by initial letters with the *SHISAKU,
    ''' *KUMITATE, *FUMEI and *K markers above.
    ''' </summary>
    Public Const cstKAKKO_SI As String = "[SI]"
    Public Const cstKAKKO_KU As String = "[KU]"
    Public Const cstKAKKO_FU As String = "[FU]"
    Public Const cstKAKKO_KA As String = "[KA]"

    ''' <summary>
    ''' ASCII hyphen, separate from the full-width cstRESULT_HYPHEN used for results.
    ''' </summary>
    Public Const cstHYPHEN As String = "-"
    Public Const cstSTAR As String = "*"
    Public Const cstSTAR3 As String = "***"

#End Region


    Public Const cstNEW_ENTRY_CAUTION_COUNT As Integer = 3

    Public Const cstSHOGEN_MAX As Integer = 6

    Public Const cstYUKO_DAY_NUMBER As Integer = 15

#Region "NULL定数"
    ''' <summary>
    ''' Sentinel that stands for a database null in Long fields; ShadaiDoitsuType below reuses it so
    ''' a null read in that form can be compared with an enum member.
    ''' </summary>
    Public Const cstNULL_LONG As Long = -99999999
    Public Const cstNULL_DOUBLE As Long = -100000000
#End Region

#Region "受付区分コード連結数"
    ''' <summary>
    ''' A loop over these fields with zero-based indexes runs from 0 to 25.
    ''' </summary>
    Public Const cstUKESTKE_CODE_FIELDS As Integer = 26   '受付区分コードのフィールド数
#End Region

#Region "新規検査申請整備項目"
    ''' <summary>
    ''' With zero-based indexes the fields are numbered 0 to 149.
    ''' </summary>
    Public Const cstSHINSEICHI_CODE_FIELDS As Integer = 150   '新規検査申請データの整備コードフィールド数
#End Region

#Region "通常か仮高"
    ''' <summary>
    ''' Values start at 1, so a variable left at its default of 0 matches neither member.
    ''' </summary>
    Public Enum TsujyoKakko As Long
        TSUJYO = 1
        KAKKO = 2
    End Enum
#End Region

#Region "登録申請書通知書申送りメッセージ"
    Public Enum UkeokuriMessageKind As Long
        COUNTRY = 1 '外国語
        HOJIN = 2   '法人
        JUKENSHA = 3 '受検者
    End Enum
#End Region

#Region "履歴作成済フラグ"
    ''' <summary>
    ''' As with the other 1/2 enums, 0 means neither state has been set.
    ''' </summary>
    Public Enum IsCreateHistory As Long
        DONE = 1 '作成済
        NONE = 2 '未作成
    End Enum
#End Region

#Region "検査情報照会"
    Public Enum ShokaiBunrui As Long
        FUSHINSHA = 1 '不審車両
        TUJHO = 2 '通常車両
    End Enum

    Public Enum ReferMode As Long
        SHOKSAI = 1 '検査データ照会モード
        FUSHINSHA = 2 '不審車両車両照会モード
    End Enum

    ''' <summary>
    ''' SUCCESS is the only zero value, so any non-zero result means the lookup did not return data
    ''' normally.
    ''' </summary>
    Public Enum ShokaiResult As Long
        SUCCESS = 0
        NO_DATA = 2
        NG_TIMEOUT = 3
        NG_ETC = 9
    End Enum
#End Region

#Region "状態を表す値の定数"
    ''' <summary>
    ''' OK is 0 and the NG codes count downward from -1; YES and NO are positive, while CANCEL is
    ''' -8, so a test for "less than zero" treats CANCEL as a failure.
    ''' </summary>
    Public Enum Result As Long
        OK = 0
        NG = -1
        NG_FILE = -2
        NG_DETAIL = -3
        NG_COM_NAME = -4
        NG_COM_OPEN = -5
        NG_TOUROKU = -6
        NG_KENGEN = -7
        YES = 1
        NO = 2
        CANCEL = -8
    End Enum

    ''' <summary>
    ''' Terminal kinds numbered 1 to 4; Password_Ketsugou below uses the same numbers.
    ''' </summary>
    Public Enum Tanmatsu As Long
        HOAN = 1
        KEISOKU = 2
        HONBU = 3
        JIMUSHO = 4
    End Enum

    ''' <summary>
    ''' パスワード変更・初期化の呼出元（端末の番号 Tanmatsu に合わせる）
    ''' </summary>
    Public Enum Password_Ketsugou As Long
        ''' <summary>
        ''' Pairs by value with Tanmatsu: Keisei 1 with HOAN, K250 2 with KEISOKU, S 3 with HONBU, J
        ''' 4 with JIMUSHO.
        ''' </summary>
        Keisei = 1
        K250 = 2
        S = 3
        J = 4
    End Enum

    ''' <summary>
    ''' ON is 1 and OFF is 2, so a Boolean cannot be cast to this enum directly.
    ''' </summary>
    Public Enum State As Long
        STS_ON = 1
        STS_OFF = 2
    End Enum

#End Region

    ''' <summary>
    ''' UPPER_BUOND is MAX minus 1, so Dim a(OffsetNum.UPPER_BUOND) declares 20 elements indexed 0
    ''' to 19.
    ''' </summary>
    Public Enum OffsetNum As Integer
        MAX = 20
        UPPER_BUOND = 19
    End Enum

    ''' <summary>
    ''' Same pattern as OffsetNum: declaring an array with UPPER_BUOND 5 gives MAX 6 elements.
    ''' </summary>
    Public Enum OptionNum As Integer
        MAX = 6
        UPPER_BUOND = 5
    End Enum

#Region "Logレベル定数"
    ''' <summary>
    ''' Trace kinds occupy 1–5 and error kinds start at 11, so a check of "&gt;= ERROR_EX" separates
    ''' errors from tracing.
    ''' </summary>
    Public Enum LogTraceKind As Integer
        TRACE_START = 1
        TRACE_END = 2
        TRACE_SQL = 3
        TRACE_MESSAGE = 4
        TRACE_OTHER = 5
        ERROR_EX = 11
        ERROR_SQL = 12
    End Enum

#End Region

    ''' <summary>
    ''' The first digit groups the IDs by their names: 10x are shared, 2xx belong to HOAN, and 3xx
    ''' belong to KEISOKU.
    ''' </summary>
    Public Const cstHANTEI_ID_PASSWORD As String = "101"
    Public Const cstHANTEI_ID_SHOKAI As String = "102"
    Public Const cstHANTEI_ID_HOAN_KISAI_UKETSUKE As String = "201"
    Public Const cstHANTEI_ID_HOAN_KEISOKU_UKETSUKE As String = "202"
    Public Const cstHANTEI_ID_HOAN_TEISEI_PRE As String = "211"
    Public Const cstHANTEI_ID_HOAN_HANTEU As String = "212"
    Public Const cstHANTEI_ID_HOAN_TEISEI_AFTER As String = "213"
    Public Const cstHANTEI_ID_HOAN_SAI_HANTEU As String = "214"
    Public Const cstHANTEI_ID_HOAN_KAN_SHITSU As String = "221"
    Public Const cstHANTEI_ID_HOAN_TENKI As String = "222"

    Public Const cstHANTEI_ID_KEISOKU_JIZEN_UKETSKE As String = "311"
    Public Const cstHANTEI_ID_KEISOKU_JIZEN_SAVE As String = "312"
    Public Const cstHANTEI_ID_KEISOKU_UKETSUKE As String = "321"
    Public Const cstHANTEI_ID_KEISOKU_UKETSUKE_KIHON_HENKOU As String = "322"
    Public Const cstHANTEI_ID_KEISOKU_KAKUTEI As String = "331"
    Public Const cstHANTEI_ID_KEISOKU_KAKUTEI_KISAI As String = "332"
    Public Const cstHANTEI_ID_KEISOKU_KAKUTEI_3D As String = "333"
    Public Const cstHANTEI_ID_KEISOKU_KAKUTEI_KIHON As String = "334"
    Public Const cstHANTEI_ID_KEISOKU_SAI_KAKUTEI As String = "335"

    ''' <summary>
    ''' Stored as the string "9", which equals HanteiKengen.SHOCHO as a number, so comparing it with
    ''' the enum needs a conversion.
    ''' </summary>
    Public Const cstHANTEI_LEVEL_MAX As String = "9"

    ''' <summary>
    ''' Levels run 0 to 6 and then jump to 9, so a numeric comparison such as "&gt;= KENSAKAN" also
    ''' includes SHOCHO.
    ''' </summary>
    Public Enum HanteiKengen As Long
        NONE = 0
        KEIBIIN = 1
        ANNAIIN = 2
        GYOMUIN = 3
        HOJOIN = 4
        KENSAKANHO = 5
        KENSAKAN = 6
        SHOCHO = 9
    End Enum


#Region "遷移元定数"
    ''' <summary>
    ''' Source-screen codes are Long values numbered 0 to 12, with the previous-inspection entry at
    ''' 19, so branching code should use the names rather than assuming a continuous range.
    ''' </summary>
    Public Const cstENTRY_NONE As Long = 0  '遷移元なし（バーコードスキャナ読み込みの時に設定する）

    Public Const cstENTRY_KEISOKU_UKETUKE As Long = 1   '計測者モード時の受付入力

    Public Const cstENTRY_UKETUKE_CODE As Long = 2  '受付区分コード入力

    Public Const cstENTRY_JUKENSHA_SINSEI As Long = 3   '新規登録申請書

    Public Const cstENTRY_SHAKENSHO As Long = 4

    Public Const cstENTRY_JIZEN_INPUT As Long = 5

    Public Const cstENTRY_KEITAI_TANMATU1 As Long = 6

    Public Const cstENTRY_KEITAI_TANMATU2 As Long = 7

    Public Const cstENTRY_KEITAI_TANMATU3 As Long = 8

    Public Const cstENTRY_KEITAI_TANMATU4 As Long = 9

    Public Const cstENTRY_3DIMENSION As Long = 10   '3次元測定

    Public Const cstENTRY_KEISOKU_SHOGEN_HANTEI As Long = 11    '計測者判定

    Public Const cstENTRY_CHUDAN As Long = 12      '中断

    Public Const cstENTRY_ZENKAI_SINSA As Long = 19

#End Region

    ''' <summary>
    ''' Being private, the constructor stops the class from being created with New, even inside the
    ''' program's own assembly.
    ''' </summary>
    Private Sub New()
        Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class

''' <summary>
''' 車台番号同一性（0:一致せず 1:一致 Null:未チェック、Null は cstNULL_LONG で読まれる）
''' </summary>
Public Enum ShadaiDoitsuType As Long
    ''' <summary>
    ''' The only member is bound to the null sentinel, so a null value loaded as cstNULL_LONG
    ''' compares equal to SHADAI_MISHINSA.
    ''' </summary>
    SHADAI_MISHINSA = CommonConst.cstNULL_LONG
End Enum

''' <summary>
''' 原動機型式同一（コードグループ C024：1・2・3、既定 2）
''' </summary>
Public Enum GendokiDoitsuType As Long
    ''' <summary>
    ''' The default described in the summary, 2, is this member's value, and the other member takes
    ''' 3.
    ''' </summary>
    GENDOKI_MISHINSA = 2
    GENDOKI_HATTEN_TEKKYO = 3
End Enum
