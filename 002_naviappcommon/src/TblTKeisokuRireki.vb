' Holds one row of T_KEISOKU_RIREKI, plus a course name from M_SHINSA_COURSE, as private fields
' behind plain get/set properties. Numbers start at -99999999, strings at String.Empty and dates
' at Nothing. A caller sets Jimusho_code, Shaken_id, Tsusan_count and Entry_function, then calls
' SelectKeisokuRireki, which builds one SQL statement from those fields and keeps the row with the
' highest LIST_COUNT. On a hit setProperty copies that row into every field by column name; on a
' miss clrProperty resets every field, keys included. CloneCopy returns a member-by-member copy,
' and each method logs through log4net and rethrows failures.
Option Strict On

Imports System.Text
Imports Oracle.DataAccess.Client
''' -----------------------------------------------------------------------------
''' Project	 : navi_common
''' Class	 : common.TblTKeisokuRireki
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' T_KEISOKU_RIREKI　管理クラス
''' </summary>
''' -----------------------------------------------------------------------------
Public Class TblTKeisokuRireki
    Implements ICloneable

    ' ログ出力インタフェース
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType)

#Region " プロパティ "
    ''' <summary>事務所コード</summary>
    Private m_strJimusho_code As String = String.Empty

    ''' <summary> 車検ID</summary>
    Private m_lngShaken_id As Long = -99999999

    ''' <summary>通算回数</summary>
    Private m_lngTsusan_count As Long = -99999999

    ''' <summary>入力機能</summary>
    Private m_lngEntry_function As Long = -99999999

    ''' <summary> リストカウント</summary>
    Private m_lngList_count As Long = -99999999

    ''' <summary> プレオプショングループ№</summary>
    Private m_lngPre_option_no As Long = -99999999

    ''' <summary> 通知書-Ⅰ</summary>
    Private m_lngTsuchisyo1 As Long = -99999999

    ''' <summary>検査種別</summary>
    Private m_strKensa_kind As String = String.Empty

    ''' <summary> 前軸</summary>
    Private m_lngShaft_front As Long = -99999999

    ''' <summary> 後軸</summary>
    Private m_lngShaft_rear As Long = -99999999

    ''' <summary>　オプテーション合計</summary>
    Private m_lngOption_total As Long = -99999999

    ''' <summary>車台番号　</summary>
    Private m_strShadai_no As String = String.Empty

    ''' <summary>シリアル№　</summary>
    Private m_strSerial_no As String = String.Empty

    ''' <summary>型式　</summary>
    Private m_strKatashiki As String = String.Empty

    ''' <summary>原動機型式　</summary>
    Private m_strGendoki_katashiki As String = String.Empty

    ''' <summary>原動機と表示・検査対象者統一　</summary>
    Private m_lngGendoki_doitsu As Long = -99999999

    ''' <summary>登録番号　（その他データ）</summary>
    Private m_strNo_plate_shikyoku As String = String.Empty

    ''' <summary>登録番号　（その他データ）</summary>
    Private m_strNo_plate_bunrui As String = String.Empty

    ''' <summary>登録番号　（その他データ）</summary>
    Private m_strNo_plate_kana As String = String.Empty

    ''' <summary>登録番号　（その他データ）</summary>
    Private m_strNo_plate_bango As String = String.Empty

    ''' <summary>車名コード　（その他データ）</summary>
    Private m_strShamei_code As String = String.Empty

    ''' <summary>車名　（その他データ）</summary>
    Private m_strShamei As String = String.Empty

    ''' <summary>書類上と検査対象者の統一　</summary>
    Private m_lngShorui_doitsu As Long = -99999999

    ''' <summary>型式指定番号　（その他データ）</summary>
    Private m_strKatashiki_shitei_no As String = String.Empty

    ''' <summary>類別区分番号　（その他データ）</summary>
    Private m_strRuibetsu_kubun_no As String = String.Empty

    ''' <summary>
    ''' Holds the COURSE_ID column and, unlike its neighbours, has no summary. The SQL joins
    ''' M_SHINSA_COURSE on the stored COURSE_ID and JIMUSHO_CODE columns, not on this field, so the
    ''' value here only mirrors what setProperty loaded and never steers a query.
    ''' </summary>
    Private m_strCourse_id As String = String.Empty

    ''' <summary>入庫回数　（その他データ）</summary>
    Private m_lngEnter_count As Long = -99999999

    ''' <summary>種別　（その他データ）</summary>
    Private m_lngShubetsu As Long = -99999999

    ''' <summary>用途　（その他データ）</summary>
    Private m_strYoto As String = String.Empty

    ''' <summary>事業用適否　（その他データ）</summary>
    Private m_lngJigyoyo_tekihi As Long = -99999999

    ''' <summary>型式　（その他データ）</summary>
    Private m_strKeijyo_code As String = String.Empty

    ''' <summary>形状　（その他データ）</summary>
    Private m_strKeijyo As String = String.Empty

    ''' <summary>軸重測定・GUSに有がある場合"1"　</summary>
    Private m_lngHas_gus_report As Long = -99999999

    ''' <summary>軸重測定・その他報告書に有がある場合"1"　</summary>
    Private m_lngHas_other_report As Long = -99999999


    ''' <summary>重量_定員積車前後_前輪</summary>
    Private m_lngJyuryo_teiin_ff As Long = -99999999

    ''' <summary>重量_定員積車前後_後輪</summary>
    Private m_lngJyuryo_teiin_fr As Long = -99999999

    ''' <summary>重量_定員積車前後_計</summary>
    Private m_lngJyuryo_teiin_f_total As Long = -99999999

    ''' <summary>重量_定員積車前後_計　測定種類</summary>
    Private m_lngKind_jyuryo_teiin_f_total As Long = -99999999

    ''' <summary>重量_定員積車前後_前輪</summary>
    Private m_lngJyuryo_teiin_rf As Long = -99999999

    ''' <summary>重量_定員積車前後_後輪</summary>
    Private m_lngJyuryo_teiin_rr As Long = -99999999

    ''' <summary>重量_定員積車前後_計</summary>
    Private m_lngJyuryo_teiin_r_total As Long = -99999999

    ''' <summary>重量_定員積車前後_計　測定種類</summary>
    Private m_lngKind_jyuryo_teiin_r_total As Long = -99999999

    ''' <summary>重量_定員積車前後_総計</summary>
    Private m_lngJyuryo_teiin_total As Long = -99999999

    ''' <summary>重量_定員積車前後_総計  測定種類</summary>
    Private m_lngKind_jyuryo_teiin_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_前輪</summary>
    Private m_lngC_jyuryo_teiin_ff As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_後輪</summary>
    Private m_lngC_jyuryo_teiin_fr As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_計</summary>
    Private m_lngC_jyuryo_teiin_f_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_計　測定種類</summary>
    Private m_lngKind_c_jyuryo_teiin_f_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_前輪</summary>
    Private m_lngC_jyuryo_teiin_rf As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_後輪</summary>
    Private m_lngC_jyuryo_teiin_rr As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_計</summary>
    Private m_lngC_jyuryo_teiin_r_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_計  測定種類</summary>
    Private m_lngKind_c_jyuryo_teiin_r_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_総計</summary>
    Private m_lngC_jyuryo_teiin_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_総計  測定種類</summary>
    Private m_lngKind_c_jyuryo_teiin_total As Long = -99999999

    ''' <summary>重量_最大積載量積載状態_前輪</summary>
    Private m_lngSaidai_sekisai_ff As Long = -99999999

    ''' <summary>重量_最大積載量積載状態_後輪</summary>
    Private m_lngSaidai_sekisai_fr As Long = -99999999

    ''' <summary>重量_最大積載量積載状態_計</summary>
    Private m_lngSaidai_sekisai_f_total As Long = -99999999

    ''' <summary>重量_最大積載量積載状態_計　測定種類</summary>
    Private m_lngKind_saidai_sekisai_f_total As Long = -99999999

    ''' <summary>重量_最大積載量積載状態_前輪</summary>
    Private m_lngSaidai_sekisai_rf As Long = -99999999

    ''' <summary>重量_最大積載量積載状態_後輪</summary>
    Private m_lngSaidai_sekisai_rr As Long = -99999999

    ''' <summary>重量_最大積載量積載状態_計</summary>
    Private m_lngSaidai_sekisai_r_total As Long = -99999999

    ''' <summary>重量_最大積載量積載状態_計　測定種類</summary>
    Private m_lngKind_saidai_sekisai_r_total As Long = -99999999

    ''' <summary>重量_最大積載量積載状態_総計</summary>
    Private m_lngSaidai_sekisai_total As Long = -99999999

    ''' <summary>重量_最大積載量積載状態_総計　測定種類</summary>
    Private m_lngKind_saidai_sekisai_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_前輪</summary>
    Private m_lngC_saidai_sekisai_ff As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_後輪</summary>
    Private m_lngC_saidai_sekisai_fr As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_計</summary>
    Private m_lngC_saidai_sekisai_f_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_計　測定種類</summary>
    Private m_lngKind_c_saidai_sekisai_f_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_前輪</summary>
    Private m_lngC_saidai_sekisai_rf As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_後輪</summary>
    Private m_lngC_saidai_sekisai_rr As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_計</summary>
    Private m_lngC_saidai_sekisai_r_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_計　測定種類</summary>
    Private m_lngKind_c_saidai_sekisai_r_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_総計</summary>
    Private m_lngC_saidai_sekisai_total As Long = -99999999

    ''' <summary>重量_最大積載量積車前後_総計　測定種類</summary>
    Private m_lngKind_c_saidai_sekisai_total As Long = -99999999

    ''' <summary>重量_車輌重量前後_前輪</summary>
    Private m_lngSharyo_jyuryo_ff As Long = -99999999

    ''' <summary>重量_車輌重量前後_後輪</summary>
    Private m_lngSharyo_jyuryo_fr As Long = -99999999

    ''' <summary>重量_車輌重量前後_計</summary>
    Private m_lngSharyo_jyuryo_f_total As Long = -99999999

    ''' <summary>重量_車輌重量前後_計　測定種類</summary>
    Private m_lngKind_sharyo_jyuryo_f_total As Long = -99999999

    ''' <summary>重量_車輌重量前後_前輪</summary>
    Private m_lngSharyo_jyuryo_rf As Long = -99999999

    ''' <summary>重量_車輌重量前後_後輪</summary>
    Private m_lngSharyo_jyuryo_rr As Long = -99999999

    ''' <summary>重量_車輌重量前後_計</summary>
    Private m_lngSharyo_jyuryo_r_total As Long = -99999999

    ''' <summary>重量_車輌重量前後_計　測定種類</summary>
    Private m_lngKind_sharyo_jyuryo_r_total As Long = -99999999

    ''' <summary>重量_車輌重量前後_総計</summary>
    Private m_lngSharyo_jyuryo_total As Long = -99999999

    ''' <summary>重量_車輌重量前後_総計　測定種類</summary>
    Private m_lngKind_sharyo_jyuryo_total As Long = -99999999

    ''' <summary>重量_空車時前後_前輪</summary>
    Private m_lngSo_jyuryo_ff As Long = -99999999

    ''' <summary>重量_空車時前後_前輪  測定種類</summary>
    Private m_lngKind_so_jyuryo_ff As Long = -99999999

    ''' <summary>重量_空車時前後_後輪</summary>
    Private m_lngSo_jyuryo_fr As Long = -99999999

    ''' <summary>重量_空車時前後_後輪  測定種類</summary>
    Private m_lngKind_so_jyuryo_fr As Long = -99999999

    ''' <summary>重量_空車時前後_計</summary>
    Private m_lngSo_jyuryo_f_total As Long = -99999999

    ''' <summary>重量_空車時前後_計　測定種類</summary>
    Private m_lngKind_so_jyuryo_f_total As Long = -99999999

    ''' <summary>重量_空車時前後_前輪</summary>
    Private m_lngSo_jyuryo_rf As Long = -99999999

    ''' <summary>重量_空車時前後_前輪  測定種類</summary>
    Private m_lngKind_so_jyuryo_rf As Long = -99999999

    ''' <summary>重量_空車時前後_後輪</summary>
    Private m_lngSo_jyuryo_rr As Long = -99999999

    ''' <summary>重量_空車時前後_後輪  測定種類</summary>
    Private m_lngKind_so_jyuryo_rr As Long = -99999999

    ''' <summary>重量_空車時前後_計</summary>
    Private m_lngSo_jyuryo_r_total As Long = -99999999

    ''' <summary>重量_空車時前後_計  測定種類</summary>
    Private m_lngKind_so_jyuryo_r_total As Long = -99999999

    ''' <summary>重量_空車時前後_総計</summary>
    Private m_lngSo_jyuryo_total As Long = -99999999

    ''' <summary>重量_空車時前後_総計  測定種類</summary>
    Private m_lngKind_so_jyuryo_total As Long = -99999999

    ''' <summary>重量_最大積載量時前後_前輪</summary>
    Private m_lngC_so_jyuryo_ff As Long = -99999999

    ''' <summary>重量_最大積載量時前後_前輪  測定種類</summary>
    Private m_lngKind_c_so_jyuryo_ff As Long = -99999999

    ''' <summary>重量_最大積載量時前後_後輪</summary>
    Private m_lngC_so_jyuryo_fr As Long = -99999999

    ''' <summary>重量_最大積載量時前後_後輪  測定種類</summary>
    Private m_lngKind_c_so_jyuryo_fr As Long = -99999999

    ''' <summary>重量_最大積載量時前後_計</summary>
    Private m_lngC_so_jyuryo_f_total As Long = -99999999

    ''' <summary>重量_最大積載量時前後_計　測定種類</summary>
    Private m_lngKind_c_so_jyuryo_f_total As Long = -99999999

    ''' <summary>重量_最大積載量時前後_前輪</summary>
    Private m_lngC_so_jyuryo_rf As Long = -99999999

    ''' <summary>重量_最大積載量時前後_前輪  測定種類</summary>
    Private m_lngKind_c_so_jyuryo_rf As Long = -99999999

    ''' <summary>重量_最大積載量時前後_後輪</summary>
    Private m_lngC_so_jyuryo_rr As Long = -99999999

    ''' <summary>重量_最大積載量時前後_後輪  測定種類</summary>
    Private m_lngKind_c_so_jyuryo_rr As Long = -99999999

    ''' <summary>重量_最大積載量時前後_計</summary>
    Private m_lngC_so_jyuryo_r_total As Long = -99999999

    ''' <summary>重量_最大積載量時前後_計  測定種類</summary>
    Private m_lngKind_c_so_jyuryo_r_total As Long = -99999999

    ''' <summary>重量_最大積載量時前後_総計</summary>
    Private m_lngC_so_jyuryo_total As Long = -99999999

    ''' <summary>重量_最大積載量時前後_総計  測定種類</summary>
    Private m_lngKind_c_so_jyuryo_total As Long = -99999999

    ''' <summary>定員（大人）</summary>
    Private m_lngTeiin_adult As Long = -99999999

    ''' <summary>定員（子供）</summary>
    Private m_lngTeiin_child As Long = -99999999

    ''' <summary>最大積載量（大人）</summary>
    Private m_lngC_teiin_adult As Long = -99999999

    ''' <summary>最大積載量（子供）</summary>
    Private m_lngC_teiin_child As Long = -99999999

    ''' <summary>計測サイズ_車体_長さ</summary>
    Private m_lngBody_length As Long = -99999999

    ''' <summary>計測サイズ_車体_長さ_3D計測</summary>
    Private m_lngIs_3d_body_length As Long = -99999999

    ''' <summary>計測サイズ_車体_幅</summary>
    Private m_lngBody_width As Long = -99999999

    ''' <summary>計測サイズ_車体_幅_3D計測</summary>
    Private m_lngIs_3d_body_width As Long = -99999999

    ''' <summary>計測サイズ_車体_高さ</summary>
    Private m_lngBody_height As Long = -99999999

    ''' <summary>計測サイズ_車体_高さ_3D計測</summary>
    Private m_lngIs_3d_body_height As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態_長さ</summary>
    Private m_lngC_body_length As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態_長さ_3D計測</summary>
    Private m_lngIs_3d_c_body_length As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態_幅</summary>
    Private m_lngC_body_width As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態_幅_3D計測</summary>
    Private m_lngIs_3d_c_body_width As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態_高さ</summary>
    Private m_lngC_body_height As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態_高さ_3D計測</summary>
    Private m_lngIs_3d_c_body_height As Long = -99999999

    ''' <summary>計測サイズ_内寸_長さ</summary>
    Private m_lngInner_length As Long = -99999999

    ''' <summary>計測サイズ_内寸_長さ_3D計測</summary>
    Private m_lngIs_3d_inner_length As Long = -99999999

    ''' <summary>計測サイズ_内寸_幅</summary>
    Private m_lngInner_width As Long = -99999999

    ''' <summary>計測サイズ_内寸_幅_3D計測</summary>
    Private m_lngIs_3d_inner_width As Long = -99999999

    ''' <summary>計測サイズ_内寸_高さ</summary>
    Private m_lngInner_height As Long = -99999999

    ''' <summary>計測サイズ_内寸_高さ_3D計測</summary>
    Private m_lngIs_3d_inner_height As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_長さ</summary>
    Private m_lngC_inner_length As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_長さ_3D計測</summary>
    Private m_lngIs_3d_c_inner_length As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_幅</summary>
    Private m_lngC_inner_width As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_幅_3D計測</summary>
    Private m_lngIs_3d_c_inner_width As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_高さ</summary>
    Private m_lngC_inner_height As Long = -99999999

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_高さ_3D計測</summary>
    Private m_lngIs_3d_c_inner_height As Long = -99999999

    ''' <summary>燃料種類区分--　参照【択】</summary>
    Private m_strFuel_kind As String = String.Empty

    ''' <summary>燃料種類テキスト　（燃料種類区分が14:その他の場合は接頭辞付き）</summary>
    Private m_strFuel_text As String = String.Empty

    ''' <summary>小数点第２位　</summary>
    Private m_dblHaikiryo As Double = -99999999

    ''' <summary>燃焼室容量　（燃料種類区分が26(電気)の場合にはkw（キロワット）を格納）</summary>
    Private m_lngLiter_kw As Long = -99999999

    ''' <summary>ロータリーフラグ　</summary>
    Private m_lngIs_rotary As Long = -99999999

    ''' <summary> ローター数</summary>
    Private m_lngRotor_count As Long = -99999999

    ''' <summary> 車体色</summary>
    Private m_strBody_color As String = String.Empty

    ''' <summary> タンク数</summary>
    Private m_lngTank_count As Long = -99999999

    ''' <summary>タンク容量１　</summary>
    Private m_lngTank_capa_1 As Long = -99999999

    ''' <summary>タンク容量２　</summary>
    Private m_lngTank_capa_2 As Long = -99999999

    ''' <summary>タンク容量３　</summary>
    Private m_lngTank_capa_3 As Long = -99999999

    ''' <summary>タンク容量４　</summary>
    Private m_lngTank_capa_4 As Long = -99999999

    ''' <summary>タンク容量５　</summary>
    Private m_lngTank_capa_5 As Long = -99999999

    ''' <summary>タンク容量６　</summary>
    Private m_lngTank_capa_6 As Long = -99999999

    ''' <summary>タイヤサイズ前輪　</summary>
    Private m_strTire_size_ff As String = String.Empty

    ''' <summary>タイヤサイズ前輪　</summary>
    Private m_strTire_size_fr As String = String.Empty

    ''' <summary>タイヤサイズ前輪　</summary>
    Private m_strTire_size_rf As String = String.Empty

    ''' <summary>タイヤサイズ前輪　</summary>
    Private m_strTire_size_rr As String = String.Empty

    ''' <summary> ロードインデックス前輪</summary>
    Private m_lngRoad_index_ff As Long = -99999999

    ''' <summary> ロードインデックス後輪</summary>
    Private m_lngRoad_index_fr As Long = -99999999

    ''' <summary> ロードインデックス前輪</summary>
    Private m_lngRoad_index_rf As Long = -99999999

    ''' <summary> ロードインデックス後輪</summary>
    Private m_lngRoad_index_rr As Long = -99999999

    ''' <summary> 軸重_前軸</summary>
    Private m_lngJiku_jyu_ff As Long = -99999999

    ''' <summary> 軸重_前軸</summary>
    Private m_lngJiku_jyu_fr As Long = -99999999

    ''' <summary> 軸重_後軸</summary>
    Private m_lngJiku_jyu_rf As Long = -99999999

    ''' <summary> 軸重_後軸</summary>
    Private m_lngJiku_jyu_rr As Long = -99999999

    ''' <summary>軸重_前軸_後軸</summary>
    Private m_lngJiku_jyu_total As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ幅</summary>
    Private m_lngKyoyo_fuka_ff As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ幅</summary>
    Private m_lngKyoyo_fuka_fr As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ幅</summary>
    Private m_lngKyoyo_fuka_rf As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ幅</summary>
    Private m_lngKyoyo_fuka_rr As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ本数</summary>
    Private m_lngKyoyo_fuka_honsu_ff As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ本数</summary>
    Private m_lngKyoyo_fuka_honsu_fr As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ本数</summary>
    Private m_lngKyoyo_fuka_honsu_rf As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ本数</summary>
    Private m_lngKyoyo_fuka_honsu_rr As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_かさ替え係数</summary>
    Private m_dblKyoyo_fuka_keisu_ff As Double = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_かさ替え係数</summary>
    Private m_dblKyoyo_fuka_keisu_fr As Double = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_かさ替え係数</summary>
    Private m_dblKyoyo_fuka_keisu_rf As Double = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_かさ替え係数</summary>
    Private m_dblKyoyo_fuka_keisu_rr As Double = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_計</summary>
    Private m_lngKyoyo_fuka_total_ff As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_計</summary>
    Private m_lngKyoyo_fuka_total_fr As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_計</summary>
    Private m_lngKyoyo_fuka_total_rf As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_計</summary>
    Private m_lngKyoyo_fuka_total_rr As Long = -99999999

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_記号</summary>
    Private m_strKyoyo_fuka_kigo_ff As String = String.Empty

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_記号</summary>
    Private m_strKyoyo_fuka_kigo_fr As String = String.Empty

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_記号</summary>
    Private m_strKyoyo_fuka_kigo_rf As String = String.Empty

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_記号</summary>
    Private m_strKyoyo_fuka_kigo_rr As String = String.Empty

    ''' <summary> 切り替え式か否か(前軸) 1:切り替え式で無い　2:切り替え式</summary>
    Private m_lngIs_single_ff As Long = -99999999

    ''' <summary> 切り替え式か否か(前軸) 1:切り替え式で無い　2:切り替え式</summary>
    Private m_lngIs_single_fr As Long = -99999999

    ''' <summary> 切り替え式か否か(後軸) 1:切り替え式で無い　2:切り替え式</summary>
    Private m_lngIs_single_rf As Long = -99999999

    ''' <summary> 切り替え式か否か(後軸) 1:切り替え式で無い　2:切り替え式</summary>
    Private m_lngIs_single_rr As Long = -99999999

    ''' <summary>低速・高速　（文字）</summary>
    Private m_strKyoyo_fuka_speed As String = String.Empty

    ''' <summary>改造等時緯　元号</summary>
    Private m_lngKaizo_gengo As Long = -99999999

    ''' <summary>改造等時緯　１　年</summary>
    Private m_lngKaizo_year As Long = -99999999

    ''' <summary>改造等時緯　２　月</summary>
    Private m_lngKaizo_month As Long = -99999999

    ''' <summary>改造等時緯　３　日</summary>
    Private m_lngKaizo_day As Long = -99999999

    ''' <summary>決済等（その他データ）</summary>
    Private m_strKessai_shikyoku As String = String.Empty

    ''' <summary> 決済等 番号（その他データ）</summary>
    Private m_strKaizo_document_no As String = String.Empty

    ''' <summary> ホイールベース_前1-2</summary>
    Private m_lngWheelbase_f_12 As Long = -99999999

    ''' <summary> ホイールベース3D計測(前1-2)  0:直接入力 1:3D計測</summary>
    Private m_lngIs_3d_wheelbase_f_12 As Long = -99999999

    ''' <summary> ホイールベース_後1-2</summary>
    Private m_lngWheelbase_r_12 As Long = -99999999

    ''' <summary> ホイールベース3D計測(後1-2)  0:直接入力 1:3D計測</summary>
    Private m_lngIs_3d_wheelbase_r_12 As Long = -99999999

    ''' <summary> ホイールベース_後2-3</summary>
    Private m_lngWheelbase_r_23 As Long = -99999999

    ''' <summary> ホイールベース_後3-4</summary>
    Private m_lngWheelbase_r_34 As Long = -99999999

    ''' <summary> ホイールベース_最大_前軸起点最後軸重点</summary>
    Private m_lngWheelbase_max As Long = -99999999

    ''' <summary> ホイールベース3D計測(最大)  0:直接入力 1:3D計測</summary>
    Private m_lngIs_3d_wheelbase_max As Long = -99999999

    ''' <summary> トレーラーもしくは被けん引車の長さ</summary>
    Private m_lngTrailer_length As Long = -99999999

    ''' <summary> ホイールベース_前軸-最終輪</summary>
    Private m_dblWheelbase_calc As Double = -99999999

    ''' <summary> 型式(右番号１)</summary>
    Private m_lngKeisha_kind_right As Long = -99999999

    ''' <summary> 角度(右番号１)</summary>
    Private m_lngKeisha_angle_right As Long = -99999999

    ''' <summary> 型式(左番号１)</summary>
    Private m_lngKeisha_kind_left As Long = -99999999

    ''' <summary> 角度(左番号１)</summary>
    Private m_lngKeisha_angle_left As Long = -99999999

    ''' <summary> 軸重_前軸パンパー距離</summary>
    Private m_lngOverhang As Long = -99999999

    ''' <summary> 3D計測(オーバーハング) 0:直接入力 1:3D計測</summary>
    Private m_lngIs_3d_overhang As Long = -99999999

    ''' <summary> 流体積　（その他データ）</summary>
    Private m_lngOverhang_inner As Long = -99999999

    ''' <summary> 3D計測(オーバーハング_内) 0:直接入力 1:3D計測</summary>
    Private m_lngIs_3d_overhang_inner As Long = -99999999

    ''' <summary> はみ出し判定　（その他データ）</summary>
    Private m_lngOverhang_hantei As Long = -99999999

    ''' <summary>過重接地量　（その他データ）</summary>
    Private m_lngKajyu_ratio As Long = -99999999

    ''' <summary> 過重接地量測定種類　（その他データ）</summary>
    Private m_lngKind_kajyu_ratio As Long = -99999999

    ''' <summary>過重接地量　（その他データ）</summary>
    Private m_lngC_kajyu_ratio As Long = -99999999

    ''' <summary> 過重接地量測定種類　（その他データ）</summary>
    Private m_lngKind_c_kajyu_ratio As Long = -99999999

    ''' <summary>車軸の　（その他データ）</summary>
    Private m_dblCarrier_offset As Double = -99999999

    ''' <summary>車軸の　（その他データ）3D計測(キャリヤオフセット) 0:直接入力 1:3D計測</summary>
    Private m_lngIs_3d_carrier_offset As Long = -99999999

    ''' <summary>車軸の計測　（その他データ）</summary>
    Private m_dblC_carrier_offset As Double = -99999999

    ''' <summary>車軸の計測　（その他データ）3D計測(個別キャリヤオフセット) 0:直接入力 1:3D計測</summary>
    Private m_lngIs_3d_c_carrier_offset As Long = -99999999

    ''' <summary>流体積の計測　（その他データ）</summary>
    Private m_lngC_overhang As Long = -99999999

    ''' <summary>流体積の計測　（その他データ）</summary>
    Private m_lngC_overhang_inner As Long = -99999999

    ''' <summary>タンクの状態設置　（その他データ）</summary>
    Private m_lngTank_offset1 As Long = -99999999

    ''' <summary>タンクの状態設置　（その他データ）</summary>
    Private m_lngTank_offset2 As Long = -99999999

    ''' <summary> 手書き検査の有 1:有</summary>
    Private m_lngHas_tegaki_kensa As Long = -99999999

    ''' <summary> 手書き検査回数</summary>
    Private m_lngTegaki_kensa_count As Long = -99999999

    ''' <summary> 機械検査の有 1:手書き検査と別に計測した場合 2:機械検査で計測した場合</summary>
    Private m_lngHas_kikai_kensa As Long = -99999999

    ''' <summary> 機械検査回数</summary>
    Private m_lngKikai_kensa_count As Long = -99999999

    ''' <summary> 備考 長文テキスト型</summary>
    Private m_strBiko_text As String = String.Empty

    ''' <summary> 入力職員ID </summary>
    Private m_strEntry_shokuin_id As String = String.Empty

    ''' <summary> 入力日時</summary>
    Private m_datEntry_date As Date = Nothing

    ''' <summary> 総合判定  1:適合 2:不適合</summary>
    Private m_strHantei As String = String.Empty

    ''' <summary> 訂正理由 1:計測ミス等による訂正 2:出力に係る帳票不適合による訂正 </summary>
    Private m_strTeisei_riyu As String = String.Empty

    ''' <summary> 判定職員ID </summary>
    Private m_strHantei_shokuin_id As String = String.Empty

    ''' <summary> 判定日時</summary>
    Private m_datHantei_date As Date = Nothing

    ''' <summary> データ作成日時</summary>
    Private m_datCreate_date As Date = Nothing

    ''' <summary> 更新日時</summary>
    Private m_datLastupdate As Date = Nothing

    ''' <summary>コース名</summary>
    Private m_strCourse_name As String = String.Empty

    ''' <summary> 車台番号（1行目：左、右）</summary>
    Private m_strShadai_no_dakoku_1 As String = String.Empty

    ''' <summary> 車台番号（2行目：中央）</summary>
    Private m_strShadai_no_dakoku_2 As String = String.Empty

    ''' <summary> 型式漢字（BF以前）</summary>
    Private m_strKatashiki_kanji As String = String.Empty

    ''' <summary> 原動機型式（1行目：左、右）</summary>
    Private m_strGendoki_katashiki_dakoku_1 As String = String.Empty

    ''' <summary> 原動機型式（2行目：中央）</summary>
    Private m_strGendoki_katashiki_dakoku_2 As String = String.Empty

    ''' <summary>車台番号が標準記載例と一致するかどうか。 ※ダコク判定実施時のみ設定　0:一致せず 1:一致（Null:未チェック)※</summary>
    Private m_lngShadai_no_doitsu As Long = -99999999

    ''' <summary>デフォルトの備考が変更されたか（比較用）</summary>
    Private m_lngIs_Biko_Update As Long = -99999999
    ''' <summary>軸重 前軸　用途区分ありの場合</summary>
    Private m_jiku_jyu_f As Long = -99999999
    ''' <summary>軸重 後軸　用途区分ありの場合</summary>
    Private m_jiku_jyu_r As Long = -99999999
#End Region
#Region " プロパティ設定 "
    ''' <summary>事務所コード</summary>
    Public Property Jimusho_code() As String
        Set(ByVal Value As String)
            ' Jimusho_code is one of the four keys SelectKeisokuRireki reads. It is passed through
            ' AddSQuot and written into both the MAX subquery and the outer WHERE, so it must be
            ' set before that call. No check is made here, so an empty string is accepted and
            ' simply becomes the filter value.
            m_strJimusho_code = Value
        End Set
        Get
            ' Returns String.Empty until a value is set or loaded, and again after clrProperty,
            ' which clears this key along with every other field.
            Return m_strJimusho_code
        End Get
    End Property

    ''' <summary> 車検ID</summary>
    Public Property Shaken_id() As Long
        Set(ByVal Value As Long)
            ' Shaken_id is concatenated straight into the SQL as a number for both the T2 and the
            ' T1 filter. If it is never set, the query filters on -99999999, so only rows that
            ' store that value could match.
            m_lngShaken_id = Value
        End Set
        Get
            ' After a successful load this holds the SHAKEN_ID of the returned row, which equals
            ' the filter value because the outer WHERE required it.
            Return m_lngShaken_id
        End Get
    End Property

    ''' <summary>通算回数</summary>
    Public Property Tsusan_count() As Long
        Set(ByVal Value As Long)
            ' Tsusan_count is the third key of SelectKeisokuRireki and goes into the SQL the same
            ' way as Shaken_id. Any Long is accepted, negative values included, and is used as the
            ' filter unchanged.
            m_lngTsusan_count = Value
        End Set
        Get
            ' Holds -99999999 until a value is set or a row is loaded, and returns to it after
            ' clrProperty.
            Return m_lngTsusan_count
        End Get
    End Property

    ''' <summary>入力機能</summary>
    Public Property Entry_function() As Long
        Set(ByVal Value As Long)
            ' Entry_function is the fourth key. Together with the other three it fixes the set of
            ' rows from which the highest LIST_COUNT is chosen, so changing it between calls
            ' selects a different history.
            m_lngEntry_function = Value
        End Set
        Get
            ' After a load this holds the ENTRY_FUNCTION of the chosen row, the same value that
            ' was used as the filter.
            Return m_lngEntry_function
        End Get
    End Property

    ''' <summary> リストカウント</summary>
    Public Property List_count() As Long
        Set(ByVal Value As Long)
            ' List_count is not a filter. SelectKeisokuRireki picks the row whose LIST_COUNT
            ' equals the maximum for the key, so after a load this holds that maximum, e.g. 3 when
            ' the key has rows numbered 1, 2 and 3. Setting it has no effect on the next query.
            m_lngList_count = Value
        End Set
        Get
            Return m_lngList_count
        End Get
    End Property

    ''' <summary> プレオプショングループ№</summary>
    Public Property Pre_option_no() As Long
        Set(ByVal Value As Long)
            ' Pre_option_no is not read by the SQL either; that filter comes from the lngPreOpNo
            ' argument. After a load it holds the PRE_OPTION_NO of the returned row, which shows
            ' which group was chosen when a negative argument dropped the filter.
            m_lngPre_option_no = Value
        End Set
        Get
            Return m_lngPre_option_no
        End Get
    End Property

    ''' <summary> 通知書-Ⅰ</summary>
    Public Property Tsuchisyo1() As Long
        Set(ByVal Value As Long)
            ' Tsuchisyo1 is loaded from TSUCHISYO1 as a Long and reset to -99999999 by
            ' clrProperty; no code in this class reads it for any decision.
            m_lngTsuchisyo1 = Value
        End Set
        Get
            Return m_lngTsuchisyo1
        End Get
    End Property

    ''' <summary>検査種別</summary>
    Public Property Kensa_kind() As String
        Set(ByVal Value As String)
            ' Kensa_kind is kept as text, not as a number, so setProperty reads KENSA_KIND through
            ' the string helper and clrProperty resets it to String.Empty.
            m_strKensa_kind = Value
        End Set
        Get
            Return m_strKensa_kind
        End Get
    End Property

    ''' <summary> 前軸</summary>
    Public Property Shaft_front() As Long
        Set(ByVal Value As Long)
            ' Shaft_front and Shaft_rear are loaded from SHAFT_FRONT and SHAFT_REAR independently;
            ' nothing here relates them to the per-position weight fields further down.
            m_lngShaft_front = Value
        End Set
        Get
            Return m_lngShaft_front
        End Get
    End Property

    ''' <summary> 後軸</summary>
    Public Property Shaft_rear() As Long
        Set(ByVal Value As Long)
            m_lngShaft_rear = Value
        End Set
        Get
            Return m_lngShaft_rear
        End Get
    End Property

    ''' <summary>　オプテーション合計</summary>
    Public Property Option_total() As Long
        Set(ByVal Value As Long)
            ' Option_total is stored as loaded from OPTION_TOTAL; no code here recomputes it from
            ' other fields.
            m_lngOption_total = Value
        End Set
        Get
            Return m_lngOption_total
        End Get
    End Property

    ''' <summary>車台番号　</summary>
    Public Property Shadai_no() As String
        Set(ByVal Value As String)
            ' Shadai_no sits beside the two Shadai_no_dakoku_ fields and Shadai_no_doitsu; each is
            ' loaded from its own column, and nothing here keeps them consistent with one another.
            m_strShadai_no = Value
        End Set
        Get
            Return m_strShadai_no
        End Get
    End Property

    ''' <summary>シリアル№　</summary>
    Public Property Serial_no() As String
        Set(ByVal Value As String)
            m_strSerial_no = Value
        End Set
        Get
            Return m_strSerial_no
        End Get
    End Property

    ''' <summary>型式　</summary>
    Public Property Katashiki() As String
        Set(ByVal Value As String)
            m_strKatashiki = Value
        End Set
        Get
            Return m_strKatashiki
        End Get
    End Property

    ''' <summary>原動機型式　</summary>
    Public Property Gendoki_katashiki() As String
        Set(ByVal Value As String)
            ' Gendoki_katashiki is paired by name with Gendoki_doitsu and the two
            ' Gendoki_katashiki_dakoku_ fields, but each is loaded and cleared on its own.
            m_strGendoki_katashiki = Value
        End Set
        Get
            Return m_strGendoki_katashiki
        End Get
    End Property

    ''' <summary>原動機と表示・検査対象者統一　</summary>
    Public Property Gendoki_doitsu() As Long
        Set(ByVal Value As Long)
            m_lngGendoki_doitsu = Value
        End Set
        Get
            Return m_lngGendoki_doitsu
        End Get
    End Property

    ''' <summary>登録番号　（その他データ）</summary>
    Public Property No_plate_shikyoku() As String
        Set(ByVal Value As String)
            ' The four No_plate_ values are separate strings loaded from their own columns; this
            ' class never joins them into one registration text.
            m_strNo_plate_shikyoku = Value
        End Set
        Get
            Return m_strNo_plate_shikyoku
        End Get
    End Property

    ''' <summary>登録番号　（その他データ）</summary>
    Public Property No_plate_bunrui() As String
        Set(ByVal Value As String)
            m_strNo_plate_bunrui = Value
        End Set
        Get
            Return m_strNo_plate_bunrui
        End Get
    End Property

    ''' <summary>登録番号　（その他データ）</summary>
    Public Property No_plate_kana() As String
        Set(ByVal Value As String)
            m_strNo_plate_kana = Value
        End Set
        Get
            Return m_strNo_plate_kana
        End Get
    End Property

    ''' <summary>登録番号　（その他データ）</summary>
    Public Property No_plate_bango() As String
        Set(ByVal Value As String)
            m_strNo_plate_bango = Value
        End Set
        Get
            Return m_strNo_plate_bango
        End Get
    End Property

    ''' <summary>車名コード　（その他データ）</summary>
    Public Property Shamei_code() As String
        Set(ByVal Value As String)
            m_strShamei_code = Value
        End Set
        Get
            Return m_strShamei_code
        End Get
    End Property

    ''' <summary>車名　（その他データ）</summary>
    Public Property Shamei() As String
        Set(ByVal Value As String)
            m_strShamei = Value
        End Set
        Get
            Return m_strShamei
        End Get
    End Property

    ''' <summary>書類上と検査対象者の統一　（その他データ）</summary>
    Public Property Shorui_doitsu() As Long
        Set(ByVal Value As Long)
            ' Shorui_doitsu is read as a Long from SHORUI_DOITSU; a caller that tests it against a
            ' flag value should also expect the -99999999 starting value when nothing was loaded.
            m_lngShorui_doitsu = Value
        End Set
        Get
            Return m_lngShorui_doitsu
        End Get
    End Property

    ''' <summary>型式指定番号　（その他データ）</summary>
    Public Property Katashiki_shitei_no() As String
        Set(ByVal Value As String)
            m_strKatashiki_shitei_no = Value
        End Set
        Get
            Return m_strKatashiki_shitei_no
        End Get
    End Property

    ''' <summary>類別区分番号　（その他データ）</summary>
    Public Property Ruibetsu_kubun_no() As String
        Set(ByVal Value As String)
            m_strRuibetsu_kubun_no = Value
        End Set
        Get
            Return m_strRuibetsu_kubun_no
        End Get
    End Property

    ''' <summary>
    ''' Course_id has no summary. Setting it does not change Course_name, which only comes from the
    ''' M_SHINSA_COURSE join in SelectKeisokuRireki and is refreshed only by another load.
    ''' </summary>
    Public Property Course_id() As String
        Set(ByVal Value As String)
            ' Any string is accepted; the value is written back only by whatever caller persists
            ' this entity, not by this class.
            m_strCourse_id = Value
        End Set
        Get
            ' Returns the COURSE_ID loaded by setProperty, or String.Empty before a load and after
            ' clrProperty.
            Return m_strCourse_id
        End Get
    End Property

    ''' <summary>入庫回数　（その他データ）</summary>
    Public Property Enter_count() As Long
        Set(ByVal Value As Long)
            m_lngEnter_count = Value
        End Set
        Get
            Return m_lngEnter_count
        End Get
    End Property

    ''' <summary>種別　（その他データ）</summary>
    Public Property Shubetsu() As Long
        Set(ByVal Value As Long)
            m_lngShubetsu = Value
        End Set
        Get
            Return m_lngShubetsu
        End Get
    End Property

    ''' <summary>用途　（その他データ）</summary>
    Public Property Yoto() As String
        Set(ByVal Value As String)
            ' Yoto is text while the neighbouring Shubetsu and Jigyoyo_tekihi are Long, so
            ' setProperty uses the string helper for YOTO and the Long helper for the other two.
            m_strYoto = Value
        End Set
        Get
            Return m_strYoto
        End Get
    End Property

    ''' <summary>事業用適否　（その他データ）</summary>
    Public Property Jigyoyo_tekihi() As Long
        Set(ByVal Value As Long)
            m_lngJigyoyo_tekihi = Value
        End Set
        Get
            Return m_lngJigyoyo_tekihi
        End Get
    End Property

    ''' <summary>型式　（その他データ）</summary>
    Public Property Keijyo_code() As String
        Set(ByVal Value As String)
            ' Keijyo_code and Keijyo are two separate string columns, KEIJYO_CODE and KEIJYO;
            ' neither is looked up from the other here.
            m_strKeijyo_code = Value
        End Set
        Get
            Return m_strKeijyo_code
        End Get
    End Property

    ''' <summary>形状　（その他データ）</summary>
    Public Property Keijyo() As String
        Set(ByVal Value As String)
            m_strKeijyo = Value
        End Set
        Get
            Return m_strKeijyo
        End Get
    End Property

    ''' <summary> 軸重測定・GUSに有がある場合"1"　</summary>
    Public Property Has_gus_report() As Long
        Set(ByVal Value As Long)
            ' Has_gus_report and Has_other_report are Long fields read from HAS_GUS_REPORT and
            ' HAS_OTHER_REPORT, so a caller checking for the flag must compare with a number, not
            ' with the string "1" named in the summary.
            m_lngHas_gus_report = Value
        End Set
        Get
            Return m_lngHas_gus_report
        End Get
    End Property

    ''' <summary> 軸重測定・その他報告書に有がある場合"1"　</summary>
    Public Property Has_other_report() As Long
        Set(ByVal Value As Long)
            m_lngHas_other_report = Value
        End Set
        Get
            Return m_lngHas_other_report
        End Get
    End Property

    ''' <summary>重量_定員積車前後_前輪</summary>
    Public Property Jyuryo_teiin_ff() As Long
        Set(ByVal Value As Long)
            ' The Jyuryo_teiin_ values form two groups loaded from same-named columns, _ff, _fr
            ' and _f_total, then _rf, _rr and _r_total, plus an overall _total; only the totals
            ' have a Kind_ partner. Nothing here adds parts into a total, so a caller that edits a
            ' part must update the related total itself.
            m_lngJyuryo_teiin_ff = Value
        End Set
        Get
            Return m_lngJyuryo_teiin_ff
        End Get
    End Property

    ''' <summary>重量_定員積車前後_後輪</summary>
    Public Property Jyuryo_teiin_fr() As Long
        Set(ByVal Value As Long)
            m_lngJyuryo_teiin_fr = Value
        End Set
        Get
            Return m_lngJyuryo_teiin_fr
        End Get
    End Property

    ''' <summary>重量_定員積車前後_計</summary>
    Public Property Jyuryo_teiin_f_total() As Long
        Set(ByVal Value As Long)
            m_lngJyuryo_teiin_f_total = Value
        End Set
        Get
            Return m_lngJyuryo_teiin_f_total
        End Get
    End Property

    ''' <summary>重量_定員積車前後_計　測定種類</summary>
    Public Property Kind_jyuryo_teiin_f_total() As Long
        Set(ByVal Value As Long)
            ' Each Kind_ property sits beside a total and comes from its own KIND_ column. It is
            ' loaded, cleared and copied independently of the value it describes, so one can be
            ' set while the other still holds -99999999.
            m_lngKind_jyuryo_teiin_f_total = Value
        End Set
        Get
            Return m_lngKind_jyuryo_teiin_f_total
        End Get
    End Property

    ''' <summary>重量_定員積車前後_前輪</summary>
    Public Property Jyuryo_teiin_rf() As Long
        Set(ByVal Value As Long)
            ' The _rf and _rr values start the second group of this block; setProperty reads them
            ' right after the first group's Kind_ column, and clrProperty resets them in the same
            ' order.
            m_lngJyuryo_teiin_rf = Value
        End Set
        Get
            Return m_lngJyuryo_teiin_rf
        End Get
    End Property

    ''' <summary>重量_定員積車前後_後輪</summary>
    Public Property Jyuryo_teiin_rr() As Long
        Set(ByVal Value As Long)
            m_lngJyuryo_teiin_rr = Value
        End Set
        Get
            Return m_lngJyuryo_teiin_rr
        End Get
    End Property

    ''' <summary>重量_定員積車前後_計</summary>
    Public Property Jyuryo_teiin_r_total() As Long
        Set(ByVal Value As Long)
            m_lngJyuryo_teiin_r_total = Value
        End Set
        Get
            Return m_lngJyuryo_teiin_r_total
        End Get
    End Property

    ''' <summary>重量_定員積車前後_計  測定種類</summary>
    Public Property Kind_jyuryo_teiin_r_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_jyuryo_teiin_r_total = Value
        End Set
        Get
            Return m_lngKind_jyuryo_teiin_r_total
        End Get
    End Property

    ''' <summary>重量_定員積車前後_総計</summary>
    Public Property Jyuryo_teiin_total() As Long
        Set(ByVal Value As Long)
            ' Jyuryo_teiin_total is loaded from JYURYO_TEIIN_TOTAL and is not derived from the two
            ' group totals; if they disagree, both values are kept as loaded.
            m_lngJyuryo_teiin_total = Value
        End Set
        Get
            Return m_lngJyuryo_teiin_total
        End Get
    End Property

    ''' <summary>重量_定員積車前後_総計  測定種類</summary>
    Public Property Kind_jyuryo_teiin_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_jyuryo_teiin_total = Value
        End Set
        Get
            Return m_lngKind_jyuryo_teiin_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_前輪</summary>
    Public Property C_jyuryo_teiin_ff() As Long
        Set(ByVal Value As Long)
            ' The C_jyuryo_teiin_ properties repeat the Jyuryo_teiin_ layout field for field, each
            ' mapped to a column with a C_ prefix and a KIND_C_ partner on each total.
            m_lngC_jyuryo_teiin_ff = Value
        End Set
        Get
            Return m_lngC_jyuryo_teiin_ff
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_後輪</summary>
    Public Property C_jyuryo_teiin_fr() As Long
        Set(ByVal Value As Long)
            m_lngC_jyuryo_teiin_fr = Value
        End Set
        Get
            Return m_lngC_jyuryo_teiin_fr
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_計</summary>
    Public Property C_jyuryo_teiin_f_total() As Long
        Set(ByVal Value As Long)
            m_lngC_jyuryo_teiin_f_total = Value
        End Set
        Get
            Return m_lngC_jyuryo_teiin_f_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_計　測定種類</summary>
    Public Property Kind_c_jyuryo_teiin_f_total() As Long
        Set(ByVal Value As Long)
            ' Like the other Kind_ fields, this one is independent of its total; a caller filling
            ' C_jyuryo_teiin_f_total should set it explicitly if it matters downstream.
            m_lngKind_c_jyuryo_teiin_f_total = Value
        End Set
        Get
            Return m_lngKind_c_jyuryo_teiin_f_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_前輪</summary>
    Public Property C_jyuryo_teiin_rf() As Long
        Set(ByVal Value As Long)
            m_lngC_jyuryo_teiin_rf = Value
        End Set
        Get
            Return m_lngC_jyuryo_teiin_rf
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_後輪</summary>
    Public Property C_jyuryo_teiin_rr() As Long
        Set(ByVal Value As Long)
            m_lngC_jyuryo_teiin_rr = Value
        End Set
        Get
            Return m_lngC_jyuryo_teiin_rr
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_計</summary>
    Public Property C_jyuryo_teiin_r_total() As Long
        Set(ByVal Value As Long)
            m_lngC_jyuryo_teiin_r_total = Value
        End Set
        Get
            Return m_lngC_jyuryo_teiin_r_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_計  測定種類</summary>
    Public Property Kind_c_jyuryo_teiin_r_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_jyuryo_teiin_r_total = Value
        End Set
        Get
            Return m_lngKind_c_jyuryo_teiin_r_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_総計</summary>
    Public Property C_jyuryo_teiin_total() As Long
        Set(ByVal Value As Long)
            m_lngC_jyuryo_teiin_total = Value
        End Set
        Get
            Return m_lngC_jyuryo_teiin_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_総計  測定種類</summary>
    Public Property Kind_c_jyuryo_teiin_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_jyuryo_teiin_total = Value
        End Set
        Get
            Return m_lngKind_c_jyuryo_teiin_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積載状態_前輪</summary>
    Public Property Saidai_sekisai_ff() As Long
        Set(ByVal Value As Long)
            ' The Saidai_sekisai_ group keeps the same ff/fr/f_total, rf/rr/r_total and total
            ' pattern with a Kind_ partner on each total; the C_saidai_sekisai_ group after it
            ' mirrors it under C_ column names.
            m_lngSaidai_sekisai_ff = Value
        End Set
        Get
            Return m_lngSaidai_sekisai_ff
        End Get
    End Property

    ''' <summary>重量_最大積載量積載状態_後輪</summary>
    Public Property Saidai_sekisai_fr() As Long
        Set(ByVal Value As Long)
            m_lngSaidai_sekisai_fr = Value
        End Set
        Get
            Return m_lngSaidai_sekisai_fr
        End Get
    End Property

    ''' <summary>重量_最大積載量積載状態_計</summary>
    Public Property Saidai_sekisai_f_total() As Long
        Set(ByVal Value As Long)
            m_lngSaidai_sekisai_f_total = Value
        End Set
        Get
            Return m_lngSaidai_sekisai_f_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積載状態_計　測定種類</summary>
    Public Property Kind_saidai_sekisai_f_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_saidai_sekisai_f_total = Value
        End Set
        Get
            Return m_lngKind_saidai_sekisai_f_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積載状態_前輪</summary>
    Public Property Saidai_sekisai_rf() As Long
        Set(ByVal Value As Long)
            m_lngSaidai_sekisai_rf = Value
        End Set
        Get
            Return m_lngSaidai_sekisai_rf
        End Get
    End Property

    ''' <summary>重量_最大積載量積載状態_後輪</summary>
    Public Property Saidai_sekisai_rr() As Long
        Set(ByVal Value As Long)
            m_lngSaidai_sekisai_rr = Value
        End Set
        Get
            Return m_lngSaidai_sekisai_rr
        End Get
    End Property

    ''' <summary>重量_最大積載量積載状態_計</summary>
    Public Property Saidai_sekisai_r_total() As Long
        Set(ByVal Value As Long)
            m_lngSaidai_sekisai_r_total = Value
        End Set
        Get
            Return m_lngSaidai_sekisai_r_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積載状態_計　測定種類</summary>
    Public Property Kind_saidai_sekisai_r_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_saidai_sekisai_r_total = Value
        End Set
        Get
            Return m_lngKind_saidai_sekisai_r_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積載状態_総計</summary>
    Public Property Saidai_sekisai_total() As Long
        Set(ByVal Value As Long)
            ' Loaded from SAIDAI_SEKISAI_TOTAL on its own; no code sums the front and rear group
            ' totals into it.
            m_lngSaidai_sekisai_total = Value
        End Set
        Get
            Return m_lngSaidai_sekisai_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積載状態_総計　測定種類</summary>
    Public Property Kind_saidai_sekisai_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_saidai_sekisai_total = Value
        End Set
        Get
            Return m_lngKind_saidai_sekisai_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_前輪</summary>
    Public Property C_saidai_sekisai_ff() As Long
        Set(ByVal Value As Long)
            ' C_saidai_sekisai_ mirrors Saidai_sekisai_ one to one, so any column added to one
            ' group will likely need a matching field, property, clrProperty line and setProperty
            ' line in the other.
            m_lngC_saidai_sekisai_ff = Value
        End Set
        Get
            Return m_lngC_saidai_sekisai_ff
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_後輪</summary>
    Public Property C_saidai_sekisai_fr() As Long
        Set(ByVal Value As Long)
            m_lngC_saidai_sekisai_fr = Value
        End Set
        Get
            Return m_lngC_saidai_sekisai_fr
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_計</summary>
    Public Property C_saidai_sekisai_f_total() As Long
        Set(ByVal Value As Long)
            m_lngC_saidai_sekisai_f_total = Value
        End Set
        Get
            Return m_lngC_saidai_sekisai_f_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_計　測定種類</summary>
    Public Property Kind_c_saidai_sekisai_f_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_saidai_sekisai_f_total = Value
        End Set
        Get
            Return m_lngKind_c_saidai_sekisai_f_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_前輪</summary>
    Public Property C_saidai_sekisai_rf() As Long
        Set(ByVal Value As Long)
            m_lngC_saidai_sekisai_rf = Value
        End Set
        Get
            Return m_lngC_saidai_sekisai_rf
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_後輪</summary>
    Public Property C_saidai_sekisai_rr() As Long
        Set(ByVal Value As Long)
            m_lngC_saidai_sekisai_rr = Value
        End Set
        Get
            Return m_lngC_saidai_sekisai_rr
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_計</summary>
    Public Property C_saidai_sekisai_r_total() As Long
        Set(ByVal Value As Long)
            m_lngC_saidai_sekisai_r_total = Value
        End Set
        Get
            Return m_lngC_saidai_sekisai_r_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_計　測定種類</summary>
    Public Property Kind_c_saidai_sekisai_r_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_saidai_sekisai_r_total = Value
        End Set
        Get
            Return m_lngKind_c_saidai_sekisai_r_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_総計</summary>
    Public Property C_saidai_sekisai_total() As Long
        Set(ByVal Value As Long)
            m_lngC_saidai_sekisai_total = Value
        End Set
        Get
            Return m_lngC_saidai_sekisai_total
        End Get
    End Property

    ''' <summary>重量_最大積載量積車前後_総計　測定種類</summary>
    Public Property Kind_c_saidai_sekisai_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_saidai_sekisai_total = Value
        End Set
        Get
            Return m_lngKind_c_saidai_sekisai_total
        End Get
    End Property

    ''' <summary>重量_車輌重量前後_前輪</summary>
    Public Property Sharyo_jyuryo_ff() As Long
        Set(ByVal Value As Long)
            ' The Sharyo_jyuryo_ group uses the same nine-value layout with Kind_ partners on the
            ' three totals, read from SHARYO_JYURYO_ and KIND_SHARYO_JYURYO_ columns.
            m_lngSharyo_jyuryo_ff = Value
        End Set
        Get
            Return m_lngSharyo_jyuryo_ff
        End Get
    End Property

    ''' <summary>重量_車輌重量前後_後輪</summary>
    Public Property Sharyo_jyuryo_fr() As Long
        Set(ByVal Value As Long)
            m_lngSharyo_jyuryo_fr = Value
        End Set
        Get
            Return m_lngSharyo_jyuryo_fr
        End Get
    End Property

    ''' <summary>重量_車輌重量前後_計</summary>
    Public Property Sharyo_jyuryo_f_total() As Long
        Set(ByVal Value As Long)
            m_lngSharyo_jyuryo_f_total = Value
        End Set
        Get
            Return m_lngSharyo_jyuryo_f_total
        End Get
    End Property

    ''' <summary>重量_車輌重量前後_計　測定種類</summary>
    Public Property Kind_sharyo_jyuryo_f_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_sharyo_jyuryo_f_total = Value
        End Set
        Get
            Return m_lngKind_sharyo_jyuryo_f_total
        End Get
    End Property

    ''' <summary>重量_車輌重量前後_前輪</summary>
    Public Property Sharyo_jyuryo_rf() As Long
        Set(ByVal Value As Long)
            m_lngSharyo_jyuryo_rf = Value
        End Set
        Get
            Return m_lngSharyo_jyuryo_rf
        End Get
    End Property

    ''' <summary>重量_車輌重量前後_後輪</summary>
    Public Property Sharyo_jyuryo_rr() As Long
        Set(ByVal Value As Long)
            m_lngSharyo_jyuryo_rr = Value
        End Set
        Get
            Return m_lngSharyo_jyuryo_rr
        End Get
    End Property

    ''' <summary>重量_車輌重量前後_計</summary>
    Public Property Sharyo_jyuryo_r_total() As Long
        Set(ByVal Value As Long)
            m_lngSharyo_jyuryo_r_total = Value
        End Set
        Get
            Return m_lngSharyo_jyuryo_r_total
        End Get
    End Property

    ''' <summary>重量_車輌重量前後_計　測定種類</summary>
    Public Property Kind_sharyo_jyuryo_r_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_sharyo_jyuryo_r_total = Value
        End Set
        Get
            Return m_lngKind_sharyo_jyuryo_r_total
        End Get
    End Property

    ''' <summary>重量_車輌重量前後_総計</summary>
    Public Property Sharyo_jyuryo_total() As Long
        Set(ByVal Value As Long)
            ' Sharyo_jyuryo_total is a stored value, not a sum; if the parts change, this property
            ' keeps its old value until the caller sets it.
            m_lngSharyo_jyuryo_total = Value
        End Set
        Get
            Return m_lngSharyo_jyuryo_total
        End Get
    End Property

    ''' <summary>重量_車輌重量前後_総計　測定種類</summary>
    Public Property Kind_sharyo_jyuryo_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_sharyo_jyuryo_total = Value
        End Set
        Get
            Return m_lngKind_sharyo_jyuryo_total
        End Get
    End Property

    ''' <summary>重量_空車時前後_前輪</summary>
    Public Property So_jyuryo_ff() As Long
        Set(ByVal Value As Long)
            ' The So_jyuryo_ group differs from the groups above: every part, not only the totals,
            ' has its own Kind_ partner, so each of the nine values comes with a matching
            ' KIND_SO_JYURYO_ column.
            m_lngSo_jyuryo_ff = Value
        End Set
        Get
            Return m_lngSo_jyuryo_ff
        End Get
    End Property

    ''' <summary>重量_空車時前後_前輪  測定種類</summary>
    Public Property Kind_so_jyuryo_ff() As Long
        Set(ByVal Value As Long)
            ' This Kind_ value belongs to a single wheel position rather than a total, which is
            ' why the So_ block has twice as many properties as the Sharyo_ block.
            m_lngKind_so_jyuryo_ff = Value
        End Set
        Get
            Return m_lngKind_so_jyuryo_ff
        End Get
    End Property

    ''' <summary>重量_空車時前後_後輪</summary>
    Public Property So_jyuryo_fr() As Long
        Set(ByVal Value As Long)
            m_lngSo_jyuryo_fr = Value
        End Set
        Get
            Return m_lngSo_jyuryo_fr
        End Get
    End Property

    ''' <summary>重量_空車時前後_後輪  測定種類</summary>
    Public Property Kind_so_jyuryo_fr() As Long
        Set(ByVal Value As Long)
            m_lngKind_so_jyuryo_fr = Value
        End Set
        Get
            Return m_lngKind_so_jyuryo_fr
        End Get
    End Property

    ''' <summary>重量_空車時前後_計</summary>
    Public Property So_jyuryo_f_total() As Long
        Set(ByVal Value As Long)
            m_lngSo_jyuryo_f_total = Value
        End Set
        Get
            Return m_lngSo_jyuryo_f_total
        End Get
    End Property

    ''' <summary>重量_空車時前後_計　測定種類</summary>
    Public Property Kind_so_jyuryo_f_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_so_jyuryo_f_total = Value
        End Set
        Get
            Return m_lngKind_so_jyuryo_f_total
        End Get
    End Property

    ''' <summary>重量_空車時前後_前輪</summary>
    Public Property So_jyuryo_rf() As Long
        Set(ByVal Value As Long)
            m_lngSo_jyuryo_rf = Value
        End Set
        Get
            Return m_lngSo_jyuryo_rf
        End Get
    End Property

    ''' <summary>重量_空車時前後_前輪  測定種類</summary>
    Public Property Kind_so_jyuryo_rf() As Long
        Set(ByVal Value As Long)
            m_lngKind_so_jyuryo_rf = Value
        End Set
        Get
            Return m_lngKind_so_jyuryo_rf
        End Get
    End Property

    ''' <summary>重量_空車時前後_後輪</summary>
    Public Property So_jyuryo_rr() As Long
        Set(ByVal Value As Long)
            m_lngSo_jyuryo_rr = Value
        End Set
        Get
            Return m_lngSo_jyuryo_rr
        End Get
    End Property

    ''' <summary>重量_空車時前後_後輪  測定種類</summary>
    Public Property Kind_so_jyuryo_rr() As Long
        Set(ByVal Value As Long)
            m_lngKind_so_jyuryo_rr = Value
        End Set
        Get
            Return m_lngKind_so_jyuryo_rr
        End Get
    End Property

    ''' <summary>重量_空車時前後_計</summary>
    Public Property So_jyuryo_r_total() As Long
        Set(ByVal Value As Long)
            m_lngSo_jyuryo_r_total = Value
        End Set
        Get
            Return m_lngSo_jyuryo_r_total
        End Get
    End Property

    ''' <summary>重量_空車時前後_計  測定種類</summary>
    Public Property Kind_so_jyuryo_r_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_so_jyuryo_r_total = Value
        End Set
        Get
            Return m_lngKind_so_jyuryo_r_total
        End Get
    End Property

    ''' <summary>重量_空車時前後_総計</summary>
    Public Property So_jyuryo_total() As Long
        Set(ByVal Value As Long)
            ' Loaded from SO_JYURYO_TOTAL together with KIND_SO_JYURYO_TOTAL; neither is computed
            ' from the parts.
            m_lngSo_jyuryo_total = Value
        End Set
        Get
            Return m_lngSo_jyuryo_total
        End Get
    End Property

    ''' <summary>重量_空車時前後_総計  測定種類</summary>
    Public Property Kind_so_jyuryo_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_so_jyuryo_total = Value
        End Set
        Get
            Return m_lngKind_so_jyuryo_total
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_前輪</summary>
    Public Property C_so_jyuryo_ff() As Long
        Set(ByVal Value As Long)
            ' The C_so_jyuryo_ group mirrors So_jyuryo_ exactly, with a KIND_C_SO_JYURYO_ column
            ' for every part and total, eighteen columns in all.
            m_lngC_so_jyuryo_ff = Value
        End Set
        Get
            Return m_lngC_so_jyuryo_ff
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_前輪  測定種類</summary>
    Public Property Kind_c_so_jyuryo_ff() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_so_jyuryo_ff = Value
        End Set
        Get
            Return m_lngKind_c_so_jyuryo_ff
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_後輪</summary>
    Public Property C_so_jyuryo_fr() As Long
        Set(ByVal Value As Long)
            m_lngC_so_jyuryo_fr = Value
        End Set
        Get
            Return m_lngC_so_jyuryo_fr
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_後輪  測定種類</summary>
    Public Property Kind_c_so_jyuryo_fr() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_so_jyuryo_fr = Value
        End Set
        Get
            Return m_lngKind_c_so_jyuryo_fr
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_計</summary>
    Public Property C_so_jyuryo_f_total() As Long
        Set(ByVal Value As Long)
            m_lngC_so_jyuryo_f_total = Value
        End Set
        Get
            Return m_lngC_so_jyuryo_f_total
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_計　測定種類</summary>
    Public Property Kind_c_so_jyuryo_f_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_so_jyuryo_f_total = Value
        End Set
        Get
            Return m_lngKind_c_so_jyuryo_f_total
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_前輪</summary>
    Public Property C_so_jyuryo_rf() As Long
        Set(ByVal Value As Long)
            m_lngC_so_jyuryo_rf = Value
        End Set
        Get
            Return m_lngC_so_jyuryo_rf
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_前輪  測定種類</summary>
    Public Property Kind_c_so_jyuryo_rf() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_so_jyuryo_rf = Value
        End Set
        Get
            Return m_lngKind_c_so_jyuryo_rf
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_後輪</summary>
    Public Property C_so_jyuryo_rr() As Long
        Set(ByVal Value As Long)
            m_lngC_so_jyuryo_rr = Value
        End Set
        Get
            Return m_lngC_so_jyuryo_rr
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_後輪  測定種類</summary>
    Public Property Kind_c_so_jyuryo_rr() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_so_jyuryo_rr = Value
        End Set
        Get
            Return m_lngKind_c_so_jyuryo_rr
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_計</summary>
    Public Property C_so_jyuryo_r_total() As Long
        Set(ByVal Value As Long)
            m_lngC_so_jyuryo_r_total = Value
        End Set
        Get
            Return m_lngC_so_jyuryo_r_total
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_計  測定種類</summary>
    Public Property Kind_c_so_jyuryo_r_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_so_jyuryo_r_total = Value
        End Set
        Get
            Return m_lngKind_c_so_jyuryo_r_total
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_総計</summary>
    Public Property C_so_jyuryo_total() As Long
        Set(ByVal Value As Long)
            m_lngC_so_jyuryo_total = Value
        End Set
        Get
            Return m_lngC_so_jyuryo_total
        End Get
    End Property

    ''' <summary>重量_最大積載量時前後_総計  測定種類</summary>
    Public Property Kind_c_so_jyuryo_total() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_so_jyuryo_total = Value
        End Set
        Get
            Return m_lngKind_c_so_jyuryo_total
        End Get
    End Property

    ''' <summary>定員（大人）</summary>
    Public Property Teiin_adult() As Long
        Set(ByVal Value As Long)
            ' Teiin_adult and Teiin_child are stored apart; no code here adds them into a single
            ' count, so a caller needing a total must combine them itself, treating -99999999 as
            ' not loaded.
            m_lngTeiin_adult = Value
        End Set
        Get
            Return m_lngTeiin_adult
        End Get
    End Property

    ''' <summary>定員（子供）</summary>
    Public Property Teiin_child() As Long
        Set(ByVal Value As Long)
            m_lngTeiin_child = Value
        End Set
        Get
            Return m_lngTeiin_child
        End Get
    End Property

    ''' <summary>最大積載量（大人）</summary>
    Public Property C_teiin_adult() As Long
        Set(ByVal Value As Long)
            ' C_teiin_adult and C_teiin_child mirror the Teiin_ pair under C_ columns and are
            ' loaded and reset independently of it.
            m_lngC_teiin_adult = Value
        End Set
        Get
            Return m_lngC_teiin_adult
        End Get
    End Property

    ''' <summary>最大積載量（子供）</summary>
    Public Property C_teiin_child() As Long
        Set(ByVal Value As Long)
            m_lngC_teiin_child = Value
        End Set
        Get
            Return m_lngC_teiin_child
        End Get
    End Property

    ''' <summary>計測サイズ_車体_長さ</summary>
    Public Property Body_length() As Long
        Set(ByVal Value As Long)
            ' Every body, C_body, inner and C_inner dimension has an Is_3d_ partner. The two come
            ' from separate columns and nothing here ties them, so a caller changing a dimension
            ' decides whether to change its Is_3d_ value.
            m_lngBody_length = Value
        End Set
        Get
            Return m_lngBody_length
        End Get
    End Property

    ''' <summary>計測サイズ_車体_長さ_3D計測</summary>
    Public Property Is_3d_body_length() As Long
        Set(ByVal Value As Long)
            ' Is_3d_ values are Long, not Boolean, so a caller must compare them with a number and
            ' must also allow for -99999999 when nothing was loaded.
            m_lngIs_3d_body_length = Value
        End Set
        Get
            Return m_lngIs_3d_body_length
        End Get
    End Property

    ''' <summary>計測サイズ_車体_幅</summary>
    Public Property Body_width() As Long
        Set(ByVal Value As Long)
            m_lngBody_width = Value
        End Set
        Get
            Return m_lngBody_width
        End Get
    End Property

    ''' <summary>計測サイズ_車体_幅_3D計測</summary>
    Public Property Is_3d_body_width() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_body_width = Value
        End Set
        Get
            Return m_lngIs_3d_body_width
        End Get
    End Property

    ''' <summary>計測サイズ_車体_高さ</summary>
    Public Property Body_height() As Long
        Set(ByVal Value As Long)
            m_lngBody_height = Value
        End Set
        Get
            Return m_lngBody_height
        End Get
    End Property

    ''' <summary>計測サイズ_車体_高さ_3D計測</summary>
    Public Property Is_3d_body_height() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_body_height = Value
        End Set
        Get
            Return m_lngIs_3d_body_height
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態_長さ</summary>
    Public Property C_body_length() As Long
        Set(ByVal Value As Long)
            m_lngC_body_length = Value
        End Set
        Get
            Return m_lngC_body_length
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態_長さ_3D計測</summary>
    Public Property Is_3d_c_body_length() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_c_body_length = Value
        End Set
        Get
            Return m_lngIs_3d_c_body_length
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態_幅</summary>
    Public Property C_body_width() As Long
        Set(ByVal Value As Long)
            m_lngC_body_width = Value
        End Set
        Get
            Return m_lngC_body_width
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態_幅_3D計測</summary>
    Public Property Is_3d_c_body_width() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_c_body_width = Value
        End Set
        Get
            Return m_lngIs_3d_c_body_width
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態_高さ</summary>
    Public Property C_body_height() As Long
        Set(ByVal Value As Long)
            m_lngC_body_height = Value
        End Set
        Get
            Return m_lngC_body_height
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態_高さ_3D計測</summary>
    Public Property Is_3d_c_body_height() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_c_body_height = Value
        End Set
        Get
            Return m_lngIs_3d_c_body_height
        End Get
    End Property

    ''' <summary>計測サイズ_内寸_長さ</summary>
    Public Property Inner_length() As Long
        Set(ByVal Value As Long)
            ' The Inner_ dimensions and their Is_3d_inner_ flags follow the same pairing as the
            ' body dimensions and are read in length, width, height order.
            m_lngInner_length = Value
        End Set
        Get
            Return m_lngInner_length
        End Get
    End Property

    ''' <summary>計測サイズ_内寸_長さ_3D計測</summary>
    Public Property Is_3d_inner_length() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_inner_length = Value
        End Set
        Get
            Return m_lngIs_3d_inner_length
        End Get
    End Property

    ''' <summary>計測サイズ_内寸_幅</summary>
    Public Property Inner_width() As Long
        Set(ByVal Value As Long)
            m_lngInner_width = Value
        End Set
        Get
            Return m_lngInner_width
        End Get
    End Property

    ''' <summary>計測サイズ_内寸_幅_3D計測</summary>
    Public Property Is_3d_inner_width() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_inner_width = Value
        End Set
        Get
            Return m_lngIs_3d_inner_width
        End Get
    End Property

    ''' <summary>計測サイズ_内寸_高さ</summary>
    Public Property Inner_height() As Long
        Set(ByVal Value As Long)
            m_lngInner_height = Value
        End Set
        Get
            Return m_lngInner_height
        End Get
    End Property

    ''' <summary>計測サイズ_内寸_高さ_3D計測</summary>
    Public Property Is_3d_inner_height() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_inner_height = Value
        End Set
        Get
            Return m_lngIs_3d_inner_height
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_長さ</summary>
    Public Property C_inner_length() As Long
        Set(ByVal Value As Long)
            ' The C_inner_ dimensions close the size block; clrProperty and setProperty handle
            ' them last, each right before its Is_3d_c_inner_ partner.
            m_lngC_inner_length = Value
        End Set
        Get
            Return m_lngC_inner_length
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_長さ_3D計測</summary>
    Public Property Is_3d_c_inner_length() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_c_inner_length = Value
        End Set
        Get
            Return m_lngIs_3d_c_inner_length
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_幅</summary>
    Public Property C_inner_width() As Long
        Set(ByVal Value As Long)
            m_lngC_inner_width = Value
        End Set
        Get
            Return m_lngC_inner_width
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_幅_3D計測</summary>
    Public Property Is_3d_c_inner_width() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_c_inner_width = Value
        End Set
        Get
            Return m_lngIs_3d_c_inner_width
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_高さ</summary>
    Public Property C_inner_height() As Long
        Set(ByVal Value As Long)
            m_lngC_inner_height = Value
        End Set
        Get
            Return m_lngC_inner_height
        End Get
    End Property

    ''' <summary>計測サイズ_最大積載量積載状態－内寸_高さ_3D計測</summary>
    Public Property Is_3d_c_inner_height() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_c_inner_height = Value
        End Set
        Get
            Return m_lngIs_3d_c_inner_height
        End Get
    End Property

    ''' <summary>燃料種類区分--　参照【択】</summary>
    Public Property Fuel_kind() As String
        Set(ByVal Value As String)
            ' Fuel_kind is kept as a string even though the Liter_kw summary refers to numeric
            ' codes, so any comparison must use string values.
            m_strFuel_kind = Value
        End Set
        Get
            Return m_strFuel_kind
        End Get
    End Property

    ''' <summary>燃料種類テキスト　（燃料種類区分が14:その他の場合は接頭辞付き）</summary>
    Public Property Fuel_text() As String
        Set(ByVal Value As String)
            ' Fuel_text is loaded from FUEL_TEXT as is; this class adds or removes no prefix,
            ' whatever the summary says about the kind it belongs to.
            m_strFuel_text = Value
        End Set
        Get
            Return m_strFuel_text
        End Get
    End Property

    ''' <summary>小数点第２位　</summary>
    Public Property Haikiryo() As Double
        Set(ByVal Value As Double)
            ' Haikiryo is the only Double among the engine values. setProperty loads it through
            ' ReplaceNullValueAsDouble with 2 as the second argument, unlike the whole-number
            ' columns read as Long, and its start value is -99999999 widened to Double.
            m_dblHaikiryo = Value
        End Set
        Get
            Return m_dblHaikiryo
        End Get
    End Property

    ''' <summary>燃焼室容量　（燃料種類区分が26(電気)の場合にはkw（キロワット）を格納）</summary>
    Public Property Liter_kw() As Long
        Set(ByVal Value As Long)
            ' Liter_kw is a Long, so it holds whole numbers only, whichever unit the row uses.
            m_lngLiter_kw = Value
        End Set
        Get
            Return m_lngLiter_kw
        End Get
    End Property

    ''' <summary>ロータリーフラグ　</summary>
    Public Property Is_rotary() As Long
        Set(ByVal Value As Long)
            ' Is_rotary and Rotor_count are independent fields; nothing here clears Rotor_count
            ' when Is_rotary changes.
            m_lngIs_rotary = Value
        End Set
        Get
            Return m_lngIs_rotary
        End Get
    End Property

    ''' <summary>ローター数</summary>
    Public Property Rotor_count() As Long
        Set(ByVal Value As Long)
            m_lngRotor_count = Value
        End Set
        Get
            Return m_lngRotor_count
        End Get
    End Property

    ''' <summary>車体色</summary>
    Public Property Body_color() As String
        Set(ByVal Value As String)
            m_strBody_color = Value
        End Set
        Get
            Return m_strBody_color
        End Get
    End Property

    ''' <summary>タンク数</summary>
    Public Property Tank_count() As Long
        Set(ByVal Value As Long)
            ' Tank_count and the six Tank_capa_ values are stored independently. No code limits
            ' which capacities are filled to the count, so all six are loaded and cleared
            ' regardless of Tank_count.
            m_lngTank_count = Value
        End Set
        Get
            Return m_lngTank_count
        End Get
    End Property

    ''' <summary>タンク容量１　</summary>
    Public Property Tank_capa_1() As Long
        Set(ByVal Value As Long)
            m_lngTank_capa_1 = Value
        End Set
        Get
            Return m_lngTank_capa_1
        End Get
    End Property

    ''' <summary>タンク容量２　</summary>
    Public Property Tank_capa_2() As Long
        Set(ByVal Value As Long)
            m_lngTank_capa_2 = Value
        End Set
        Get
            Return m_lngTank_capa_2
        End Get
    End Property

    ''' <summary>タンク容量３　</summary>
    Public Property Tank_capa_3() As Long
        Set(ByVal Value As Long)
            m_lngTank_capa_3 = Value
        End Set
        Get
            Return m_lngTank_capa_3
        End Get
    End Property

    ''' <summary>タンク容量４　</summary>
    Public Property Tank_capa_4() As Long
        Set(ByVal Value As Long)
            m_lngTank_capa_4 = Value
        End Set
        Get
            Return m_lngTank_capa_4
        End Get
    End Property

    ''' <summary>タンク容量５　</summary>
    Public Property Tank_capa_5() As Long
        Set(ByVal Value As Long)
            m_lngTank_capa_5 = Value
        End Set
        Get
            Return m_lngTank_capa_5
        End Get
    End Property

    ''' <summary>タンク容量６　</summary>
    Public Property Tank_capa_6() As Long
        Set(ByVal Value As Long)
            m_lngTank_capa_6 = Value
        End Set
        Get
            Return m_lngTank_capa_6
        End Get
    End Property

    ''' <summary>タイヤサイズ前輪　</summary>
    Public Property Tire_size_ff() As String
        Set(ByVal Value As String)
            ' The four tire sizes are strings loaded from TIRE_SIZE_FF, _FR, _RF and _RR; the
            ' suffix in the property name is the only reliable guide to which column each holds.
            m_strTire_size_ff = Value
        End Set
        Get
            Return m_strTire_size_ff
        End Get
    End Property

    ''' <summary>タイヤサイズ前輪　</summary>
    Public Property Tire_size_fr() As String
        Set(ByVal Value As String)
            m_strTire_size_fr = Value
        End Set
        Get
            Return m_strTire_size_fr
        End Get
    End Property

    ''' <summary>タイヤサイズ前輪　</summary>
    Public Property Tire_size_rf() As String
        Set(ByVal Value As String)
            m_strTire_size_rf = Value
        End Set
        Get
            Return m_strTire_size_rf
        End Get
    End Property

    ''' <summary>タイヤサイズ前輪　</summary>
    Public Property Tire_size_rr() As String
        Set(ByVal Value As String)
            m_strTire_size_rr = Value
        End Set
        Get
            Return m_strTire_size_rr
        End Get
    End Property

    ''' <summary>ロードインデックス前輪</summary>
    Public Property Road_index_ff() As Long
        Set(ByVal Value As Long)
            ' The four Road_index_ values are Long, each loaded from the ROAD_INDEX_ column with
            ' the same suffix.
            m_lngRoad_index_ff = Value
        End Set
        Get
            Return m_lngRoad_index_ff
        End Get
    End Property

    ''' <summary>ロードインデックス後輪</summary>
    Public Property Road_index_fr() As Long
        Set(ByVal Value As Long)
            m_lngRoad_index_fr = Value
        End Set
        Get
            Return m_lngRoad_index_fr
        End Get
    End Property

    ''' <summary>ロードインデックス前輪</summary>
    Public Property Road_index_rf() As Long
        Set(ByVal Value As Long)
            m_lngRoad_index_rf = Value
        End Set
        Get
            Return m_lngRoad_index_rf
        End Get
    End Property

    ''' <summary>ロードインデックス後輪</summary>
    Public Property Road_index_rr() As Long
        Set(ByVal Value As Long)
            m_lngRoad_index_rr = Value
        End Set
        Get
            Return m_lngRoad_index_rr
        End Get
    End Property

    ''' <summary>軸重_前軸</summary>
    Public Property Jiku_jyu_ff() As Long
        Set(ByVal Value As Long)
            ' Jiku_jyu_ff, _fr, _rf and _rr and Jiku_jyu_total each come from their own column;
            ' the total is not computed from the four parts.
            m_lngJiku_jyu_ff = Value
        End Set
        Get
            Return m_lngJiku_jyu_ff
        End Get
    End Property

    ''' <summary>軸重_前軸</summary>
    Public Property Jiku_jyu_fr() As Long
        Set(ByVal Value As Long)
            m_lngJiku_jyu_fr = Value
        End Set
        Get
            Return m_lngJiku_jyu_fr
        End Get
    End Property

    ''' <summary>軸重_後軸</summary>
    Public Property Jiku_jyu_rf() As Long
        Set(ByVal Value As Long)
            m_lngJiku_jyu_rf = Value
        End Set
        Get
            Return m_lngJiku_jyu_rf
        End Get
    End Property

    ''' <summary>軸重_後軸</summary>
    Public Property Jiku_jyu_rr() As Long
        Set(ByVal Value As Long)
            m_lngJiku_jyu_rr = Value
        End Set
        Get
            Return m_lngJiku_jyu_rr
        End Get
    End Property

    ''' <summary>軸重_前軸_後軸</summary>
    Public Property Jiku_jyu_total() As Long
        Set(ByVal Value As Long)
            ' Stored as loaded from JIKU_JYU_TOTAL; it is a separate column from JIKU_JYU_F and
            ' JIKU_JYU_R at the end of the class.
            m_lngJiku_jyu_total = Value
        End Set
        Get
            Return m_lngJiku_jyu_total
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ幅</summary>
    Public Property Kyoyo_fuka_ff() As Long
        Set(ByVal Value As Long)
            ' Each Kyoyo_fuka_ position ff, fr, rf and rr has five values: a Long, a Long count, a
            ' Double factor, a Long total and a string symbol. All five are loaded and cleared per
            ' position, with nothing linking them here.
            m_lngKyoyo_fuka_ff = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_ff
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ幅</summary>
    Public Property Kyoyo_fuka_fr() As Long
        Set(ByVal Value As Long)
            m_lngKyoyo_fuka_fr = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_fr
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ幅</summary>
    Public Property Kyoyo_fuka_rf() As Long
        Set(ByVal Value As Long)
            m_lngKyoyo_fuka_rf = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_rf
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ幅</summary>
    Public Property Kyoyo_fuka_rr() As Long
        Set(ByVal Value As Long)
            m_lngKyoyo_fuka_rr = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_rr
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ本数</summary>
    Public Property Kyoyo_fuka_honsu_ff() As Long
        Set(ByVal Value As Long)
            ' The honsu values are Long counts for each position, read from KYOYO_FUKA_HONSU_
            ' columns.
            m_lngKyoyo_fuka_honsu_ff = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_honsu_ff
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ本数</summary>
    Public Property Kyoyo_fuka_honsu_fr() As Long
        Set(ByVal Value As Long)
            m_lngKyoyo_fuka_honsu_fr = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_honsu_fr
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ本数</summary>
    Public Property Kyoyo_fuka_honsu_rf() As Long
        Set(ByVal Value As Long)
            m_lngKyoyo_fuka_honsu_rf = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_honsu_rf
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_タイヤ本数</summary>
    Public Property Kyoyo_fuka_honsu_rr() As Long
        Set(ByVal Value As Long)
            m_lngKyoyo_fuka_honsu_rr = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_honsu_rr
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_かさ替え係数</summary>
    Public Property Kyoyo_fuka_keisu_ff() As Double
        Set(ByVal Value As Double)
            ' The keisu values are Double, loaded with ReplaceNullValueAsDouble and 2 as the
            ' second argument, matching Haikiryo rather than the one-place Double columns.
            m_dblKyoyo_fuka_keisu_ff = Value
        End Set
        Get
            Return m_dblKyoyo_fuka_keisu_ff
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_かさ替え係数</summary>
    Public Property Kyoyo_fuka_keisu_fr() As Double
        Set(ByVal Value As Double)
            m_dblKyoyo_fuka_keisu_fr = Value
        End Set
        Get
            Return m_dblKyoyo_fuka_keisu_fr
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_かさ替え係数</summary>
    Public Property Kyoyo_fuka_keisu_rf() As Double
        Set(ByVal Value As Double)
            m_dblKyoyo_fuka_keisu_rf = Value
        End Set
        Get
            Return m_dblKyoyo_fuka_keisu_rf
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_かさ替え係数</summary>
    Public Property Kyoyo_fuka_keisu_rr() As Double
        Set(ByVal Value As Double)
            m_dblKyoyo_fuka_keisu_rr = Value
        End Set
        Get
            Return m_dblKyoyo_fuka_keisu_rr
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_計</summary>
    Public Property Kyoyo_fuka_total_ff() As Long
        Set(ByVal Value As Long)
            ' The Kyoyo_fuka_total_ values are stored, not calculated; this class never multiplies
            ' the other Kyoyo_fuka_ values into them.
            m_lngKyoyo_fuka_total_ff = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_total_ff
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_計</summary>
    Public Property Kyoyo_fuka_total_fr() As Long
        Set(ByVal Value As Long)
            m_lngKyoyo_fuka_total_fr = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_total_fr
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_計</summary>
    Public Property Kyoyo_fuka_total_rf() As Long
        Set(ByVal Value As Long)
            m_lngKyoyo_fuka_total_rf = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_total_rf
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_計</summary>
    Public Property Kyoyo_fuka_total_rr() As Long
        Set(ByVal Value As Long)
            m_lngKyoyo_fuka_total_rr = Value
        End Set
        Get
            Return m_lngKyoyo_fuka_total_rr
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_記号</summary>
    Public Property Kyoyo_fuka_kigo_ff() As String
        Set(ByVal Value As String)
            ' The kigo values are strings, so clrProperty resets them to String.Empty rather than
            ' -99999999.
            m_strKyoyo_fuka_kigo_ff = Value
        End Set
        Get
            Return m_strKyoyo_fuka_kigo_ff
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_記号</summary>
    Public Property Kyoyo_fuka_kigo_fr() As String
        Set(ByVal Value As String)
            m_strKyoyo_fuka_kigo_fr = Value
        End Set
        Get
            Return m_strKyoyo_fuka_kigo_fr
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_記号</summary>
    Public Property Kyoyo_fuka_kigo_rf() As String
        Set(ByVal Value As String)
            m_strKyoyo_fuka_kigo_rf = Value
        End Set
        Get
            Return m_strKyoyo_fuka_kigo_rf
        End Get
    End Property

    ''' <summary> 共通性補足条件_前車軸荷重かさ替え装置_記号</summary>
    Public Property Kyoyo_fuka_kigo_rr() As String
        Set(ByVal Value As String)
            m_strKyoyo_fuka_kigo_rr = Value
        End Set
        Get
            Return m_strKyoyo_fuka_kigo_rr
        End Get
    End Property

    ''' <summary> 切り替え式か否か(前軸) 1:切り替え式で無い　2:切り替え式</summary>
    Public Property Is_single_ff() As Long
        Set(ByVal Value As Long)
            ' Is_single_ values are Long codes per position; a caller should treat -99999999 as
            ' not loaded rather than as either listed code.
            m_lngIs_single_ff = Value
        End Set
        Get
            Return m_lngIs_single_ff
        End Get
    End Property

    ''' <summary> 切り替え式か否か(前軸) 1:切り替え式で無い　2:切り替え式</summary>
    Public Property Is_single_fr() As Long
        Set(ByVal Value As Long)
            m_lngIs_single_fr = Value
        End Set
        Get
            Return m_lngIs_single_fr
        End Get
    End Property

    ''' <summary> 切り替え式か否か(後軸) 1:切り替え式で無い　2:切り替え式</summary>
    Public Property Is_single_rf() As Long
        Set(ByVal Value As Long)
            m_lngIs_single_rf = Value
        End Set
        Get
            Return m_lngIs_single_rf
        End Get
    End Property

    ''' <summary> 切り替え式か否か(後軸) 1:切り替え式で無い　2:切り替え式</summary>
    Public Property Is_single_rr() As Long
        Set(ByVal Value As Long)
            m_lngIs_single_rr = Value
        End Set
        Get
            Return m_lngIs_single_rr
        End Get
    End Property

    ''' <summary> 共通性補足条件　低速・高速　（文字）</summary>
    Public Property Kyoyo_fuka_speed() As String
        Set(ByVal Value As String)
            ' Kyoyo_fuka_speed is a single string shared by all four positions, loaded from
            ' KYOYO_FUKA_SPEED.
            m_strKyoyo_fuka_speed = Value
        End Set
        Get
            Return m_strKyoyo_fuka_speed
        End Get
    End Property

    ''' <summary>改造等時緯　元号</summary>
    Public Property Kaizo_gengo() As Long
        Set(ByVal Value As Long)
            ' The Kaizo_ era, year, month and day are four separate Long fields, not a Date, so no
            ' calendar check is made; a month of 13 would be accepted and stored.
            m_lngKaizo_gengo = Value
        End Set
        Get
            Return m_lngKaizo_gengo
        End Get
    End Property

    ''' <summary>改造等時緯　１　年</summary>
    Public Property Kaizo_year() As Long
        Set(ByVal Value As Long)
            m_lngKaizo_year = Value
        End Set
        Get
            Return m_lngKaizo_year
        End Get
    End Property

    ''' <summary>改造等時緯　２　月</summary>
    Public Property Kaizo_month() As Long
        Set(ByVal Value As Long)
            m_lngKaizo_month = Value
        End Set
        Get
            Return m_lngKaizo_month
        End Get
    End Property

    ''' <summary>改造等時緯　３　日</summary>
    Public Property Kaizo_day() As Long
        Set(ByVal Value As Long)
            m_lngKaizo_day = Value
        End Set
        Get
            Return m_lngKaizo_day
        End Get
    End Property

    ''' <summary>保安基準適合表 決済　（その他データ）</summary>
    Public Property Kessai_shikyoku() As String
        Set(ByVal Value As String)
            ' Kessai_shikyoku and Kaizo_document_no are strings loaded from KESSAI_SHIKYOKU and
            ' KAIZO_DOCUMENT_NO.
            m_strKessai_shikyoku = Value
        End Set
        Get
            Return m_strKessai_shikyoku
        End Get
    End Property

    ''' <summary>保安基準適合表 決済　番号（その他データ）</summary>
    Public Property Kaizo_document_no() As String
        Set(ByVal Value As String)
            m_strKaizo_document_no = Value
        End Set
        Get
            Return m_strKaizo_document_no
        End Get
    End Property

    ''' <summary> ホイールベース_前1-2</summary>
    Public Property Wheelbase_f_12() As Long
        Set(ByVal Value As Long)
            ' Wheelbase_f_12, Wheelbase_r_12 and Wheelbase_max each have an Is_3d_ partner, but
            ' Wheelbase_r_23 and Wheelbase_r_34 do not, so only three wheelbase values carry that
            ' flag.
            m_lngWheelbase_f_12 = Value
        End Set
        Get
            Return m_lngWheelbase_f_12
        End Get
    End Property

    ''' <summary> ホイールベース3D計測(前1-2)  0:直接入力 1:3D計測</summary>
    Public Property Is_3d_wheelbase_f_12() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_wheelbase_f_12 = Value
        End Set
        Get
            Return m_lngIs_3d_wheelbase_f_12
        End Get
    End Property

    ''' <summary> ホイールベース_後1-2</summary>
    Public Property Wheelbase_r_12() As Long
        Set(ByVal Value As Long)
            m_lngWheelbase_r_12 = Value
        End Set
        Get
            Return m_lngWheelbase_r_12
        End Get
    End Property

    ''' <summary> ホイールベース3D計測(後1-2)  0:直接入力 1:3D計測</summary>
    Public Property Is_3d_wheelbase_r_12() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_wheelbase_r_12 = Value
        End Set
        Get
            Return m_lngIs_3d_wheelbase_r_12
        End Get
    End Property

    ''' <summary> ホイールベース_後2-3</summary>
    Public Property Wheelbase_r_23() As Long
        Set(ByVal Value As Long)
            m_lngWheelbase_r_23 = Value
        End Set
        Get
            Return m_lngWheelbase_r_23
        End Get
    End Property

    ''' <summary> ホイールベース_後3-4</summary>
    Public Property Wheelbase_r_34() As Long
        Set(ByVal Value As Long)
            m_lngWheelbase_r_34 = Value
        End Set
        Get
            Return m_lngWheelbase_r_34
        End Get
    End Property

    ''' <summary> ホイールベース_最大_前軸起点最後軸重点</summary>
    Public Property Wheelbase_max() As Long
        Set(ByVal Value As Long)
            ' Wheelbase_max is loaded from WHEELBASE_MAX and is not computed from the individual
            ' spans.
            m_lngWheelbase_max = Value
        End Set
        Get
            Return m_lngWheelbase_max
        End Get
    End Property

    ''' <summary> ホイールベース3D計測(最大)  0:直接入力 1:3D計測</summary>
    Public Property Is_3d_wheelbase_max() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_wheelbase_max = Value
        End Set
        Get
            Return m_lngIs_3d_wheelbase_max
        End Get
    End Property

    ''' <summary> トレーラーもしくは被けん引車の長さ</summary>
    Public Property Trailer_length() As Long
        Set(ByVal Value As Long)
            ' Trailer_length is a Long loaded from TRAILER_LENGTH and has no Is_3d_ partner.
            m_lngTrailer_length = Value
        End Set
        Get
            Return m_lngTrailer_length
        End Get
    End Property

    ''' <summary> ホイールベース_前軸-最終輪</summary>
    Public Property Wheelbase_calc() As Double
        Set(ByVal Value As Double)
            ' Wheelbase_calc is a Double loaded with ReplaceNullValueAsDouble and 1 as the second
            ' argument, one place fewer than Haikiryo; this class stores it and does not calculate
            ' it.
            m_dblWheelbase_calc = Value
        End Set
        Get
            Return m_dblWheelbase_calc
        End Get
    End Property

    ''' <summary> 型式(右番号１)</summary>
    Public Property Keisha_kind_right() As Long
        Set(ByVal Value As Long)
            ' The Keisha_ kind and angle values come in right and left pairs, each a Long from its
            ' own column.
            m_lngKeisha_kind_right = Value
        End Set
        Get
            Return m_lngKeisha_kind_right
        End Get
    End Property

    ''' <summary> 角度(右番号１)</summary>
    Public Property Keisha_angle_right() As Long
        Set(ByVal Value As Long)
            m_lngKeisha_angle_right = Value
        End Set
        Get
            Return m_lngKeisha_angle_right
        End Get
    End Property

    ''' <summary> 型式(左番号１)</summary>
    Public Property Keisha_kind_left() As Long
        Set(ByVal Value As Long)
            m_lngKeisha_kind_left = Value
        End Set
        Get
            Return m_lngKeisha_kind_left
        End Get
    End Property

    ''' <summary> 角度(左番号１)</summary>
    Public Property Keisha_angle_left() As Long
        Set(ByVal Value As Long)
            m_lngKeisha_angle_left = Value
        End Set
        Get
            Return m_lngKeisha_angle_left
        End Get
    End Property

    ''' <summary> 軸重_前軸パンパー距離</summary>
    Public Property Overhang() As Long
        Set(ByVal Value As Long)
            ' Overhang and Overhang_inner each have an Is_3d_ partner, while C_overhang and
            ' C_overhang_inner further down have none.
            m_lngOverhang = Value
        End Set
        Get
            Return m_lngOverhang
        End Get
    End Property

    ''' <summary> 3D計測(オーバーハング) 0:直接入力 1:3D計測</summary>
    Public Property Is_3d_overhang() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_overhang = Value
        End Set
        Get
            Return m_lngIs_3d_overhang
        End Get
    End Property

    ''' <summary>流体積　（その他データ）</summary>
    Public Property Overhang_inner() As Long
        Set(ByVal Value As Long)
            m_lngOverhang_inner = Value
        End Set
        Get
            Return m_lngOverhang_inner
        End Get
    End Property


    ''' <summary> 3D計測(オーバーハング_内) 0:直接入力 1:3D計測</summary>
    Public Property Is_3d_overhang_inner() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_overhang_inner = Value
        End Set
        Get
            Return m_lngIs_3d_overhang_inner
        End Get
    End Property

    ''' <summary> はみ出し判定　（その他データ）</summary>
    Public Property Overhang_hantei() As Long
        Set(ByVal Value As Long)
            ' Overhang_hantei is a Long loaded from OVERHANG_HANTEI; no code here derives it from
            ' the overhang values.
            m_lngOverhang_hantei = Value
        End Set
        Get
            Return m_lngOverhang_hantei
        End Get
    End Property

    ''' <summary>過重接地量　（その他データ）</summary>
    Public Property Kajyu_ratio() As Long
        Set(ByVal Value As Long)
            ' Kajyu_ratio and C_kajyu_ratio are Long values, each with a KIND_ partner column,
            ' loaded and reset independently.
            m_lngKajyu_ratio = Value
        End Set
        Get
            Return m_lngKajyu_ratio
        End Get
    End Property

    ''' <summary> 過重接地量測定種類　（その他データ）</summary>
    Public Property Kind_kajyu_ratio() As Long
        Set(ByVal Value As Long)
            m_lngKind_kajyu_ratio = Value
        End Set
        Get
            Return m_lngKind_kajyu_ratio
        End Get
    End Property

    ''' <summary>過重接地量　（その他データ）</summary>
    Public Property C_kajyu_ratio() As Long
        Set(ByVal Value As Long)
            m_lngC_kajyu_ratio = Value
        End Set
        Get
            Return m_lngC_kajyu_ratio
        End Get
    End Property

    ''' <summary> 過重接地量測定種類　（その他データ）</summary>
    Public Property Kind_c_kajyu_ratio() As Long
        Set(ByVal Value As Long)
            m_lngKind_c_kajyu_ratio = Value
        End Set
        Get
            Return m_lngKind_c_kajyu_ratio
        End Get
    End Property

    ''' <summary>車軸の　（その他データ）</summary>
    Public Property Carrier_offset() As Double
        Set(ByVal Value As Double)
            ' Carrier_offset and C_carrier_offset are Double values loaded with 1 as the second
            ' argument to ReplaceNullValueAsDouble; each has its own Is_3d_ partner.
            m_dblCarrier_offset = Value
        End Set
        Get
            Return m_dblCarrier_offset
        End Get
    End Property

    ''' <summary>車軸の　（その他データ）3D計測(キャリヤオフセット) 0:直接入力 1:3D計測</summary>
    Public Property Is_3d_carrier_offset() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_carrier_offset = Value
        End Set
        Get
            Return m_lngIs_3d_carrier_offset
        End Get
    End Property

    ''' <summary>車軸の計測　（その他データ）</summary>
    Public Property C_carrier_offset() As Double
        Set(ByVal Value As Double)
            m_dblC_carrier_offset = Value
        End Set
        Get
            Return m_dblC_carrier_offset
        End Get
    End Property

    ''' <summary>車軸の計測　（その他データ）3D計測(個別キャリヤオフセット) 0:直接入力 1:3D計測</summary>
    Public Property Is_3d_c_carrier_offset() As Long
        Set(ByVal Value As Long)
            m_lngIs_3d_c_carrier_offset = Value
        End Set
        Get
            Return m_lngIs_3d_c_carrier_offset
        End Get
    End Property

    ''' <summary>流体積の計測　（その他データ）</summary>
    Public Property C_overhang() As Long
        Set(ByVal Value As Long)
            m_lngC_overhang = Value
        End Set
        Get
            Return m_lngC_overhang
        End Get
    End Property

    ''' <summary>流体積の計測　（その他データ）</summary>
    Public Property C_overhang_inner() As Long
        Set(ByVal Value As Long)
            m_lngC_overhang_inner = Value
        End Set
        Get
            Return m_lngC_overhang_inner
        End Get
    End Property

    ''' <summary>タンクの状態設置　（その他データ）</summary>
    Public Property Tank_offset1() As Long
        Set(ByVal Value As Long)
            ' Tank_offset1 and Tank_offset2 are Long values loaded from TANK_OFFSET1 and
            ' TANK_OFFSET2, unrelated in this code to Tank_count.
            m_lngTank_offset1 = Value
        End Set
        Get
            Return m_lngTank_offset1
        End Get
    End Property

    ''' <summary>タンクの状態設置　（その他データ）</summary>
    Public Property Tank_offset2() As Long
        Set(ByVal Value As Long)
            m_lngTank_offset2 = Value
        End Set
        Get
            Return m_lngTank_offset2
        End Get
    End Property

    ''' <summary> 手書き検査の有 1:有</summary>
    Public Property Has_tegaki_kensa() As Long
        Set(ByVal Value As Long)
            ' Has_tegaki_kensa and Tegaki_kensa_count are separate Long fields; nothing here
            ' forces the count to match the flag.
            m_lngHas_tegaki_kensa = Value
        End Set
        Get
            Return m_lngHas_tegaki_kensa
        End Get
    End Property

    ''' <summary> 手書き検査回数</summary>
    Public Property Tegaki_kensa_count() As Long
        Set(ByVal Value As Long)
            m_lngTegaki_kensa_count = Value
        End Set
        Get
            Return m_lngTegaki_kensa_count
        End Get
    End Property

    ''' <summary> 機械検査の有 1:手書き検査と別に計測した場合 2:機械検査で計測した場合</summary>
    Public Property Has_kikai_kensa() As Long
        Set(ByVal Value As Long)
            ' Has_kikai_kensa is a Long code with its own count field, both loaded and reset
            ' independently of the tegaki pair.
            m_lngHas_kikai_kensa = Value
        End Set
        Get
            Return m_lngHas_kikai_kensa
        End Get
    End Property

    ''' <summary> 機械検査回数</summary>
    Public Property Kikai_kensa_count() As Long
        Set(ByVal Value As Long)
            m_lngKikai_kensa_count = Value
        End Set
        Get
            Return m_lngKikai_kensa_count
        End Get
    End Property

    ''' <summary> 備考 長文テキスト型</summary>
    Public Property Biko_text() As String
        Set(ByVal Value As String)
            ' Biko_text is copied from BIKO_TEXT as one string; Is_Biko_Update is a separate
            ' column and is not updated when this setter runs.
            m_strBiko_text = Value
        End Set
        Get
            Return m_strBiko_text
        End Get
    End Property

    ''' <summary> 入力職員ID </summary>
    Public Property Entry_shokuin_id() As String
        Set(ByVal Value As String)
            m_strEntry_shokuin_id = Value
        End Set
        Get
            Return m_strEntry_shokuin_id
        End Get
    End Property

    ''' <summary> 入力日時</summary>
    Public Property Entry_date() As Date
        Set(ByVal Value As Date)
            ' Entry_date starts as Nothing, which for a VB Date is Date.MinValue, not a null; a
            ' caller should test for that value to detect an unloaded date.
            m_datEntry_date = Value
        End Set
        Get
            Return m_datEntry_date
        End Get
    End Property

    ''' <summary> 総合判定  1:適合 2:不適合</summary>
    Public Property Hantei() As String
        Set(ByVal Value As String)
            ' Hantei is text, not a number, so a caller must compare it with string codes.
            m_strHantei = Value
        End Set
        Get
            Return m_strHantei
        End Get
    End Property

    ''' <summary> 訂正理由 1:計測ミス等による訂正 2:出力に係る帳票不適合による訂正 </summary>
    Public Property Teisei_riyu() As String
        Set(ByVal Value As String)
            ' Teisei_riyu is likewise text read from TEISEI_RIYU.
            m_strTeisei_riyu = Value
        End Set
        Get
            Return m_strTeisei_riyu
        End Get
    End Property

    ''' <summary> 判定職員ID </summary>
    Public Property Hantei_shokuin_id() As String
        Set(ByVal Value As String)
            m_strHantei_shokuin_id = Value
        End Set
        Get
            Return m_strHantei_shokuin_id
        End Get
    End Property

    ''' <summary> 判定日時</summary>
    Public Property Hantei_date() As Date
        Set(ByVal Value As Date)
            ' Hantei_date starts at Date.MinValue and returns to it after clrProperty.
            m_datHantei_date = Value
        End Set
        Get
            Return m_datHantei_date
        End Get
    End Property

    '''<summary>データ作成日時</summary>
    Public Property Create_date() As Date
        Set(value As Date)
            ' Create_date is loaded from CREATE_DATE like the other dates; its setter uses the
            ' implicit ByVal parameter form, which behaves the same as the others.
            m_datCreate_date = value
        End Set
        Get
            Return m_datCreate_date
        End Get
    End Property

    ''' <summary> 更新日時</summary>
    Public Property Lastupdate() As Date
        Set(ByVal Value As Date)
            ' Lastupdate is loaded from LASTUPDATE; this class never stamps it itself.
            m_datLastupdate = Value
        End Set
        Get
            Return m_datLastupdate
        End Get
    End Property

    ''' <summary>コース名</summary>
    Public Property Course_name() As String
        Set(ByVal Value As String)
            ' Course_name is the only property not stored in T_KEISOKU_RIREKI; it comes from the
            ' LEFT JOIN, so a history row whose course has no match still loads and leaves this
            ' empty or as the helper maps NULL.
            m_strCourse_name = Value
        End Set
        Get
            Return m_strCourse_name
        End Get
    End Property

    ''' <summary> 車台番号（1行目：左、右）</summary>
    Public Property Shadai_no_dakoku_1() As String
        Set(ByVal Value As String)
            ' The two Shadai_no_dakoku_ strings and the two Gendoki_katashiki_dakoku_ strings are
            ' loaded from their own columns and are not split from Shadai_no or Gendoki_katashiki
            ' here.
            m_strShadai_no_dakoku_1 = Value
        End Set
        Get
            Return m_strShadai_no_dakoku_1
        End Get
    End Property

    ''' <summary> 車台番号（2行目：中央）</summary>
    Public Property Shadai_no_dakoku_2() As String
        Set(ByVal Value As String)
            m_strShadai_no_dakoku_2 = Value
        End Set
        Get
            Return m_strShadai_no_dakoku_2
        End Get
    End Property

    ''' <summary> 型式漢字（BF以前）</summary>
    Public Property Katashiki_kanji() As String
        Set(ByVal Value As String)
            ' Katashiki_kanji is a separate string column, loaded without reference to Katashiki.
            m_strKatashiki_kanji = Value
        End Set
        Get
            Return m_strKatashiki_kanji
        End Get
    End Property

    ''' <summary> 原動機型式（1行目：左、右）</summary>
    Public Property Gendoki_katashiki_dakoku_1() As String
        Set(ByVal Value As String)
            m_strGendoki_katashiki_dakoku_1 = Value
        End Set
        Get
            Return m_strGendoki_katashiki_dakoku_1
        End Get
    End Property

    ''' <summary> 原動機型式（2行目：中央）</summary>
    Public Property Gendoki_katashiki_dakoku_2() As String
        Set(ByVal Value As String)
            m_strGendoki_katashiki_dakoku_2 = Value
        End Set
        Get
            Return m_strGendoki_katashiki_dakoku_2
        End Get
    End Property

    ''' <summary>車台番号が標準記載例と一致するかどうか。 ※ダコク判定実施時のみ設定　0:一致せず 1:一致（Null:未チェック)</summary>
    Public Property Shadai_no_doitsu() As Long
        Set(ByVal Value As Long)
            ' Shadai_no_doitsu is a Long. A caller should tell the -99999999 start value apart
            ' from whatever the helper returns for a NULL column, since both can mean that no
            ' check was stored.
            m_lngShadai_no_doitsu = Value
        End Set
        Get
            Return m_lngShadai_no_doitsu
        End Get
    End Property

    ''' <summary>デフォルトの備考が変更されたか（比較用）</summary>
    Public Property Is_Biko_Update() As Long
        Set(ByVal Value As Long)
            ' Is_Biko_Update is a Long from IS_BIKO_UPDATE; this class never sets it when
            ' Biko_text changes, so callers keep the two in step.
            m_lngIs_Biko_Update = Value
        End Set
        Get
            Return m_lngIs_Biko_Update
        End Get
    End Property

    ''' <summary>軸重 前軸　用途区分ありの場合</summary>
    Public Property Jiku_jyu_f() As Long
        Set(ByVal Value As Long)
            ' Jiku_jyu_f and Jiku_jyu_r break the m_lng naming of the other Long fields, but they
            ' load from JIKU_JYU_F and JIKU_JYU_R and reset to -99999999 like the rest.
            m_jiku_jyu_f = Value
        End Set
        Get
            Return m_jiku_jyu_f
        End Get
    End Property

    ''' <summary>軸重 後軸　用途区分ありの場合</summary>
    Public Property Jiku_jyu_r() As Long
        Set(ByVal Value As Long)
            ' Loaded after every other column, so a row lacking JIKU_JYU_R fails only once all
            ' earlier fields have already been overwritten.
            m_jiku_jyu_r = Value
        End Set
        Get
            Return m_jiku_jyu_r
        End Get
    End Property


#End Region
#Region " CloneとCloneCopyは出力用に項目をコピー＆削除したエンティティを生成するために宣言 "
    '************************************************************
    ' Function　：　Clone()
    '
    ' 機能　：　複製を作成する
    '
    ' 備考　：　エンティティの出力用オブジェクト生成時に使用
    '************************************************************
    Private Function Clone() As Object Implements System.ICloneable.Clone
        ' MemberwiseClone copies every field into a new object of the same runtime type. The
        ' fields are Long, Double, Date and String, so the copy's values can be changed through
        ' its setters without touching this object; the log4 logger reference is shared.
        Return Me.MemberwiseClone()
    End Function
    '************************************************************
    ' Function　：　CloneCopy()
    '
    ' 機能　：　内容をコピーし新しいオブジェクトを生成する
    '
    ' 備考　：　エンティティの出力用オブジェクト生成時に使用
    '************************************************************
    Function CloneCopy() As TblTKeisokuRireki
        ' CType turns the Object from Clone back into this class. It cannot fail, because
        ' MemberwiseClone returns an instance of the runtime type of Me, which is this class or a
        ' subclass. Clone is Private, so this is its usual entry point.
        Return CType(Clone(), TblTKeisokuRireki)
    End Function
#End Region

#Region " メソッド "

    ''' <summary>計測履歴を取得する</summary>
    ''' <param name="typDba">DBAccessオブジェクト</param>
    ''' <returns>取得件数</returns>
    Public Function SelectKeisokuRireki(ByRef typDba As DBAccess, Optional ByVal lngPreOpNo As Long = 0) As Long

        ' Every failure below, including the ArgumentNullException for a missing DBAccess, reaches
        ' the single catch, which logs it as Fatal and rethrows, so callers still see the
        ' exception.
        Try
            ' Logged before the parameter check, so a start entry appears even when the call fails
            ' at once.
            log4.Info("開始")
            '' パラメタログ
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPreOpNo", 1), "{1}", lngPreOpNo.ToString))

            '************************************************************
            ' 必須項目の入力チェック
            '************************************************************
            If typDba Is Nothing Then
                ' Raised when no DBAccess is passed, before any SQL is built or any field is
                ' touched, so the entity keeps its current values.
                Throw New ArgumentNullException
            End If

            '************************************************************
            ' SQL文の組み立て
            '************************************************************
            '抽出文SQL
            Dim builder As New StringBuilder
            ' The statement joins T1, the history rows for the key, with T3, a one-row subquery
            ' holding the highest LIST_COUNT for the same key; the outer WHERE keeps only T1 rows
            ' whose LIST_COUNT equals that maximum.
            builder.Append(" SELECT")
            ' T1.* returns every history column, which setProperty then reads by name; a column
            ' renamed in the table must be renamed there too.
            builder.Append("   T1.*")
            ' COURSE_NAME is the one column added from the master table, and setProperty expects
            ' it under exactly that name.
            builder.Append("  ,M1.COURSE_NAME")
            builder.Append(" FROM")
            builder.Append("  T_KEISOKU_RIREKI T1")
            ' A LEFT JOIN keeps the history row even when no course matches both COURSE_ID and
            ' JIMUSHO_CODE; the course name is then NULL.
            builder.Append("  LEFT JOIN M_SHINSA_COURSE M1 ON (T1.COURSE_ID = M1.COURSE_ID AND T1.JIMUSHO_CODE = M1.JIMUSHO_CODE)")
            ' The comma joins T1 to the derived table T3 without an ON clause. Because T3 is a
            ' single aggregate row, every T1 row is paired with it and the filter on LIST_COUNT
            ' does the selecting.
            builder.Append("  ,(")
            builder.Append("    SELECT")
            ' MAX over no matching rows gives NULL, so when the key has no history the later
            ' equality is never true and zero rows come back.
            builder.Append("     MAX(T2.LIST_COUNT) LIST_COUNT_MAX")
            builder.Append("    FROM")
            builder.Append("     T_KEISOKU_RIREKI T2")
            ' WHERE 1 = 1 lets each condition start with AND, including the optional PRE_OPTION_NO
            ' one, without tracking which condition comes first.
            builder.Append("    WHERE 1 = 1")
            ' The office code is the only text key and goes through AddSQuot before being
            ' appended; the three numeric keys are appended as their plain digits.
            builder.Append("     AND T2.JIMUSHO_CODE = " & AddSQuot(m_strJimusho_code))
            ' A Long concatenated with a string becomes its decimal text, e.g. 12345 gives
            ' SHAKEN_ID = 12345; the -99999999 start value gives SHAKEN_ID = -99999999.
            builder.Append("     AND T2.SHAKEN_ID = " & m_lngShaken_id)
            builder.Append("     AND T2.TSUSAN_COUNT = " & m_lngTsusan_count)
            ' Entry_function narrows the subquery the same way as the outer query, so the maximum
            ' is counted only over rows of that entry function.
            builder.Append("     AND T2.ENTRY_FUNCTION = " & m_lngEntry_function)
            ' A negative lngPreOpNo drops this filter, so the maximum is taken across every group;
            ' the default 0 keeps it. With rows (PRE_OPTION_NO, LIST_COUNT) of (0,1), (0,2) and
            ' (1,5), argument 0 returns the (0,2) row and -1 returns the (1,5) row.
            If lngPreOpNo >= 0 Then
                builder.Append("     AND T2.PRE_OPTION_NO = " & lngPreOpNo)
            End If
            ' The alias T3 names the one-row maximum so the outer WHERE can compare against
            ' T3.LIST_COUNT_MAX.
            builder.Append("   ) T3")
            ' The outer filters repeat the subquery's, so the maximum and the rows compared with
            ' it come from the same set.
            builder.Append(" WHERE 1 = 1")
            ' Without these repeated key filters, every history row in the table whose LIST_COUNT
            ' happened to equal the maximum would be returned, whatever its key.
            builder.Append("  AND T1.JIMUSHO_CODE = " & AddSQuot(m_strJimusho_code))
            builder.Append("  AND T1.SHAKEN_ID = " & m_lngShaken_id)
            builder.Append("  AND T1.TSUSAN_COUNT = " & m_lngTsusan_count)
            builder.Append("  AND T1.ENTRY_FUNCTION = " & m_lngEntry_function)
            ' The same test as in the subquery: if only one side filtered on PRE_OPTION_NO, the
            ' maximum could come from a row the outer query excludes, and the result would be
            ' empty.
            If lngPreOpNo >= 0 Then
                builder.Append("  AND T1.PRE_OPTION_NO = " & lngPreOpNo)
            End If
            ' This picks the latest row. If two rows share the top LIST_COUNT, e.g. in different
            ' groups when the PRE_OPTION_NO filter is dropped, both come back, only the first is
            ' loaded, and the count returned is 2.
            builder.Append("  AND T1.LIST_COUNT = T3.LIST_COUNT_MAX")

            '************************************************************
            ' SQL実行
            '************************************************************
            Dim dtTable As DataTable = typDba.ExecRTbl(builder.ToString)

            '************************************************************
            ' レコード件数取得
            '************************************************************
            Dim lngRecCnt As Long = dtTable.Rows.Count

            '************************************************************
            ' 検索結果判定（1件取得できた時）
            '************************************************************
            If lngRecCnt = 0 Then
                'エンティティのプロパティを初期値に戻す
                clrProperty()
            Else
                'エンティティのプロパティに値を設定する
                setProperty(dtTable.Rows(0))
            End If

            '************************************************************
            ' 戻り値を設定
            '************************************************************
            log4.Debug(Replace("戻り値={0}", "{0}", lngRecCnt.ToString))

            ' Reached only after the entity has been either loaded or cleared, so the end entry
            ' always follows a change of state.
            log4.Info("終了")

            ' The count is what the query returned: 0 means every field, keys included, was reset
            ' by clrProperty, so the keys must be set again before another call; 1 is a normal
            ' load; 2 or more means ties.
            Return lngRecCnt

        Catch ex As Exception
            ' Both the logger's Fatal entry and the end entry are written before rethrowing, so
            ' the log shows a closed call even on failure.
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            ' The fields may already be partly reset or loaded when an exception is thrown here,
            ' so a caller should not trust the entity's contents after a failed call.
            Throw ex
        End Try

    End Function


    ''' <summary>エンティティのプロパティを初期状態に設定する</summary>
    Public Sub clrProperty()

        ' Clears every field back to the same value its declaration gives it, so a cleared entity
        ' reads the same as a new one; it is Public, so callers can also use it to reuse an
        ' object.
        Try
            ' Logged on entry; the matching end entry is written in the Finally block, on success
            ' and on failure alike.
            log4.Info("開始")
            '************************************************************
            ' プロパティを初期化
            '************************************************************
            m_strJimusho_code = String.Empty
            ' The key fields are cleared along with the data, so after a search that finds
            ' nothing, Shaken_id, Tsusan_count and Entry_function must be set again before
            ' SelectKeisokuRireki is called.
            m_lngShaken_id = -99999999
            m_lngTsusan_count = -99999999
            m_lngEntry_function = -99999999
            ' List_count and Pre_option_no also return to -99999999, so a caller cannot read the
            ' last chosen group after a miss.
            m_lngList_count = -99999999
            m_lngPre_option_no = -99999999
            m_lngTsuchisyo1 = -99999999
            m_strKensa_kind = String.Empty
            m_lngShaft_front = -99999999
            m_lngShaft_rear = -99999999
            m_lngOption_total = -99999999
            m_strShadai_no = String.Empty
            m_strSerial_no = String.Empty
            m_strKatashiki = String.Empty
            m_strGendoki_katashiki = String.Empty
            m_lngGendoki_doitsu = -99999999
            m_strNo_plate_shikyoku = String.Empty
            m_strNo_plate_bunrui = String.Empty
            m_strNo_plate_kana = String.Empty
            m_strNo_plate_bango = String.Empty
            m_strShamei_code = String.Empty
            m_strShamei = String.Empty
            m_lngShorui_doitsu = -99999999
            m_strKatashiki_shitei_no = String.Empty
            m_strRuibetsu_kubun_no = String.Empty
            ' Course_id is reset here with the other identifiers even though it is not a search
            ' key.
            m_strCourse_id = String.Empty
            m_lngEnter_count = -99999999
            m_lngShubetsu = -99999999
            m_strYoto = String.Empty
            m_lngJigyoyo_tekihi = -99999999
            m_strKeijyo_code = String.Empty
            m_strKeijyo = String.Empty
            ' These two report values are Long fields, so they get the numeric start value rather
            ' than String.Empty.
            m_lngHas_gus_report = -99999999
            m_lngHas_other_report = -99999999


            ' The weight block is cleared in the same order as it is declared and loaded, group by
            ' group, with each Kind_ field right after its value, which makes a missing line easy
            ' to spot when columns are added.
            m_lngJyuryo_teiin_ff = -99999999
            m_lngJyuryo_teiin_fr = -99999999
            m_lngJyuryo_teiin_f_total = -99999999
            m_lngKind_jyuryo_teiin_f_total = -99999999
            m_lngJyuryo_teiin_rf = -99999999
            m_lngJyuryo_teiin_rr = -99999999
            m_lngJyuryo_teiin_r_total = -99999999
            m_lngKind_jyuryo_teiin_r_total = -99999999
            m_lngJyuryo_teiin_total = -99999999
            m_lngKind_jyuryo_teiin_total = -99999999
            m_lngC_jyuryo_teiin_ff = -99999999
            m_lngC_jyuryo_teiin_fr = -99999999
            m_lngC_jyuryo_teiin_f_total = -99999999
            m_lngKind_c_jyuryo_teiin_f_total = -99999999
            m_lngC_jyuryo_teiin_rf = -99999999
            m_lngC_jyuryo_teiin_rr = -99999999
            m_lngC_jyuryo_teiin_r_total = -99999999
            m_lngKind_c_jyuryo_teiin_r_total = -99999999
            m_lngC_jyuryo_teiin_total = -99999999
            m_lngKind_c_jyuryo_teiin_total = -99999999
            m_lngSaidai_sekisai_ff = -99999999
            m_lngSaidai_sekisai_fr = -99999999
            m_lngSaidai_sekisai_f_total = -99999999
            m_lngKind_saidai_sekisai_f_total = -99999999
            m_lngSaidai_sekisai_rf = -99999999
            m_lngSaidai_sekisai_rr = -99999999
            m_lngSaidai_sekisai_r_total = -99999999
            m_lngKind_saidai_sekisai_r_total = -99999999
            m_lngSaidai_sekisai_total = -99999999
            m_lngKind_saidai_sekisai_total = -99999999
            m_lngC_saidai_sekisai_ff = -99999999
            m_lngC_saidai_sekisai_fr = -99999999
            m_lngC_saidai_sekisai_f_total = -99999999
            m_lngKind_c_saidai_sekisai_f_total = -99999999
            m_lngC_saidai_sekisai_rf = -99999999
            m_lngC_saidai_sekisai_rr = -99999999
            m_lngC_saidai_sekisai_r_total = -99999999
            m_lngKind_c_saidai_sekisai_r_total = -99999999
            m_lngC_saidai_sekisai_total = -99999999
            m_lngKind_c_saidai_sekisai_total = -99999999
            m_lngSharyo_jyuryo_ff = -99999999
            m_lngSharyo_jyuryo_fr = -99999999
            m_lngSharyo_jyuryo_f_total = -99999999
            m_lngKind_sharyo_jyuryo_f_total = -99999999
            m_lngSharyo_jyuryo_rf = -99999999
            m_lngSharyo_jyuryo_rr = -99999999
            m_lngSharyo_jyuryo_r_total = -99999999
            m_lngKind_sharyo_jyuryo_r_total = -99999999
            m_lngSharyo_jyuryo_total = -99999999
            m_lngKind_sharyo_jyuryo_total = -99999999
            ' In the So_ and C_so_ groups every part has a Kind_ partner, so these blocks reset
            ' twice as many fields per group as the blocks above.
            m_lngSo_jyuryo_ff = -99999999
            m_lngKind_so_jyuryo_ff = -99999999
            m_lngSo_jyuryo_fr = -99999999
            m_lngKind_so_jyuryo_fr = -99999999
            m_lngSo_jyuryo_f_total = -99999999
            m_lngKind_so_jyuryo_f_total = -99999999
            m_lngSo_jyuryo_rf = -99999999
            m_lngKind_so_jyuryo_rf = -99999999
            m_lngSo_jyuryo_rr = -99999999
            m_lngKind_so_jyuryo_rr = -99999999
            m_lngSo_jyuryo_r_total = -99999999
            m_lngKind_so_jyuryo_r_total = -99999999
            m_lngSo_jyuryo_total = -99999999
            m_lngKind_so_jyuryo_total = -99999999
            m_lngC_so_jyuryo_ff = -99999999
            m_lngKind_c_so_jyuryo_ff = -99999999
            m_lngC_so_jyuryo_fr = -99999999
            m_lngKind_c_so_jyuryo_fr = -99999999
            m_lngC_so_jyuryo_f_total = -99999999
            m_lngKind_c_so_jyuryo_f_total = -99999999
            m_lngC_so_jyuryo_rf = -99999999
            m_lngKind_c_so_jyuryo_rf = -99999999
            m_lngC_so_jyuryo_rr = -99999999
            m_lngKind_c_so_jyuryo_rr = -99999999
            m_lngC_so_jyuryo_r_total = -99999999
            m_lngKind_c_so_jyuryo_r_total = -99999999
            m_lngC_so_jyuryo_total = -99999999
            m_lngKind_c_so_jyuryo_total = -99999999
            ' The passenger counts and the size block reset to the same numeric start value; the
            ' Is_3d_ flags do too, so an unloaded flag is -99999999, not 0.
            m_lngTeiin_adult = -99999999
            m_lngTeiin_child = -99999999
            m_lngC_teiin_adult = -99999999
            m_lngC_teiin_child = -99999999
            m_lngBody_length = -99999999
            m_lngIs_3d_body_length = -99999999
            m_lngBody_width = -99999999
            m_lngIs_3d_body_width = -99999999
            m_lngBody_height = -99999999
            m_lngIs_3d_body_height = -99999999
            m_lngC_body_length = -99999999
            m_lngIs_3d_c_body_length = -99999999
            m_lngC_body_width = -99999999
            m_lngIs_3d_c_body_width = -99999999
            m_lngC_body_height = -99999999
            m_lngIs_3d_c_body_height = -99999999
            m_lngInner_length = -99999999
            m_lngIs_3d_inner_length = -99999999
            m_lngInner_width = -99999999
            m_lngIs_3d_inner_width = -99999999
            m_lngInner_height = -99999999
            m_lngIs_3d_inner_height = -99999999
            m_lngC_inner_length = -99999999
            m_lngIs_3d_c_inner_length = -99999999
            m_lngC_inner_width = -99999999
            m_lngIs_3d_c_inner_width = -99999999
            m_lngC_inner_height = -99999999
            m_lngIs_3d_c_inner_height = -99999999
            ' Fuel_kind and Fuel_text are strings and return to String.Empty, while the engine
            ' figures after them are numeric.
            m_strFuel_kind = String.Empty
            m_strFuel_text = String.Empty
            ' -99999999 is widened to Double here, matching the field's initialiser, so a caller
            ' comparing with -99999999 still gets a match.
            m_dblHaikiryo = -99999999
            m_lngLiter_kw = -99999999
            m_lngIs_rotary = -99999999
            m_lngRotor_count = -99999999
            m_strBody_color = String.Empty
            m_lngTank_count = -99999999
            ' All six tank capacities are cleared regardless of Tank_count, because no code links
            ' the two.
            m_lngTank_capa_1 = -99999999
            m_lngTank_capa_2 = -99999999
            m_lngTank_capa_3 = -99999999
            m_lngTank_capa_4 = -99999999
            m_lngTank_capa_5 = -99999999
            m_lngTank_capa_6 = -99999999
            m_strTire_size_ff = String.Empty
            m_strTire_size_fr = String.Empty
            m_strTire_size_rf = String.Empty
            m_strTire_size_rr = String.Empty
            m_lngRoad_index_ff = -99999999
            m_lngRoad_index_fr = -99999999
            m_lngRoad_index_rf = -99999999
            m_lngRoad_index_rr = -99999999
            m_lngJiku_jyu_ff = -99999999
            m_lngJiku_jyu_fr = -99999999
            m_lngJiku_jyu_rf = -99999999
            m_lngJiku_jyu_rr = -99999999
            m_lngJiku_jyu_total = -99999999
            m_lngKyoyo_fuka_ff = -99999999
            m_lngKyoyo_fuka_fr = -99999999
            m_lngKyoyo_fuka_rf = -99999999
            m_lngKyoyo_fuka_rr = -99999999
            m_lngKyoyo_fuka_honsu_ff = -99999999
            m_lngKyoyo_fuka_honsu_fr = -99999999
            m_lngKyoyo_fuka_honsu_rf = -99999999
            m_lngKyoyo_fuka_honsu_rr = -99999999

            ' The four keisu values are Double and receive the same sentinel, widened from the
            ' integer literal.
            m_dblKyoyo_fuka_keisu_ff = -99999999
            m_dblKyoyo_fuka_keisu_fr = -99999999
            m_dblKyoyo_fuka_keisu_rf = -99999999
            m_dblKyoyo_fuka_keisu_rr = -99999999
            m_lngKyoyo_fuka_total_ff = -99999999
            m_lngKyoyo_fuka_total_fr = -99999999
            m_lngKyoyo_fuka_total_rf = -99999999
            m_lngKyoyo_fuka_total_rr = -99999999
            m_strKyoyo_fuka_kigo_ff = String.Empty
            m_strKyoyo_fuka_kigo_fr = String.Empty
            m_strKyoyo_fuka_kigo_rf = String.Empty
            m_strKyoyo_fuka_kigo_rr = String.Empty
            m_lngIs_single_ff = -99999999
            m_lngIs_single_fr = -99999999
            m_lngIs_single_rf = -99999999
            m_lngIs_single_rr = -99999999
            m_strKyoyo_fuka_speed = String.Empty
            m_lngKaizo_gengo = -99999999
            m_lngKaizo_year = -99999999
            m_lngKaizo_month = -99999999
            m_lngKaizo_day = -99999999
            m_strKessai_shikyoku = String.Empty
            m_strKaizo_document_no = String.Empty
            m_lngWheelbase_f_12 = -99999999
            m_lngIs_3d_wheelbase_f_12 = -99999999
            m_lngWheelbase_r_12 = -99999999
            m_lngIs_3d_wheelbase_r_12 = -99999999
            m_lngWheelbase_r_23 = -99999999
            m_lngWheelbase_r_34 = -99999999
            m_lngWheelbase_max = -99999999
            m_lngIs_3d_wheelbase_max = -99999999
            m_lngTrailer_length = -99999999
            ' Wheelbase_calc is the Double among the wheelbase values and is reset like the Long
            ' ones.
            m_dblWheelbase_calc = -99999999
            m_lngKeisha_kind_right = -99999999
            m_lngKeisha_angle_right = -99999999
            m_lngKeisha_kind_left = -99999999
            m_lngKeisha_angle_left = -99999999
            m_lngOverhang = -99999999
            m_lngIs_3d_overhang = -99999999
            m_lngOverhang_inner = -99999999
            m_lngIs_3d_overhang_inner = -99999999
            m_lngOverhang_hantei = -99999999
            m_lngKajyu_ratio = -99999999
            m_lngKind_kajyu_ratio = -99999999
            m_lngC_kajyu_ratio = -99999999
            m_lngKind_c_kajyu_ratio = -99999999
            ' Both carrier offsets are Double; their Is_3d_ partners are Long, and all four reset
            ' to -99999999.
            m_dblCarrier_offset = -99999999
            m_lngIs_3d_carrier_offset = -99999999
            m_dblC_carrier_offset = -99999999
            m_lngIs_3d_c_carrier_offset = -99999999
            m_lngC_overhang = -99999999
            m_lngC_overhang_inner = -99999999
            m_lngTank_offset1 = -99999999
            m_lngTank_offset2 = -99999999
            ' The inspection flags and counts reset to the numeric start value, so an unloaded
            ' flag is neither 1 nor 2.
            m_lngHas_tegaki_kensa = -99999999
            m_lngTegaki_kensa_count = -99999999
            m_lngHas_kikai_kensa = -99999999
            m_lngKikai_kensa_count = -99999999
            ' Biko_text goes back to String.Empty while Is_Biko_Update, reset further down, goes
            ' to -99999999; the two are not tied.
            m_strBiko_text = String.Empty
            m_strEntry_shokuin_id = String.Empty
            ' Assigning Nothing to a Date field gives Date.MinValue, the same value the field
            ' starts with.
            m_datEntry_date = Nothing
            m_strHantei = String.Empty
            m_strTeisei_riyu = String.Empty
            m_strHantei_shokuin_id = String.Empty
            m_datHantei_date = Nothing
            m_datCreate_date = Nothing
            m_datLastupdate = Nothing

            ' Course_name is cleared with the history fields even though it comes from another
            ' table, so a miss leaves no stale course name behind.
            m_strCourse_name = String.Empty
            m_strShadai_no_dakoku_1 = String.Empty
            m_strShadai_no_dakoku_2 = String.Empty
            m_strKatashiki_kanji = String.Empty
            m_strGendoki_katashiki_dakoku_1 = String.Empty
            m_strGendoki_katashiki_dakoku_2 = String.Empty
            ' Shadai_no_doitsu returns to -99999999, which is distinct from any value loaded from
            ' the database.
            m_lngShadai_no_doitsu = -99999999

            ' Is_Biko_Update is reset separately from Biko_text, keeping the pair in their start
            ' state together.
            m_lngIs_Biko_Update = -99999999

            ' These two fields follow the m_jiku_jyu_ naming but are cleared like every other
            ' Long.
            m_jiku_jyu_f = -99999999
            m_jiku_jyu_r = -99999999

        Catch ex As DBException
            ' Only plain assignments run above, so this DBException branch and the general one
            ' below log the same way and rethrow unchanged.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            ' Any other exception is logged as Fatal and rethrown; fields assigned before the
            ' failure keep their cleared values.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' Runs on success and on failure, so the end entry is written exactly once per call.
            log4.Info("終了")
        End Try

    End Sub

#End Region

#Region " プライベートメソッド "

    ''' <summary>エンティティにデータテーブルの行データを設定する</summary>
    ''' <param name="drRow">DataRow</param>
    Private Sub setProperty(ByRef drRow As DataRow)

        ' Copies one DataRow into every field by column name; each lookup goes through an
        ' OracleHelper method, which decides what a database NULL becomes.
        Try
            ' Logged on entry; the end entry is written in the Finally block whatever happens.
            log4.Info("開始")

            '************************************************************
            ' プロパティに設定
            '************************************************************
            m_strJimusho_code = OracleHelper.ReplaceNullValueAsString(drRow("JIMUSHO_CODE"))
            ' The three numeric keys are overwritten with the row's own values, which equal the
            ' filters that selected the row.
            m_lngShaken_id = OracleHelper.ReplaceNullValueAsLong(drRow("SHAKEN_ID"))
            m_lngTsusan_count = OracleHelper.ReplaceNullValueAsLong(drRow("TSUSAN_COUNT"))
            m_lngEntry_function = OracleHelper.ReplaceNullValueAsLong(drRow("ENTRY_FUNCTION"))
            ' List_count becomes the highest LIST_COUNT for the key, since the query only returns
            ' rows equal to that maximum.
            m_lngList_count = OracleHelper.ReplaceNullValueAsLong(drRow("LIST_COUNT"))
            ' When SelectKeisokuRireki ran with a negative lngPreOpNo, this is the only place the
            ' chosen group's PRE_OPTION_NO reaches the caller.
            m_lngPre_option_no = OracleHelper.ReplaceNullValueAsLong(drRow("PRE_OPTION_NO"))
            m_lngTsuchisyo1 = OracleHelper.ReplaceNullValueAsLong(drRow("TSUCHISYO1"))
            m_strKensa_kind = OracleHelper.ReplaceNullValueAsString(drRow("KENSA_KIND"))
            m_lngShaft_front = OracleHelper.ReplaceNullValueAsLong(drRow("SHAFT_FRONT"))
            m_lngShaft_rear = OracleHelper.ReplaceNullValueAsLong(drRow("SHAFT_REAR"))
            m_lngOption_total = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_TOTAL"))
            m_strShadai_no = OracleHelper.ReplaceNullValueAsString(drRow("SHADAI_NO"))
            m_strSerial_no = OracleHelper.ReplaceNullValueAsString(drRow("SERIAL_NO"))
            m_strKatashiki = OracleHelper.ReplaceNullValueAsString(drRow("KATASHIKI"))
            m_strGendoki_katashiki = OracleHelper.ReplaceNullValueAsString(drRow("GENDOKI_KATASHIKI"))
            m_lngGendoki_doitsu = OracleHelper.ReplaceNullValueAsLong(drRow("GENDOKI_DOITSU"))
            m_strNo_plate_shikyoku = OracleHelper.ReplaceNullValueAsString(drRow("NO_PLATE_SHIKYOKU"))
            m_strNo_plate_bunrui = OracleHelper.ReplaceNullValueAsString(drRow("NO_PLATE_BUNRUI"))
            m_strNo_plate_kana = OracleHelper.ReplaceNullValueAsString(drRow("NO_PLATE_KANA"))
            m_strNo_plate_bango = OracleHelper.ReplaceNullValueAsString(drRow("NO_PLATE_BANGO"))
            m_strShamei_code = OracleHelper.ReplaceNullValueAsString(drRow("SHAMEI_CODE"))
            m_strShamei = OracleHelper.ReplaceNullValueAsString(drRow("SHAMEI"))
            m_lngShorui_doitsu = OracleHelper.ReplaceNullValueAsLong(drRow("SHORUI_DOITSU"))
            m_strKatashiki_shitei_no = OracleHelper.ReplaceNullValueAsString(drRow("KATASHIKI_SHITEI_NO"))
            m_strRuibetsu_kubun_no = OracleHelper.ReplaceNullValueAsString(drRow("RUIBETSU_KUBUN_NO"))
            ' Course_id is read from T1.*, while COURSE_NAME at the end of the list comes from the
            ' joined master table.
            m_strCourse_id = OracleHelper.ReplaceNullValueAsString(drRow("COURSE_ID"))
            m_lngEnter_count = OracleHelper.ReplaceNullValueAsLong(drRow("ENTER_COUNT"))
            m_lngShubetsu = OracleHelper.ReplaceNullValueAsLong(drRow("SHUBETSU"))
            m_strYoto = OracleHelper.ReplaceNullValueAsString(drRow("YOTO"))
            m_lngJigyoyo_tekihi = OracleHelper.ReplaceNullValueAsLong(drRow("JIGYOYO_TEKIHI"))
            m_strKeijyo_code = OracleHelper.ReplaceNullValueAsString(drRow("KEIJYO_CODE"))
            m_strKeijyo = OracleHelper.ReplaceNullValueAsString(drRow("KEIJYO"))
            m_lngHas_gus_report = OracleHelper.ReplaceNullValueAsLong(drRow("HAS_GUS_REPORT"))
            m_lngHas_other_report = OracleHelper.ReplaceNullValueAsLong(drRow("HAS_OTHER_REPORT"))
            ' The weight columns are read in the same order as they are declared and cleared, each
            ' name matching the property in upper case, e.g. Jyuryo_teiin_ff from JYURYO_TEIIN_FF.
            m_lngJyuryo_teiin_ff = OracleHelper.ReplaceNullValueAsLong(drRow("JYURYO_TEIIN_FF"))
            m_lngJyuryo_teiin_fr = OracleHelper.ReplaceNullValueAsLong(drRow("JYURYO_TEIIN_FR"))
            m_lngJyuryo_teiin_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("JYURYO_TEIIN_F_TOTAL"))
            m_lngKind_jyuryo_teiin_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_JYURYO_TEIIN_F_TOTAL"))
            m_lngJyuryo_teiin_rf = OracleHelper.ReplaceNullValueAsLong(drRow("JYURYO_TEIIN_RF"))
            m_lngJyuryo_teiin_rr = OracleHelper.ReplaceNullValueAsLong(drRow("JYURYO_TEIIN_RR"))
            m_lngJyuryo_teiin_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("JYURYO_TEIIN_R_TOTAL"))
            m_lngKind_jyuryo_teiin_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_JYURYO_TEIIN_R_TOTAL"))
            m_lngJyuryo_teiin_total = OracleHelper.ReplaceNullValueAsLong(drRow("JYURYO_TEIIN_TOTAL"))
            m_lngKind_jyuryo_teiin_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_JYURYO_TEIIN_TOTAL"))
            m_lngC_jyuryo_teiin_ff = OracleHelper.ReplaceNullValueAsLong(drRow("C_JYURYO_TEIIN_FF"))
            m_lngC_jyuryo_teiin_fr = OracleHelper.ReplaceNullValueAsLong(drRow("C_JYURYO_TEIIN_FR"))
            m_lngC_jyuryo_teiin_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("C_JYURYO_TEIIN_F_TOTAL"))
            m_lngKind_c_jyuryo_teiin_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_JYURYO_TEIIN_F_TOTAL"))
            m_lngC_jyuryo_teiin_rf = OracleHelper.ReplaceNullValueAsLong(drRow("C_JYURYO_TEIIN_RF"))
            m_lngC_jyuryo_teiin_rr = OracleHelper.ReplaceNullValueAsLong(drRow("C_JYURYO_TEIIN_RR"))
            m_lngC_jyuryo_teiin_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("C_JYURYO_TEIIN_R_TOTAL"))
            m_lngKind_c_jyuryo_teiin_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_JYURYO_TEIIN_R_TOTAL"))
            m_lngC_jyuryo_teiin_total = OracleHelper.ReplaceNullValueAsLong(drRow("C_JYURYO_TEIIN_TOTAL"))
            m_lngKind_c_jyuryo_teiin_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_JYURYO_TEIIN_TOTAL"))
            m_lngSaidai_sekisai_ff = OracleHelper.ReplaceNullValueAsLong(drRow("SAIDAI_SEKISAI_FF"))
            m_lngSaidai_sekisai_fr = OracleHelper.ReplaceNullValueAsLong(drRow("SAIDAI_SEKISAI_FR"))
            m_lngSaidai_sekisai_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("SAIDAI_SEKISAI_F_TOTAL"))
            m_lngKind_saidai_sekisai_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SAIDAI_SEKISAI_F_TOTAL"))
            m_lngSaidai_sekisai_rf = OracleHelper.ReplaceNullValueAsLong(drRow("SAIDAI_SEKISAI_RF"))
            m_lngSaidai_sekisai_rr = OracleHelper.ReplaceNullValueAsLong(drRow("SAIDAI_SEKISAI_RR"))
            m_lngSaidai_sekisai_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("SAIDAI_SEKISAI_R_TOTAL"))
            m_lngKind_saidai_sekisai_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SAIDAI_SEKISAI_R_TOTAL"))
            m_lngSaidai_sekisai_total = OracleHelper.ReplaceNullValueAsLong(drRow("SAIDAI_SEKISAI_TOTAL"))
            m_lngKind_saidai_sekisai_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SAIDAI_SEKISAI_TOTAL"))
            m_lngC_saidai_sekisai_ff = OracleHelper.ReplaceNullValueAsLong(drRow("C_SAIDAI_SEKISAI_FF"))
            m_lngC_saidai_sekisai_fr = OracleHelper.ReplaceNullValueAsLong(drRow("C_SAIDAI_SEKISAI_FR"))
            m_lngC_saidai_sekisai_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("C_SAIDAI_SEKISAI_F_TOTAL"))
            m_lngKind_c_saidai_sekisai_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_SAIDAI_SEKISAI_F_TOTAL"))
            m_lngC_saidai_sekisai_rf = OracleHelper.ReplaceNullValueAsLong(drRow("C_SAIDAI_SEKISAI_RF"))
            m_lngC_saidai_sekisai_rr = OracleHelper.ReplaceNullValueAsLong(drRow("C_SAIDAI_SEKISAI_RR"))
            m_lngC_saidai_sekisai_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("C_SAIDAI_SEKISAI_R_TOTAL"))
            m_lngKind_c_saidai_sekisai_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_SAIDAI_SEKISAI_R_TOTAL"))
            m_lngC_saidai_sekisai_total = OracleHelper.ReplaceNullValueAsLong(drRow("C_SAIDAI_SEKISAI_TOTAL"))
            m_lngKind_c_saidai_sekisai_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_SAIDAI_SEKISAI_TOTAL"))
            m_lngSharyo_jyuryo_ff = OracleHelper.ReplaceNullValueAsLong(drRow("SHARYO_JYURYO_FF"))
            m_lngSharyo_jyuryo_fr = OracleHelper.ReplaceNullValueAsLong(drRow("SHARYO_JYURYO_FR"))
            m_lngSharyo_jyuryo_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("SHARYO_JYURYO_F_TOTAL"))
            m_lngKind_sharyo_jyuryo_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SHARYO_JYURYO_F_TOTAL"))
            m_lngSharyo_jyuryo_rf = OracleHelper.ReplaceNullValueAsLong(drRow("SHARYO_JYURYO_RF"))
            m_lngSharyo_jyuryo_rr = OracleHelper.ReplaceNullValueAsLong(drRow("SHARYO_JYURYO_RR"))
            m_lngSharyo_jyuryo_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("SHARYO_JYURYO_R_TOTAL"))
            m_lngKind_sharyo_jyuryo_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SHARYO_JYURYO_R_TOTAL"))
            m_lngSharyo_jyuryo_total = OracleHelper.ReplaceNullValueAsLong(drRow("SHARYO_JYURYO_TOTAL"))
            m_lngKind_sharyo_jyuryo_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SHARYO_JYURYO_TOTAL"))
            ' In the So_ and C_so_ groups each part is followed by its KIND_ column, so the order
            ' alternates value, kind, value, kind.
            m_lngSo_jyuryo_ff = OracleHelper.ReplaceNullValueAsLong(drRow("SO_JYURYO_FF"))
            m_lngKind_so_jyuryo_ff = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SO_JYURYO_FF"))
            m_lngSo_jyuryo_fr = OracleHelper.ReplaceNullValueAsLong(drRow("SO_JYURYO_FR"))
            m_lngKind_so_jyuryo_fr = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SO_JYURYO_FR"))
            m_lngSo_jyuryo_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("SO_JYURYO_F_TOTAL"))
            m_lngKind_so_jyuryo_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SO_JYURYO_F_TOTAL"))
            m_lngSo_jyuryo_rf = OracleHelper.ReplaceNullValueAsLong(drRow("SO_JYURYO_RF"))
            m_lngKind_so_jyuryo_rf = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SO_JYURYO_RF"))
            m_lngSo_jyuryo_rr = OracleHelper.ReplaceNullValueAsLong(drRow("SO_JYURYO_RR"))
            m_lngKind_so_jyuryo_rr = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SO_JYURYO_RR"))
            m_lngSo_jyuryo_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("SO_JYURYO_R_TOTAL"))
            m_lngKind_so_jyuryo_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SO_JYURYO_R_TOTAL"))
            m_lngSo_jyuryo_total = OracleHelper.ReplaceNullValueAsLong(drRow("SO_JYURYO_TOTAL"))
            m_lngKind_so_jyuryo_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_SO_JYURYO_TOTAL"))
            m_lngC_so_jyuryo_ff = OracleHelper.ReplaceNullValueAsLong(drRow("C_SO_JYURYO_FF"))
            m_lngKind_c_so_jyuryo_ff = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_SO_JYURYO_FF"))
            m_lngC_so_jyuryo_fr = OracleHelper.ReplaceNullValueAsLong(drRow("C_SO_JYURYO_FR"))
            m_lngKind_c_so_jyuryo_fr = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_SO_JYURYO_FR"))
            m_lngC_so_jyuryo_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("C_SO_JYURYO_F_TOTAL"))
            m_lngKind_c_so_jyuryo_f_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_SO_JYURYO_F_TOTAL"))
            m_lngC_so_jyuryo_rf = OracleHelper.ReplaceNullValueAsLong(drRow("C_SO_JYURYO_RF"))
            m_lngKind_c_so_jyuryo_rf = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_SO_JYURYO_RF"))
            m_lngC_so_jyuryo_rr = OracleHelper.ReplaceNullValueAsLong(drRow("C_SO_JYURYO_RR"))
            m_lngKind_c_so_jyuryo_rr = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_SO_JYURYO_RR"))
            m_lngC_so_jyuryo_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("C_SO_JYURYO_R_TOTAL"))
            m_lngKind_c_so_jyuryo_r_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_SO_JYURYO_R_TOTAL"))
            m_lngC_so_jyuryo_total = OracleHelper.ReplaceNullValueAsLong(drRow("C_SO_JYURYO_TOTAL"))
            m_lngKind_c_so_jyuryo_total = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_SO_JYURYO_TOTAL"))
            m_lngTeiin_adult = OracleHelper.ReplaceNullValueAsLong(drRow("TEIIN_ADULT"))
            m_lngTeiin_child = OracleHelper.ReplaceNullValueAsLong(drRow("TEIIN_CHILD"))
            m_lngC_teiin_adult = OracleHelper.ReplaceNullValueAsLong(drRow("C_TEIIN_ADULT"))
            m_lngC_teiin_child = OracleHelper.ReplaceNullValueAsLong(drRow("C_TEIIN_CHILD"))
            ' Each size value is read just before its IS_3D_ column, matching the pairing used by
            ' the properties.
            m_lngBody_length = OracleHelper.ReplaceNullValueAsLong(drRow("BODY_LENGTH"))
            m_lngIs_3d_body_length = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_BODY_LENGTH"))
            m_lngBody_width = OracleHelper.ReplaceNullValueAsLong(drRow("BODY_WIDTH"))
            m_lngIs_3d_body_width = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_BODY_WIDTH"))
            m_lngBody_height = OracleHelper.ReplaceNullValueAsLong(drRow("BODY_HEIGHT"))
            m_lngIs_3d_body_height = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_BODY_HEIGHT"))
            m_lngC_body_length = OracleHelper.ReplaceNullValueAsLong(drRow("C_BODY_LENGTH"))
            m_lngIs_3d_c_body_length = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_C_BODY_LENGTH"))
            m_lngC_body_width = OracleHelper.ReplaceNullValueAsLong(drRow("C_BODY_WIDTH"))
            m_lngIs_3d_c_body_width = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_C_BODY_WIDTH"))
            m_lngC_body_height = OracleHelper.ReplaceNullValueAsLong(drRow("C_BODY_HEIGHT"))
            m_lngIs_3d_c_body_height = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_C_BODY_HEIGHT"))
            m_lngInner_length = OracleHelper.ReplaceNullValueAsLong(drRow("INNER_LENGTH"))
            m_lngIs_3d_inner_length = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_INNER_LENGTH"))
            m_lngInner_width = OracleHelper.ReplaceNullValueAsLong(drRow("INNER_WIDTH"))
            m_lngIs_3d_inner_width = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_INNER_WIDTH"))
            m_lngInner_height = OracleHelper.ReplaceNullValueAsLong(drRow("INNER_HEIGHT"))
            m_lngIs_3d_inner_height = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_INNER_HEIGHT"))
            m_lngC_inner_length = OracleHelper.ReplaceNullValueAsLong(drRow("C_INNER_LENGTH"))
            m_lngIs_3d_c_inner_length = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_C_INNER_LENGTH"))
            m_lngC_inner_width = OracleHelper.ReplaceNullValueAsLong(drRow("C_INNER_WIDTH"))
            m_lngIs_3d_c_inner_width = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_C_INNER_WIDTH"))
            m_lngC_inner_height = OracleHelper.ReplaceNullValueAsLong(drRow("C_INNER_HEIGHT"))
            m_lngIs_3d_c_inner_height = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_C_INNER_HEIGHT"))
            m_strFuel_kind = OracleHelper.ReplaceNullValueAsString(drRow("FUEL_KIND"))
            m_strFuel_text = OracleHelper.ReplaceNullValueAsString(drRow("FUEL_TEXT"))
            ' HAIKIRYO is read as a Double with 2 as the second argument, unlike the Long columns
            ' around it; changing the column's type means changing this helper call.
            m_dblHaikiryo = OracleHelper.ReplaceNullValueAsDouble(drRow("HAIKIRYO"), 2)
            m_lngLiter_kw = OracleHelper.ReplaceNullValueAsLong(drRow("LITER_KW"))
            m_lngIs_rotary = OracleHelper.ReplaceNullValueAsLong(drRow("IS_ROTARY"))
            m_lngRotor_count = OracleHelper.ReplaceNullValueAsLong(drRow("ROTOR_COUNT"))
            m_strBody_color = OracleHelper.ReplaceNullValueAsString(drRow("BODY_COLOR"))
            ' All six TANK_CAPA_ columns are read whatever TANK_COUNT holds, so unused tanks keep
            ' whatever the database stores for them.
            m_lngTank_count = OracleHelper.ReplaceNullValueAsLong(drRow("TANK_COUNT"))
            m_lngTank_capa_1 = OracleHelper.ReplaceNullValueAsLong(drRow("TANK_CAPA_1"))
            m_lngTank_capa_2 = OracleHelper.ReplaceNullValueAsLong(drRow("TANK_CAPA_2"))
            m_lngTank_capa_3 = OracleHelper.ReplaceNullValueAsLong(drRow("TANK_CAPA_3"))
            m_lngTank_capa_4 = OracleHelper.ReplaceNullValueAsLong(drRow("TANK_CAPA_4"))
            m_lngTank_capa_5 = OracleHelper.ReplaceNullValueAsLong(drRow("TANK_CAPA_5"))
            m_lngTank_capa_6 = OracleHelper.ReplaceNullValueAsLong(drRow("TANK_CAPA_6"))
            m_strTire_size_ff = OracleHelper.ReplaceNullValueAsString(drRow("TIRE_SIZE_FF"))
            m_strTire_size_fr = OracleHelper.ReplaceNullValueAsString(drRow("TIRE_SIZE_FR"))
            m_strTire_size_rf = OracleHelper.ReplaceNullValueAsString(drRow("TIRE_SIZE_RF"))
            m_strTire_size_rr = OracleHelper.ReplaceNullValueAsString(drRow("TIRE_SIZE_RR"))
            m_lngRoad_index_ff = OracleHelper.ReplaceNullValueAsLong(drRow("ROAD_INDEX_FF"))
            m_lngRoad_index_fr = OracleHelper.ReplaceNullValueAsLong(drRow("ROAD_INDEX_FR"))
            m_lngRoad_index_rf = OracleHelper.ReplaceNullValueAsLong(drRow("ROAD_INDEX_RF"))
            m_lngRoad_index_rr = OracleHelper.ReplaceNullValueAsLong(drRow("ROAD_INDEX_RR"))
            m_lngJiku_jyu_ff = OracleHelper.ReplaceNullValueAsLong(drRow("JIKU_JYU_FF"))
            m_lngJiku_jyu_fr = OracleHelper.ReplaceNullValueAsLong(drRow("JIKU_JYU_FR"))
            m_lngJiku_jyu_rf = OracleHelper.ReplaceNullValueAsLong(drRow("JIKU_JYU_RF"))
            m_lngJiku_jyu_rr = OracleHelper.ReplaceNullValueAsLong(drRow("JIKU_JYU_RR"))
            m_lngJiku_jyu_total = OracleHelper.ReplaceNullValueAsLong(drRow("JIKU_JYU_TOTAL"))
            m_lngKyoyo_fuka_ff = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_FF"))
            m_lngKyoyo_fuka_fr = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_FR"))
            m_lngKyoyo_fuka_rf = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_RF"))
            m_lngKyoyo_fuka_rr = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_RR"))
            m_lngKyoyo_fuka_honsu_ff = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_HONSU_FF"))
            m_lngKyoyo_fuka_honsu_fr = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_HONSU_FR"))
            m_lngKyoyo_fuka_honsu_rf = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_HONSU_RF"))
            m_lngKyoyo_fuka_honsu_rr = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_HONSU_RR"))

            ' The four KYOYO_FUKA_KEISU_ columns use the Double helper with 2 as the second
            ' argument, the same as HAIKIRYO.
            m_dblKyoyo_fuka_keisu_ff = OracleHelper.ReplaceNullValueAsDouble(drRow("KYOYO_FUKA_KEISU_FF"), 2)
            m_dblKyoyo_fuka_keisu_fr = OracleHelper.ReplaceNullValueAsDouble(drRow("KYOYO_FUKA_KEISU_FR"), 2)
            m_dblKyoyo_fuka_keisu_rf = OracleHelper.ReplaceNullValueAsDouble(drRow("KYOYO_FUKA_KEISU_RF"), 2)
            m_dblKyoyo_fuka_keisu_rr = OracleHelper.ReplaceNullValueAsDouble(drRow("KYOYO_FUKA_KEISU_RR"), 2)

            m_lngKyoyo_fuka_total_ff = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_TOTAL_FF"))
            m_lngKyoyo_fuka_total_fr = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_TOTAL_FR"))
            m_lngKyoyo_fuka_total_rf = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_TOTAL_RF"))
            m_lngKyoyo_fuka_total_rr = OracleHelper.ReplaceNullValueAsLong(drRow("KYOYO_FUKA_TOTAL_RR"))
            m_strKyoyo_fuka_kigo_ff = OracleHelper.ReplaceNullValueAsString(drRow("KYOYO_FUKA_KIGO_FF"))
            m_strKyoyo_fuka_kigo_fr = OracleHelper.ReplaceNullValueAsString(drRow("KYOYO_FUKA_KIGO_FR"))
            m_strKyoyo_fuka_kigo_rf = OracleHelper.ReplaceNullValueAsString(drRow("KYOYO_FUKA_KIGO_RF"))
            m_strKyoyo_fuka_kigo_rr = OracleHelper.ReplaceNullValueAsString(drRow("KYOYO_FUKA_KIGO_RR"))
            m_lngIs_single_ff = OracleHelper.ReplaceNullValueAsLong(drRow("IS_SINGLE_FF"))
            m_lngIs_single_fr = OracleHelper.ReplaceNullValueAsLong(drRow("IS_SINGLE_FR"))
            m_lngIs_single_rf = OracleHelper.ReplaceNullValueAsLong(drRow("IS_SINGLE_RF"))
            m_lngIs_single_rr = OracleHelper.ReplaceNullValueAsLong(drRow("IS_SINGLE_RR"))

            m_strKyoyo_fuka_speed = OracleHelper.ReplaceNullValueAsString(drRow("KYOYO_FUKA_SPEED"))
            ' The four KAIZO_ parts are read as separate Longs; no Date is built from them, so an
            ' impossible combination loads without error.
            m_lngKaizo_gengo = OracleHelper.ReplaceNullValueAsLong(drRow("KAIZO_GENGO"))
            m_lngKaizo_year = OracleHelper.ReplaceNullValueAsLong(drRow("KAIZO_YEAR"))
            m_lngKaizo_month = OracleHelper.ReplaceNullValueAsLong(drRow("KAIZO_MONTH"))
            m_lngKaizo_day = OracleHelper.ReplaceNullValueAsLong(drRow("KAIZO_DAY"))
            m_strKessai_shikyoku = OracleHelper.ReplaceNullValueAsString(drRow("KESSAI_SHIKYOKU"))
            m_strKaizo_document_no = OracleHelper.ReplaceNullValueAsString(drRow("KAIZO_DOCUMENT_NO"))
            m_lngWheelbase_f_12 = OracleHelper.ReplaceNullValueAsLong(drRow("WHEELBASE_F_12"))
            m_lngIs_3d_wheelbase_f_12 = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_WHEELBASE_F_12"))
            m_lngWheelbase_r_12 = OracleHelper.ReplaceNullValueAsLong(drRow("WHEELBASE_R_12"))
            m_lngIs_3d_wheelbase_r_12 = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_WHEELBASE_R_12"))
            m_lngWheelbase_r_23 = OracleHelper.ReplaceNullValueAsLong(drRow("WHEELBASE_R_23"))
            m_lngWheelbase_r_34 = OracleHelper.ReplaceNullValueAsLong(drRow("WHEELBASE_R_34"))
            m_lngWheelbase_max = OracleHelper.ReplaceNullValueAsLong(drRow("WHEELBASE_MAX"))
            m_lngIs_3d_wheelbase_max = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_WHEELBASE_MAX"))
            m_lngTrailer_length = OracleHelper.ReplaceNullValueAsLong(drRow("TRAILER_LENGTH"))
            ' WHEELBASE_CALC is read with 1 as the second argument, one place fewer than HAIKIRYO.
            m_dblWheelbase_calc = OracleHelper.ReplaceNullValueAsDouble(drRow("WHEELBASE_CALC"), 1)
            m_lngKeisha_kind_right = OracleHelper.ReplaceNullValueAsLong(drRow("KEISHA_KIND_RIGHT"))
            m_lngKeisha_angle_right = OracleHelper.ReplaceNullValueAsLong(drRow("KEISHA_ANGLE_RIGHT"))
            m_lngKeisha_kind_left = OracleHelper.ReplaceNullValueAsLong(drRow("KEISHA_KIND_LEFT"))
            m_lngKeisha_angle_left = OracleHelper.ReplaceNullValueAsLong(drRow("KEISHA_ANGLE_LEFT"))
            m_lngOverhang = OracleHelper.ReplaceNullValueAsLong(drRow("OVERHANG"))
            m_lngIs_3d_overhang = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_OVERHANG"))
            m_lngOverhang_inner = OracleHelper.ReplaceNullValueAsLong(drRow("OVERHANG_INNER"))
            m_lngIs_3d_overhang_inner = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_OVERHANG_INNER"))
            m_lngOverhang_hantei = OracleHelper.ReplaceNullValueAsLong(drRow("OVERHANG_HANTEI"))
            m_lngKajyu_ratio = OracleHelper.ReplaceNullValueAsLong(drRow("KAJYU_RATIO"))
            m_lngKind_kajyu_ratio = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_KAJYU_RATIO"))
            m_lngC_kajyu_ratio = OracleHelper.ReplaceNullValueAsLong(drRow("C_KAJYU_RATIO"))
            m_lngKind_c_kajyu_ratio = OracleHelper.ReplaceNullValueAsLong(drRow("KIND_C_KAJYU_RATIO"))
            ' Both carrier offsets use the Double helper with 1 as the second argument, like
            ' WHEELBASE_CALC.
            m_dblCarrier_offset = OracleHelper.ReplaceNullValueAsDouble(drRow("CARRIER_OFFSET"), 1)
            m_lngIs_3d_carrier_offset = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_CARRIER_OFFSET"))
            m_dblC_carrier_offset = OracleHelper.ReplaceNullValueAsDouble(drRow("C_CARRIER_OFFSET"), 1)
            m_lngIs_3d_c_carrier_offset = OracleHelper.ReplaceNullValueAsLong(drRow("IS_3D_C_CARRIER_OFFSET"))
            m_lngC_overhang = OracleHelper.ReplaceNullValueAsLong(drRow("C_OVERHANG"))
            m_lngC_overhang_inner = OracleHelper.ReplaceNullValueAsLong(drRow("C_OVERHANG_INNER"))
            m_lngTank_offset1 = OracleHelper.ReplaceNullValueAsLong(drRow("TANK_OFFSET1"))
            m_lngTank_offset2 = OracleHelper.ReplaceNullValueAsLong(drRow("TANK_OFFSET2"))
            m_lngHas_tegaki_kensa = OracleHelper.ReplaceNullValueAsLong(drRow("HAS_TEGAKI_KENSA"))
            m_lngTegaki_kensa_count = OracleHelper.ReplaceNullValueAsLong(drRow("TEGAKI_KENSA_COUNT"))
            m_lngHas_kikai_kensa = OracleHelper.ReplaceNullValueAsLong(drRow("HAS_KIKAI_KENSA"))
            m_lngKikai_kensa_count = OracleHelper.ReplaceNullValueAsLong(drRow("KIKAI_KENSA_COUNT"))

            ' BIKO_TEXT is read as one string; its companion IS_BIKO_UPDATE is read separately
            ' near the end.
            m_strBiko_text = OracleHelper.ReplaceNullValueAsString(drRow("BIKO_TEXT"))
            m_strEntry_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow("ENTRY_SHOKUIN_ID"))
            ' The four date columns go through the DateTime helper, so what a NULL date becomes is
            ' decided there, not here.
            m_datEntry_date = OracleHelper.ReplaceNullValueAsDateTime(drRow("ENTRY_DATE"))
            m_strHantei = OracleHelper.ReplaceNullValueAsString(drRow("HANTEI"))
            m_strTeisei_riyu = OracleHelper.ReplaceNullValueAsString(drRow("TEISEI_RIYU"))
            m_strHantei_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow("HANTEI_SHOKUIN_ID"))
            m_datHantei_date = OracleHelper.ReplaceNullValueAsDateTime(drRow("HANTEI_DATE"))
            m_datCreate_date = OracleHelper.ReplaceNullValueAsDateTime(drRow("CREATE_DATE"))
            m_datLastupdate = OracleHelper.ReplaceNullValueAsDateTime(drRow("LASTUPDATE"))


            ' COURSE_NAME comes from the M_SHINSA_COURSE join, not T_KEISOKU_RIREKI, so this
            ' method only works on rows from a query that also selects it; a DataRow without the
            ' column makes the indexer throw an ArgumentException.
            m_strCourse_name = OracleHelper.ReplaceNullValueAsString(drRow("COURSE_NAME"))
            m_strShadai_no_dakoku_1 = OracleHelper.ReplaceNullValueAsString(drRow("SHADAI_NO_DAKOKU_1"))
            m_strShadai_no_dakoku_2 = OracleHelper.ReplaceNullValueAsString(drRow("SHADAI_NO_DAKOKU_2"))
            m_strKatashiki_kanji = OracleHelper.ReplaceNullValueAsString(drRow("KATASHIKI_KANJI"))
            m_strGendoki_katashiki_dakoku_1 = OracleHelper.ReplaceNullValueAsString(drRow("GENDOKI_KATASHIKI_DAKOKU_1"))
            m_strGendoki_katashiki_dakoku_2 = OracleHelper.ReplaceNullValueAsString(drRow("GENDOKI_KATASHIKI_DAKOKU_2"))
            ' SHADAI_NO_DOITSU is read like any other Long; whether a stored NULL stays
            ' distinguishable from 0 depends on the helper.
            m_lngShadai_no_doitsu = OracleHelper.ReplaceNullValueAsLong(drRow("SHADAI_NO_DOITSU"))
            m_lngIs_Biko_Update = OracleHelper.ReplaceNullValueAsLong(drRow("IS_BIKO_UPDATE"))

            ' JIKU_JYU_F and JIKU_JYU_R are read last; if either column is missing, every earlier
            ' field has already been overwritten before the exception.
            m_jiku_jyu_f = OracleHelper.ReplaceNullValueAsLong(drRow("JIKU_JYU_F"))
            m_jiku_jyu_r = OracleHelper.ReplaceNullValueAsLong(drRow("JIKU_JYU_R"))

        Catch ex As DBException
            ' Fields assigned before a failure keep their new values, so after a rethrow the
            ' entity may hold a mix of loaded and earlier data.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            ' Any other failure, such as a missing column name or a value the helper cannot
            ' convert, is logged as Fatal and rethrown to SelectKeisokuRireki, whose own catch
            ' logs it again.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' Runs on every exit, so each setProperty call writes exactly one end entry.
            log4.Info("終了")
        End Try

    End Sub

#End Region

End Class
