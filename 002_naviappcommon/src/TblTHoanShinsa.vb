Imports navi_app.common.Utility
Imports navi_app.common.OracleHelper
Imports log4net

''' <summary>
''' Holds one row of T_HOAN_SHINSA as private fields behind plain get/set properties. Jimusho_code,
''' Shaken_id and Tsusan_count also serve as the lookup key for SelectHoanShinsa. Each call
''' overwrites every field: either from the first matching row, or with its default when nothing
''' matches. The defaults are String.Empty for text, -99999999 for numbers and Date.MinValue for
''' dates. The field initializers and clrProperty must use the same values, or a fresh object and a
''' cleared one will differ.
''' </summary>
Public Class TblTHoanShinsa
    ''' <summary>
    ''' One logger for the class, named after the declaring type, so every entry from this file
    ''' falls under one log4net category.
    ''' </summary>
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

#Region "Fields"
    '64 Jimusho_code VARCHAR2(6 Byte) 不可 事務所コード
    Private m_strJimusho_code As String = String.Empty
    '65 Shaken_id NUMBER(8-base) 不可 車検ID
    Private m_lngShaken_id As Long = -99999999
    '66 Tsusan_count NUMBER(3-base) 不可 通算回数
    Private m_lngTsusan_count As Long = -99999999
    '67 Miuketsuke_flag NUMBER(1-base) 不可 未受付フラグ
    Private m_lngMiuketsuke_flag As Long = -99999999
    '68 Option_no NUMBER(1-base) 不可 枝番
    Private m_lngOption_no As Long = -99999999
    '69 Sharyo_code VARCHAR2(11 Byte) 不可 車輌コード
    Private m_strSharyo_code As String = String.Empty
    '70 Course_id VARCHAR2(2 Byte) 不可 コースＩＤ
    Private m_strCourse_id As String = String.Empty
    '71 Uketsuke_date DATE 不可 審査情報_受付日付
    Private m_datUketsuke_date As Date = Date.MinValue
    '72 Uketsuke_shokuin_id VARCHAR2(6 Byte) 不可 審査情報_受付処理職員ID
    Private m_strUketsuke_shokuin_id As String = String.Empty
    '73 Is_uketsuke_hushinsha NUMBER(1-base) 不可 審査情報_受付不審車フラグ
    Private m_lngIs_uketsuke_hushinsha As Long = -99999999
    '74 Enter_count NUMBER(3-base) 不可 審査情報_入線回数
    Private m_lngEnter_count As Long = -99999999
    '75 Is_shinsa_a NUMBER(1-base) 不可 審査結果_総合_審査有無フラグ
    Private m_lngIs_shinsa_a As Long = -99999999
    '76 Course_id_a VARCHAR2(2 Byte) 不可 審査結果_総合_コースＩＤ
    Private m_strCourse_id_a As String = String.Empty
    '77 Result_a NUMBER(1-base) 不可 審査結果_総合_合否
    Private m_lngResult_a As Long = -99999999
    '78 Syokuin_id_a VARCHAR2(6 Byte) 不可 審査結果_総合_職員ID
    Private m_strSyokuin_id_a As String = String.Empty
    '79 Date_a DATE 不可 審査結果_総合_実施日時
    Private m_datDate_a As Date = Date.MinValue
    '80 Sokutei_count_a NUMBER(3-base) 不可 審査結果_総合_測定回数
    Private m_lngSokutei_count_a As Long = -99999999
    '81 Is_shinsa_b NUMBER(1-base) 不可 審査結果_時間制_審査有無フラグ
    Private m_lngIs_shinsa_b As Long = -99999999
    '82 Course_id_b VARCHAR2(2 Byte) 不可 審査結果_時間制_コースＩＤ
    Private m_strCourse_id_b As String = String.Empty
    '83 Result_b NUMBER(1-base) 不可 審査結果_時間制_合否
    Private m_lngResult_b As Long = -99999999
    '84 Syokuin_id_b VARCHAR2(6 Byte) 不可 審査結果_時間制_職員ID
    Private m_strSyokuin_id_b As String = String.Empty
    '85 Date_b DATE 不可 審査結果_時間制_実施日時
    Private m_datDate_b As Date = Date.MinValue
    '86 Sokutei_count_b NUMBER(3-base) 不可 審査結果_時間制_測定回数
    Private m_lngSokutei_count_b As Long = -99999999
    '87 Is_shinsa_s NUMBER(1-base) 不可 審査結果_制動_審査有無フラグ
    Private m_lngIs_shinsa_s As Long = -99999999
    '88 Course_id_s VARCHAR2(2 Byte) 不可 審査結果_制動_コースＩＤ
    Private m_strCourse_id_s As String = String.Empty
    '89 Result_s NUMBER(1-base) 不可 審査結果_制動_合否
    Private m_lngResult_s As Long = -99999999
    '90 Syokuin_id_s VARCHAR2(6 Byte) 不可 審査結果_制動_職員ID
    Private m_strSyokuin_id_s As String = String.Empty
    '91 Date_s DATE 不可 審査結果_制動_実施日時
    Private m_datDate_s As Date = Date.MinValue
    '92 Sokutei_count_s NUMBER(3-base) 不可 審査結果_制動_測定回数
    Private m_lngSokutei_count_s As Long = -99999999
    '93 Is_shinsa_h NUMBER(1-base) 不可 審査結果_非分解_審査有無フラグ
    Private m_lngIs_shinsa_h As Long = -99999999
    '94 Course_id_h VARCHAR2(2 Byte) 不可 審査結果_非分解_コースＩＤ
    Private m_strCourse_id_h As String = String.Empty
    '95 Result_h NUMBER(1-base) 不可 審査結果_非分解_合否
    Private m_lngResult_h As Long = -99999999
    '96 Syokuin_id_h VARCHAR2(6 Byte) 不可 審査結果_非分解_職員ID
    Private m_strSyokuin_id_h As String = String.Empty
    '97 Date_h DATE 不可 審査結果_非分解_実施日時
    Private m_datDate_h As Date = Date.MinValue
    '98 Sokutei_count_h NUMBER(3-base) 不可 審査結果_非分解_測定回数
    Private m_lngSokutei_count_h As Long = -99999999
    '99 Is_shinsa_dspm NUMBER(1-base) 不可 審査結果_ＤＳＰＭ_審査有無フラグ
    Private m_lngIs_shinsa_dspm As Long = -99999999
    '100 Course_id_dspm VARCHAR2(2 Byte) 不可 審査結果_ＤＳＰＭ_コースＩＤ
    Private m_strCourse_id_dspm As String = String.Empty
    '101 Result_dspm NUMBER(1-base) 不可 審査結果_ＤＳＰＭ_合否
    Private m_lngResult_dspm As Long = -99999999
    '102 Syokuin_id_dspm VARCHAR2(6 Byte) 不可 審査結果_ＤＳＰＭ_職員ID
    Private m_strSyokuin_id_dspm As String = String.Empty
    '103 Date_dspm DATE 不可 審査結果_ＤＳＰＭ_実施日時
    Private m_datDate_dspm As Date = Date.MinValue
    '104 Sokutei_count_dspm NUMBER(3-base) 不可 審査結果_ＤＳＰＭ_測定回数
    Private m_lngSokutei_count_dspm As Long = -99999999
    '105 Is_shinsa_x NUMBER(1-base) 不可 審査結果_Ｘ_審査有無フラグ
    Private m_lngIs_shinsa_x As Long = -99999999
    '106 Course_id_x VARCHAR2(2 Byte) 不可 審査結果_Ｘ_コースＩＤ
    Private m_strCourse_id_x As String = String.Empty
    '107 Result_x NUMBER(1-base) 不可 審査結果_Ｘ_合否
    Private m_lngResult_x As Long = -99999999
    '108 Syokuin_id_x VARCHAR2(6 Byte) 不可 審査結果_Ｘ_職員ID
    Private m_strSyokuin_id_x As String = String.Empty
    '109 Date_x DATE 不可 審査結果_Ｘ_実施日時
    Private m_datDate_x As Date = Date.MinValue
    '110 Sokutei_count_x NUMBER(3-base) 不可 審査結果_Ｘ_測定回数
    Private m_lngSokutei_count_x As Long = -99999999
    '111 Is_shinsa_doitsu NUMBER(1-base) 不可 審査結果_ヨー近似_審査有無フラグ
    Private m_lngIs_shinsa_doitsu As Long = -99999999
    '112 Course_id_doitsu VARCHAR2(2 Byte) 不可 審査結果_ヨー近似_コースＩＤ
    Private m_strCourse_id_doitsu As String = String.Empty
    '113 Result_doitsu NUMBER(1-base) 不可 審査結果_ヨー近似_合否
    Private m_lngResult_doitsu As Long = -99999999
    '114 Syokuin_id_doitsu VARCHAR2(6 Byte) 不可 審査結果_ヨー近似_職員ID
    Private m_strSyokuin_id_doitsu As String = String.Empty
    '115 Date_doitsu DATE 不可 審査結果_ヨー近似_実施日時
    Private m_datDate_doitsu As Date = Date.MinValue
    '116 Is_shinsa_gaikan1 NUMBER(1-base) 不可 審査結果_外観１_審査有無フラグ
    Private m_lngIs_shinsa_gaikan1 As Long = -99999999
    '117 Course_id_gaikan1 VARCHAR2(2 Byte) 不可 審査結果_外観１_コースＩＤ
    Private m_strCourse_id_gaikan1 As String = String.Empty
    '118 Result_gaikan1 NUMBER(1-base) 不可 審査結果_外観１_合否
    Private m_lngResult_gaikan1 As Long = -99999999
    '119 Syokuin_id_gaikan1 VARCHAR2(6 Byte) 不可 審査結果_外観１_職員ID
    Private m_strSyokuin_id_gaikan1 As String = String.Empty
    '120 Date_gaikan1 DATE 不可 審査結果_外観１_実施日時
    Private m_datDate_gaikan1 As Date = Date.MinValue
    '121 Is_shinsa_gaikan2 NUMBER(1-base) 不可 審査結果_外観２_審査有無フラグ
    Private m_lngIs_shinsa_gaikan2 As Long = -99999999
    '122 Course_id_gaikan2 VARCHAR2(2 Byte) 不可 審査結果_外観２_コースＩＤ
    Private m_strCourse_id_gaikan2 As String = String.Empty
    '123 Result_gaikan2 NUMBER(1-base) 不可 審査結果_外観２_合否
    Private m_lngResult_gaikan2 As Long = -99999999
    '124 Syokuin_id_gaikan2 VARCHAR2(6 Byte) 不可 審査結果_外観２_職員ID
    Private m_strSyokuin_id_gaikan2 As String = String.Empty
    '125 Date_gaikan2 DATE 不可 審査結果_外観２_実施日時
    Private m_datDate_gaikan2 As Date = Date.MinValue
    '126 Is_shinsa_gaikan3 NUMBER(1-base) 不可 審査結果_外観３_審査有無フラグ
    Private m_lngIs_shinsa_gaikan3 As Long = -99999999
    '127 Course_id_gaikan3 VARCHAR2(2 Byte) 不可 審査結果_外観３_コースＩＤ
    Private m_strCourse_id_gaikan3 As String = String.Empty
    '128 Result_gaikan3 NUMBER(1-base) 不可 審査結果_外観３_合否
    Private m_lngResult_gaikan3 As Long = -99999999
    '129 Syokuin_id_gaikan3 VARCHAR2(6 Byte) 不可 審査結果_外観３_職員ID
    Private m_strSyokuin_id_gaikan3 As String = String.Empty
    '130 Date_gaikan3 DATE 不可 審査結果_外観３_実施日時
    Private m_datDate_gaikan3 As Date = Date.MinValue
    '131 Is_shinsa_shita NUMBER(1-base) 不可 審査結果_下周り_審査有無フラグ
    Private m_lngIs_shinsa_shita As Long = -99999999
    '132 Course_id_shita VARCHAR2(2 Byte) 不可 審査結果_下周り_コースＩＤ
    Private m_strCourse_id_shita As String = String.Empty
    '133 Result_shita NUMBER(1-base) 不可 審査結果_下周り_合否
    Private m_lngResult_shita As Long = -99999999
    '134 Syokuin_id_shita VARCHAR2(6 Byte) 不可 審査結果_下周り_職員ID
    Private m_strSyokuin_id_shita As String = String.Empty
    '135 Date_shita DATE 不可 審査結果_下周り_実施日時
    Private m_datDate_shita As Date = Date.MinValue
    '136 Course_soi_flag NUMBER(1-base) 不可 混雑にてコース待ち
    Private m_lngCourse_soi_flag As Long = -99999999
    '137 Weather NUMBER(1-base) 不可 検査当時の天候
    Private m_lngWeather As Long = -99999999
    '138 Kan_shitsu NUMBER(1-base) 不可 検査当時の官室状態
    Private m_lngKan_shitsu As Long = -99999999
    '139 Tsuchisho1_no NUMBER(8-base) 不可 検査通知書No１
    Private m_strTsuchisho1_no As String = String.Empty
    '140 Kirokuhyo_no NUMBER(8-base) 不可 分解記録表No
    Private m_strKirokuhyo_no As String = String.Empty
    '141 Hantei VARCHAR2(1 Byte) 不可 判定結果
    Private m_strHantei As String = String.Empty
    '142 Hantei_shokuin_id VARCHAR2(6 Byte) 不可 判定処理職員ID
    Private m_strHantei_shokuin_id As String = String.Empty
    '143 Hantei_date DATE 不可 判定処理職員登録日時
    Private m_datHantei_date As Date = Date.MinValue
    '144 Create_date DATE 不可 レコード作成日時
    Private m_datCreate_date As Date = Date.MinValue
    '145 Lastupdate DATE 不可 レコード更新日時
    Private m_datLastupdate As Date = Date.MinValue
    '146 Horyu_riyu VARCHAR2(200 Byte) 不可 保留理由
    Private m_strHoryu_riyu As String = String.Empty

#End Region

#Region "Properties"
    '64 Jimusho_code VARCHAR2(6 Byte) 不可 事務所コード
    Public Property Jimusho_code() As String
        Get
            ' SelectHoanShinsa reads this as the first part of its key, so it must be set before
            ' that call. After a call that finds nothing, it reads back as String.Empty, not as
            ' the value that was searched for.
            Return m_strJimusho_code
        End Get
        Set(ByVal Value As String)
            ' Stored as given. Nothing here trims it or checks it against the six-byte column
            ' width, and it goes into the WHERE clause exactly as held.
            m_strJimusho_code = Value
        End Set
    End Property
    '65 Shaken_id NUMBER(8-base) 不可 車検ID
    Public Property Shaken_id() As Long
        Get
            ' Reads -99999999 until a row is loaded, and again after a miss. Compare against that
            ' value, not 0, to tell an unloaded object apart.
            Return m_lngShaken_id
        End Get
        Set(ByVal Value As Long)
            ' Second part of the SelectHoanShinsa key. The value is appended to the SQL text as a
            ' plain number, so if -99999999 is left in place, the query searches for it literally.
            m_lngShaken_id = Value
        End Set
    End Property
    '66 Tsusan_count NUMBER(3-base) 不可 通算回数
    Public Property Tsusan_count() As Long
        Get
            ' Third part of the key. It follows the same reset rule as Shaken_id: a miss sets it
            ' back to -99999999.
            Return m_lngTsusan_count
        End Get
        Set(ByVal Value As Long)
            m_lngTsusan_count = Value
        End Set
    End Property
    '67 Miuketsuke_flag NUMBER(1-base) 不可 未受付フラグ
    Public Property Miuketsuke_flag() As Long
        Get
            ' This flag is kept as Long rather than Boolean. That lets the unloaded value
            ' -99999999 sit beside whatever numbers the column holds. Test for specific numbers,
            ' not for True or False.
            Return m_lngMiuketsuke_flag
        End Get
        Set(ByVal Value As Long)
            m_lngMiuketsuke_flag = Value
        End Set
    End Property
    '68 Option_no NUMBER(1-base) 不可 枝番
    Public Property Option_no() As Long
        Get
            Return m_lngOption_no
        End Get
        Set(ByVal Value As Long)
            m_lngOption_no = Value
        End Set
    End Property
    '69 Sharyo_code VARCHAR2(11 Byte) 不可 車輌コード
    Public Property Sharyo_code() As String
        Get
            Return m_strSharyo_code
        End Get
        Set(ByVal Value As String)
            m_strSharyo_code = Value
        End Set
    End Property
    '70 Course_id VARCHAR2(2 Byte) 不可 コースＩＤ
    Public Property Course_id() As String
        Get
            Return m_strCourse_id
        End Get
        Set(ByVal Value As String)
            m_strCourse_id = Value
        End Set
    End Property
    '71 Uketsuke_date DATE 不可 審査情報_受付日付
    Public Property Uketsuke_date() As Date
        Get
            Return m_datUketsuke_date
        End Get
        Set(ByVal Value As Date)
            m_datUketsuke_date = Value
        End Set
    End Property
    '72 Uketsuke_shokuin_id VARCHAR2(6 Byte) 不可 審査情報_受付処理職員ID
    Public Property Uketsuke_shokuin_id() As String
        Get
            Return m_strUketsuke_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strUketsuke_shokuin_id = Value
        End Set
    End Property
    '73 Is_uketsuke_hushinsha NUMBER(1-base) 不可 審査情報_受付不審車フラグ
    Public Property Is_uketsuke_hushinsha() As Long
        Get
            ' Same Long typing as the other flags, with -99999999 meaning not loaded.
            Return m_lngIs_uketsuke_hushinsha
        End Get
        Set(ByVal Value As Long)
            m_lngIs_uketsuke_hushinsha = Value
        End Set
    End Property
    '74 Enter_count NUMBER(3-base) 不可 審査情報_入線回数
    Public Property Enter_count() As Long
        Get
            Return m_lngEnter_count
        End Get
        Set(ByVal Value As Long)
            m_lngEnter_count = Value
        End Set
    End Property
    '75 Is_shinsa_a NUMBER(1-base) 不可 審査結果_総合_審査有無フラグ
    Public Property Is_shinsa_a() As Long
        Get
            ' Lanes a, b, s, h, dspm and x each have a flag, course, result, staff ID, date and
            ' Sokutei_count. Lanes doitsu, gaikan1 to gaikan3 and shita have no count. A lane
            ' added or removed has to be changed in four places together: the fields, these
            ' properties, clrProperty and setProperty.
            Return m_lngIs_shinsa_a
        End Get
        Set(ByVal Value As Long)
            m_lngIs_shinsa_a = Value
        End Set
    End Property
    '76 Course_id_a VARCHAR2(2 Byte) 不可 審査結果_総合_コースＩＤ
    Public Property Course_id_a() As String
        Get
            Return m_strCourse_id_a
        End Get
        Set(ByVal Value As String)
            m_strCourse_id_a = Value
        End Set
    End Property
    '77 Result_a NUMBER(1-base) 不可 審査結果_総合_合否
    Public Property Result_a() As Long
        Get
            Return m_lngResult_a
        End Get
        Set(ByVal Value As Long)
            m_lngResult_a = Value
        End Set
    End Property
    '78 Syokuin_id_a VARCHAR2(6 Byte) 不可 審査結果_総合_職員ID
    Public Property Syokuin_id_a() As String
        Get
            Return m_strSyokuin_id_a
        End Get
        Set(ByVal Value As String)
            m_strSyokuin_id_a = Value
        End Set
    End Property
    '79 Date_a DATE 不可 審査結果_総合_実施日時
    Public Property Date_a() As Date
        Get
            ' Date.MinValue here means not loaded, or reset by a miss. Test for it before
            ' displaying or comparing the date.
            Return m_datDate_a
        End Get
        Set(ByVal Value As Date)
            m_datDate_a = Value
        End Set
    End Property
    '80 Sokutei_count_a NUMBER(3-base) 不可 審査結果_総合_測定回数
    Public Property Sokutei_count_a() As Long
        Get
            ' Unloaded value is -99999999, not 0, so it cannot be summed or compared as a count
            ' without checking first.
            Return m_lngSokutei_count_a
        End Get
        Set(ByVal Value As Long)
            m_lngSokutei_count_a = Value
        End Set
    End Property
    '81 Is_shinsa_b NUMBER(1-base) 不可 審査結果_時間制_審査有無フラグ
    Public Property Is_shinsa_b() As Long
        Get
            Return m_lngIs_shinsa_b
        End Get
        Set(ByVal Value As Long)
            m_lngIs_shinsa_b = Value
        End Set
    End Property
    '82 Course_id_b VARCHAR2(2 Byte) 不可 審査結果_時間制_コースＩＤ
    Public Property Course_id_b() As String
        Get
            Return m_strCourse_id_b
        End Get
        Set(ByVal Value As String)
            m_strCourse_id_b = Value
        End Set
    End Property
    '83 Result_b NUMBER(1-base) 不可 審査結果_時間制_合否
    Public Property Result_b() As Long
        Get
            Return m_lngResult_b
        End Get
        Set(ByVal Value As Long)
            m_lngResult_b = Value
        End Set
    End Property
    '84 Syokuin_id_b VARCHAR2(6 Byte) 不可 審査結果_時間制_職員ID
    Public Property Syokuin_id_b() As String
        Get
            Return m_strSyokuin_id_b
        End Get
        Set(ByVal Value As String)
            m_strSyokuin_id_b = Value
        End Set
    End Property
    '85 Date_b DATE 不可 審査結果_時間制_実施日時
    Public Property Date_b() As Date
        Get
            Return m_datDate_b
        End Get
        Set(ByVal Value As Date)
            m_datDate_b = Value
        End Set
    End Property
    '86 Sokutei_count_b NUMBER(3-base) 不可 審査結果_時間制_測定回数
    Public Property Sokutei_count_b() As Long
        Get
            Return m_lngSokutei_count_b
        End Get
        Set(ByVal Value As Long)
            m_lngSokutei_count_b = Value
        End Set
    End Property
    '87 Is_shinsa_s NUMBER(1-base) 不可 審査結果_制動_審査有無フラグ
    Public Property Is_shinsa_s() As Long
        Get
            Return m_lngIs_shinsa_s
        End Get
        Set(ByVal Value As Long)
            m_lngIs_shinsa_s = Value
        End Set
    End Property
    '88 Course_id_s VARCHAR2(2 Byte) 不可 審査結果_制動_コースＩＤ
    Public Property Course_id_s() As String
        Get
            Return m_strCourse_id_s
        End Get
        Set(ByVal Value As String)
            m_strCourse_id_s = Value
        End Set
    End Property
    '89 Result_s NUMBER(1-base) 不可 審査結果_制動_合否
    Public Property Result_s() As Long
        Get
            Return m_lngResult_s
        End Get
        Set(ByVal Value As Long)
            m_lngResult_s = Value
        End Set
    End Property
    '90 Syokuin_id_s VARCHAR2(6 Byte) 不可 審査結果_制動_職員ID
    Public Property Syokuin_id_s() As String
        Get
            Return m_strSyokuin_id_s
        End Get
        Set(ByVal Value As String)
            m_strSyokuin_id_s = Value
        End Set
    End Property
    '91 Date_s DATE 不可 審査結果_制動_実施日時
    Public Property Date_s() As Date
        Get
            Return m_datDate_s
        End Get
        Set(ByVal Value As Date)
            m_datDate_s = Value
        End Set
    End Property
    '92 Sokutei_count_s NUMBER(3-base) 不可 審査結果_制動_測定回数
    Public Property Sokutei_count_s() As Long
        Get
            Return m_lngSokutei_count_s
        End Get
        Set(ByVal Value As Long)
            m_lngSokutei_count_s = Value
        End Set
    End Property
    '93 Is_shinsa_h NUMBER(1-base) 不可 審査結果_非分解_審査有無フラグ
    Public Property Is_shinsa_h() As Long
        Get
            Return m_lngIs_shinsa_h
        End Get
        Set(ByVal Value As Long)
            m_lngIs_shinsa_h = Value
        End Set
    End Property
    '94 Course_id_h VARCHAR2(2 Byte) 不可 審査結果_非分解_コースＩＤ
    Public Property Course_id_h() As String
        Get
            Return m_strCourse_id_h
        End Get
        Set(ByVal Value As String)
            m_strCourse_id_h = Value
        End Set
    End Property
    '95 Result_h NUMBER(1-base) 不可 審査結果_非分解_合否
    Public Property Result_h() As Long
        Get
            Return m_lngResult_h
        End Get
        Set(ByVal Value As Long)
            m_lngResult_h = Value
        End Set
    End Property
    '96 Syokuin_id_h VARCHAR2(6 Byte) 不可 審査結果_非分解_職員ID
    Public Property Syokuin_id_h() As String
        Get
            Return m_strSyokuin_id_h
        End Get
        Set(ByVal Value As String)
            m_strSyokuin_id_h = Value
        End Set
    End Property
    '97 Date_h DATE 不可 審査結果_非分解_実施日時
    Public Property Date_h() As Date
        Get
            Return m_datDate_h
        End Get
        Set(ByVal Value As Date)
            m_datDate_h = Value
        End Set
    End Property
    '98 Sokutei_count_h NUMBER(3-base) 不可 審査結果_非分解_測定回数
    Public Property Sokutei_count_h() As Long
        Get
            Return m_lngSokutei_count_h
        End Get
        Set(ByVal Value As Long)
            m_lngSokutei_count_h = Value
        End Set
    End Property
    '99 Is_shinsa_dspm NUMBER(1-base) 不可 審査結果_ＤＳＰＭ_審査有無フラグ
    Public Property Is_shinsa_dspm() As Long
        Get
            Return m_lngIs_shinsa_dspm
        End Get
        Set(ByVal Value As Long)
            m_lngIs_shinsa_dspm = Value
        End Set
    End Property
    '100 Course_id_dspm VARCHAR2(2 Byte) 不可 審査結果_ＤＳＰＭ_コースＩＤ
    Public Property Course_id_dspm() As String
        Get
            Return m_strCourse_id_dspm
        End Get
        Set(ByVal Value As String)
            m_strCourse_id_dspm = Value
        End Set
    End Property
    '101 Result_dspm NUMBER(1-base) 不可 審査結果_ＤＳＰＭ_合否
    Public Property Result_dspm() As Long
        Get
            Return m_lngResult_dspm
        End Get
        Set(ByVal Value As Long)
            m_lngResult_dspm = Value
        End Set
    End Property
    '102 Syokuin_id_dspm VARCHAR2(6 Byte) 不可 審査結果_ＤＳＰＭ_職員ID
    Public Property Syokuin_id_dspm() As String
        Get
            Return m_strSyokuin_id_dspm
        End Get
        Set(ByVal Value As String)
            m_strSyokuin_id_dspm = Value
        End Set
    End Property
    '103 Date_dspm DATE 不可 審査結果_ＤＳＰＭ_実施日時
    Public Property Date_dspm() As Date
        Get
            Return m_datDate_dspm
        End Get
        Set(ByVal Value As Date)
            m_datDate_dspm = Value
        End Set
    End Property
    '104 Sokutei_count_dspm NUMBER(3-base) 不可 審査結果_ＤＳＰＭ_測定回数
    Public Property Sokutei_count_dspm() As Long
        Get
            Return m_lngSokutei_count_dspm
        End Get
        Set(ByVal Value As Long)
            m_lngSokutei_count_dspm = Value
        End Set
    End Property
    '105 Is_shinsa_x NUMBER(1-base) 不可 審査結果_Ｘ_審査有無フラグ
    Public Property Is_shinsa_x() As Long
        Get
            Return m_lngIs_shinsa_x
        End Get
        Set(ByVal Value As Long)
            m_lngIs_shinsa_x = Value
        End Set
    End Property
    '106 Course_id_x VARCHAR2(2 Byte) 不可 審査結果_Ｘ_コースＩＤ
    Public Property Course_id_x() As String
        Get
            Return m_strCourse_id_x
        End Get
        Set(ByVal Value As String)
            m_strCourse_id_x = Value
        End Set
    End Property
    '107 Result_x NUMBER(1-base) 不可 審査結果_Ｘ_合否
    Public Property Result_x() As Long
        Get
            Return m_lngResult_x
        End Get
        Set(ByVal Value As Long)
            m_lngResult_x = Value
        End Set
    End Property
    '108 Syokuin_id_x VARCHAR2(6 Byte) 不可 審査結果_Ｘ_職員ID
    Public Property Syokuin_id_x() As String
        Get
            Return m_strSyokuin_id_x
        End Get
        Set(ByVal Value As String)
            m_strSyokuin_id_x = Value
        End Set
    End Property
    '109 Date_x DATE 不可 審査結果_Ｘ_実施日時
    Public Property Date_x() As Date
        Get
            Return m_datDate_x
        End Get
        Set(ByVal Value As Date)
            m_datDate_x = Value
        End Set
    End Property
    '110 Sokutei_count_x NUMBER(3-base) 不可 審査結果_Ｘ_測定回数
    Public Property Sokutei_count_x() As Long
        Get
            Return m_lngSokutei_count_x
        End Get
        Set(ByVal Value As Long)
            m_lngSokutei_count_x = Value
        End Set
    End Property
    '111 Is_shinsa_doitsu NUMBER(1-base) 不可 審査結果_ヨー近似_審査有無フラグ
    Public Property Is_shinsa_doitsu() As Long
        Get
            ' This lane and the ones after it end at the date field; there is no Sokutei_count for
            ' them.
            Return m_lngIs_shinsa_doitsu
        End Get
        Set(ByVal Value As Long)
            m_lngIs_shinsa_doitsu = Value
        End Set
    End Property
    '112 Course_id_doitsu VARCHAR2(2 Byte) 不可 審査結果_ヨー近似_コースＩＤ
    Public Property Course_id_doitsu() As String
        Get
            Return m_strCourse_id_doitsu
        End Get
        Set(ByVal Value As String)
            m_strCourse_id_doitsu = Value
        End Set
    End Property
    '113 Result_doitsu NUMBER(1-base) 不可 審査結果_ヨー近似_合否
    Public Property Result_doitsu() As Long
        Get
            Return m_lngResult_doitsu
        End Get
        Set(ByVal Value As Long)
            m_lngResult_doitsu = Value
        End Set
    End Property
    '114 Syokuin_id_doitsu VARCHAR2(6 Byte) 不可 審査結果_ヨー近似_職員ID
    Public Property Syokuin_id_doitsu() As String
        Get
            Return m_strSyokuin_id_doitsu
        End Get
        Set(ByVal Value As String)
            m_strSyokuin_id_doitsu = Value
        End Set
    End Property
    '115 Date_doitsu DATE 不可 審査結果_ヨー近似_実施日時
    Public Property Date_doitsu() As Date
        Get
            Return m_datDate_doitsu
        End Get
        Set(ByVal Value As Date)
            m_datDate_doitsu = Value
        End Set
    End Property
    '116 Is_shinsa_gaikan1 NUMBER(1-base) 不可 審査結果_外観１_審査有無フラグ
    Public Property Is_shinsa_gaikan1() As Long
        Get
            Return m_lngIs_shinsa_gaikan1
        End Get
        Set(ByVal Value As Long)
            m_lngIs_shinsa_gaikan1 = Value
        End Set
    End Property
    '117 Course_id_gaikan1 VARCHAR2(2 Byte) 不可 審査結果_外観１_コースＩＤ
    Public Property Course_id_gaikan1() As String
        Get
            Return m_strCourse_id_gaikan1
        End Get
        Set(ByVal Value As String)
            m_strCourse_id_gaikan1 = Value
        End Set
    End Property
    '118 Result_gaikan1 NUMBER(1-base) 不可 審査結果_外観１_合否
    Public Property Result_gaikan1() As Long
        Get
            Return m_lngResult_gaikan1
        End Get
        Set(ByVal Value As Long)
            m_lngResult_gaikan1 = Value
        End Set
    End Property
    '119 Syokuin_id_gaikan1 VARCHAR2(6 Byte) 不可 審査結果_外観１_職員ID
    Public Property Syokuin_id_gaikan1() As String
        Get
            Return m_strSyokuin_id_gaikan1
        End Get
        Set(ByVal Value As String)
            m_strSyokuin_id_gaikan1 = Value
        End Set
    End Property
    '120 Date_gaikan1 DATE 不可 審査結果_外観１_実施日時
    Public Property Date_gaikan1() As Date
        Get
            Return m_datDate_gaikan1
        End Get
        Set(ByVal Value As Date)
            m_datDate_gaikan1 = Value
        End Set
    End Property
    '121 Is_shinsa_gaikan2 NUMBER(1-base) 不可 審査結果_外観２_審査有無フラグ
    Public Property Is_shinsa_gaikan2() As Long
        Get
            Return m_lngIs_shinsa_gaikan2
        End Get
        Set(ByVal Value As Long)
            m_lngIs_shinsa_gaikan2 = Value
        End Set
    End Property
    '122 Course_id_gaikan2 VARCHAR2(2 Byte) 不可 審査結果_外観２_コースＩＤ
    Public Property Course_id_gaikan2() As String
        Get
            Return m_strCourse_id_gaikan2
        End Get
        Set(ByVal Value As String)
            m_strCourse_id_gaikan2 = Value
        End Set
    End Property
    '123 Result_gaikan2 NUMBER(1-base) 不可 審査結果_外観２_合否
    Public Property Result_gaikan2() As Long
        Get
            Return m_lngResult_gaikan2
        End Get
        Set(ByVal Value As Long)
            m_lngResult_gaikan2 = Value
        End Set
    End Property
    '124 Syokuin_id_gaikan2 VARCHAR2(6 Byte) 不可 審査結果_外観２_職員ID
    Public Property Syokuin_id_gaikan2() As String
        Get
            Return m_strSyokuin_id_gaikan2
        End Get
        Set(ByVal Value As String)
            m_strSyokuin_id_gaikan2 = Value
        End Set
    End Property
    '125 Date_gaikan2 DATE 不可 審査結果_外観２_実施日時
    Public Property Date_gaikan2() As Date
        Get
            Return m_datDate_gaikan2
        End Get
        Set(ByVal Value As Date)
            m_datDate_gaikan2 = Value
        End Set
    End Property
    '126 Is_shinsa_gaikan3 NUMBER(1-base) 不可 審査結果_外観３_審査有無フラグ
    Public Property Is_shinsa_gaikan3() As Long
        Get
            Return m_lngIs_shinsa_gaikan3
        End Get
        Set(ByVal Value As Long)
            m_lngIs_shinsa_gaikan3 = Value
        End Set
    End Property
    '127 Course_id_gaikan3 VARCHAR2(2 Byte) 不可 審査結果_外観３_コースＩＤ
    Public Property Course_id_gaikan3() As String
        Get
            Return m_strCourse_id_gaikan3
        End Get
        Set(ByVal Value As String)
            m_strCourse_id_gaikan3 = Value
        End Set
    End Property
    '128 Result_gaikan3 NUMBER(1-base) 不可 審査結果_外観３_合否
    Public Property Result_gaikan3() As Long
        Get
            Return m_lngResult_gaikan3
        End Get
        Set(ByVal Value As Long)
            m_lngResult_gaikan3 = Value
        End Set
    End Property
    '129 Syokuin_id_gaikan3 VARCHAR2(6 Byte) 不可 審査結果_外観３_職員ID
    Public Property Syokuin_id_gaikan3() As String
        Get
            Return m_strSyokuin_id_gaikan3
        End Get
        Set(ByVal Value As String)
            m_strSyokuin_id_gaikan3 = Value
        End Set
    End Property
    '130 Date_gaikan3 DATE 不可 審査結果_外観３_実施日時
    Public Property Date_gaikan3() As Date
        Get
            Return m_datDate_gaikan3
        End Get
        Set(ByVal Value As Date)
            m_datDate_gaikan3 = Value
        End Set
    End Property
    '131 Is_shinsa_shita NUMBER(1-base) 不可 審査結果_下周り_審査有無フラグ
    Public Property Is_shinsa_shita() As Long
        Get
            Return m_lngIs_shinsa_shita
        End Get
        Set(ByVal Value As Long)
            m_lngIs_shinsa_shita = Value
        End Set
    End Property
    '132 Course_id_shita VARCHAR2(2 Byte) 不可 審査結果_下周り_コースＩＤ
    Public Property Course_id_shita() As String
        Get
            Return m_strCourse_id_shita
        End Get
        Set(ByVal Value As String)
            m_strCourse_id_shita = Value
        End Set
    End Property
    '133 Result_shita NUMBER(1-base) 不可 審査結果_下周り_合否
    Public Property Result_shita() As Long
        Get
            Return m_lngResult_shita
        End Get
        Set(ByVal Value As Long)
            m_lngResult_shita = Value
        End Set
    End Property
    '134 Syokuin_id_shita VARCHAR2(6 Byte) 不可 審査結果_下周り_職員ID
    Public Property Syokuin_id_shita() As String
        Get
            Return m_strSyokuin_id_shita
        End Get
        Set(ByVal Value As String)
            m_strSyokuin_id_shita = Value
        End Set
    End Property
    '135 Date_shita DATE 不可 審査結果_下周り_実施日時
    Public Property Date_shita() As Date
        Get
            Return m_datDate_shita
        End Get
        Set(ByVal Value As Date)
            m_datDate_shita = Value
        End Set
    End Property
    '136 Course_soi_flag NUMBER(1-base) 不可 混雑にてコース待ち
    Public Property Course_soi_flag() As Long
        Get
            Return m_lngCourse_soi_flag
        End Get
        Set(ByVal Value As Long)
            m_lngCourse_soi_flag = Value
        End Set
    End Property
    '137 Weather NUMBER(1-base) 不可 検査当時の天候
    Public Property Weather() As Long
        Get
            Return m_lngWeather
        End Get
        Set(ByVal Value As Long)
            m_lngWeather = Value
        End Set
    End Property
    '138 Kan_shitsu NUMBER(1-base) 不可 検査当時の官室状態
    Public Property Kan_shitsu() As Long
        Get
            Return m_lngKan_shitsu
        End Get
        Set(ByVal Value As Long)
            m_lngKan_shitsu = Value
        End Set
    End Property
    '139 Tsuchisho1_no NUMBER(8-base) 不可 検査通知書No１
    Public Property Tsuchisho1_no() As String
        Get
            ' Typed as String even though the column note says NUMBER, and filled with
            ' ReplaceNullValueAsString. Changing it to Long would mean changing the field, this
            ' property, clrProperty and setProperty together.
            Return m_strTsuchisho1_no
        End Get
        Set(ByVal Value As String)
            m_strTsuchisho1_no = Value
        End Set
    End Property
    '140 Kirokuhyo_no NUMBER(8-base) 不可 分解記録表No
    Public Property Kirokuhyo_no() As String
        Get
            ' Same String typing as Tsuchisho1_no, despite the NUMBER column note.
            Return m_strKirokuhyo_no
        End Get
        Set(ByVal Value As String)
            m_strKirokuhyo_no = Value
        End Set
    End Property
    '141 Hantei VARCHAR2(1 Byte) 不可 判定結果
    Public Property Hantei() As String
        Get
            ' The column is one byte wide but is held as String. The unloaded value is
            ' String.Empty.
            Return m_strHantei
        End Get
        Set(ByVal Value As String)
            m_strHantei = Value
        End Set
    End Property
    '142 Hantei_shokuin_id VARCHAR2(6 Byte) 不可 判定処理職員ID
    Public Property Hantei_shokuin_id() As String
        Get
            Return m_strHantei_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strHantei_shokuin_id = Value
        End Set
    End Property
    '143 Hantei_date DATE 不可 判定処理職員登録日時
    Public Property Hantei_date() As Date
        Get
            Return m_datHantei_date
        End Get
        Set(ByVal Value As Date)
            m_datHantei_date = Value
        End Set
    End Property
    '144 Create_date DATE 不可 レコード作成日時
    Public Property Create_date() As Date
        Get
            Return m_datCreate_date
        End Get
        Set(ByVal Value As Date)
            m_datCreate_date = Value
        End Set
    End Property
    '145 Lastupdate DATE 不可 レコード更新日時
    Public Property Lastupdate() As Date
        Get
            Return m_datLastupdate
        End Get
        Set(ByVal Value As Date)
            m_datLastupdate = Value
        End Set
    End Property
    '146 Horyu_riyu VARCHAR2(200 Byte) 不可 保留理由
    Public Property Horyu_riyu() As String
        Get
            ' The column allows 200 bytes; this setter does not enforce that limit.
            Return m_strHoryu_riyu
        End Get
        Set(ByVal Value As String)
            m_strHoryu_riyu = Value
        End Set
    End Property

#End Region

#Region "Metodos Publicos"

    ''' <summary>
    ''' 引数の条件に一致する行を取得し、プロパティに値を格納する
    ''' </summary>
    ''' <param name="typDba">DBAccess　必須</param>
    ''' <returns>Long  取得件数</returns>
    Public Function SelectHoanShinsa(ByRef typDba As DBAccess) As Long
        ' Everything from the argument check to the return sits inside this Try. Any failure,
        ' including the ArgumentNullException below, is therefore logged as Fatal before it
        ' reaches the caller.
        Try
            log4.Info("開始")
            ' typDba is required. It is passed ByRef, but this method only reads the reference and
            ' never assigns a different instance to it.
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If
            Dim dt As DataTable
            Dim lngCnt As Long

            'SQL文の構築
            Dim sqask As New System.Text.StringBuilder
            ' SELECT * feeds setProperty, which reads columns by name. If a column is dropped or
            ' renamed in T_HOAN_SHINSA, the DataRow indexer throws ArgumentException, and that
            ' exception is logged and rethrown.
            sqask.Append(" SELECT")
            sqask.Append("  *")
            sqask.Append(" FROM")
            sqask.Append("  T_HOAN_SHINSA")
            ' WHERE 1 = 1 lets every key condition begin with AND. A condition can then be added
            ' or removed without special handling for the first one.
            sqask.Append(" WHERE 1 = 1")
            ' The key values come from the current fields, not from parameters, so Jimusho_code,
            ' Shaken_id and Tsusan_count must be set before the call. The text key goes through
            ' AddSQuot; the two Long keys are appended bare.
            sqask.Append("  AND JIMUSHO_CODE = " & AddSQuot(m_strJimusho_code))
            ' Concatenating the Long gives text such as "  AND SHAKEN_ID = 12345678". An unloaded
            ' value becomes "  AND SHAKEN_ID = -99999999".
            sqask.Append("  AND SHAKEN_ID = " & m_lngShaken_id)
            sqask.Append("  AND TSUSAN_COUNT = " & m_lngTsusan_count)

            'SQLの実行
            dt = typDba.ExecRTbl(sqask.ToString)
            ' This row count is the return value. A caller should check it for 0 before trusting
            ' the properties, because a miss leaves only defaults. When more than one row matches,
            ' only Rows(0) is copied, yet the full count is still returned. With no ORDER BY,
            ' which row comes first is whatever the query yields.
            lngCnt = dt.Rows.Count

            'プロパティをクリア
            If lngCnt = 0 Then
                ' A miss resets every field, including the three key fields this query just used,
                ' so any retry has to set the key again.
                clrProperty()
            Else
                '行をプロパティに格納
                setProperty(dt.Rows(0))
            End If

            ' Replace stands in for String.Format here; a count of 1 logs "戻り値=1".
            log4.Debug(Replace("戻り値={0}", "{0}", lngCnt.ToString))
            ' Here 終了 is logged only on the success path. clrProperty and setProperty log it in
            ' Finally instead, so it appears there even when they fail.
            log4.Info("終了")
            Return lngCnt
        Catch ex As Exception
            ' Logged as Fatal whatever the cause, then rethrown. Errors raised in clrProperty or
            ' setProperty are logged once there and again here.
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

#End Region

#Region "Metodos Privados"
    ''' <summary>
    ''' プロパティをクリアする
    ''' </summary>
    Private Sub clrProperty()
        Try
            ' Each assignment below must match its field initializer. This method is the only way
            ' a loaded object returns to the unloaded state.
            log4.Info("開始")
            '64 Jimusho_code VARCHAR2(6 Byte) 不可 事務所コード
            m_strJimusho_code = String.Empty
            '65 Shaken_id NUMBER(8-base) 不可 車検ID
            m_lngShaken_id = -99999999
            '66 Tsusan_count NUMBER(3-base) 不可 通算回数
            m_lngTsusan_count = -99999999
            '67 Miuketsuke_flag NUMBER(1-base) 不可 未受付フラグ
            m_lngMiuketsuke_flag = -99999999
            '68 Option_no NUMBER(1-base) 不可 枝番
            m_lngOption_no = -99999999
            '69 Sharyo_code VARCHAR2(11 Byte) 不可 車輌コード
            m_strSharyo_code = String.Empty
            '70 Course_id VARCHAR2(2 Byte) 不可 コースＩＤ
            m_strCourse_id = String.Empty
            '71 Uketsuke_date DATE 不可 審査情報_受付日付
            m_datUketsuke_date = Date.MinValue
            '72 Uketsuke_shokuin_id VARCHAR2(6 Byte) 不可 審査情報_受付処理職員ID
            m_strUketsuke_shokuin_id = String.Empty
            '73 Is_uketsuke_hushinsha NUMBER(1-base) 不可 審査情報_受付不審車フラグ
            m_lngIs_uketsuke_hushinsha = -99999999
            '74 Enter_count NUMBER(3-base) 不可 審査情報_入線回数
            m_lngEnter_count = -99999999
            '75 Is_shinsa_a NUMBER(1-base) 不可 審査結果_総合_審査有無フラグ
            m_lngIs_shinsa_a = -99999999
            '76 Course_id_a VARCHAR2(2 Byte) 不可 審査結果_総合_コースＩＤ
            m_strCourse_id_a = String.Empty
            '77 Result_a NUMBER(1-base) 不可 審査結果_総合_合否
            m_lngResult_a = -99999999
            '78 Syokuin_id_a VARCHAR2(6 Byte) 不可 審査結果_総合_職員ID
            m_strSyokuin_id_a = String.Empty
            '79 Date_a DATE 不可 審査結果_総合_実施日時
            m_datDate_a = Date.MinValue
            '80 Sokutei_count_a NUMBER(3-base) 不可 審査結果_総合_測定回数
            m_lngSokutei_count_a = -99999999
            '81 Is_shinsa_b NUMBER(1-base) 不可 審査結果_時間制_審査有無フラグ
            m_lngIs_shinsa_b = -99999999
            '82 Course_id_b VARCHAR2(2 Byte) 不可 審査結果_時間制_コースＩＤ
            m_strCourse_id_b = String.Empty
            '83 Result_b NUMBER(1-base) 不可 審査結果_時間制_合否
            m_lngResult_b = -99999999
            '84 Syokuin_id_b VARCHAR2(6 Byte) 不可 審査結果_時間制_職員ID
            m_strSyokuin_id_b = String.Empty
            '85 Date_b DATE 不可 審査結果_時間制_実施日時
            m_datDate_b = Date.MinValue
            '86 Sokutei_count_b NUMBER(3-base) 不可 審査結果_時間制_測定回数
            m_lngSokutei_count_b = -99999999
            '87 Is_shinsa_s NUMBER(1-base) 不可 審査結果_制動_審査有無フラグ
            m_lngIs_shinsa_s = -99999999
            '88 Course_id_s VARCHAR2(2 Byte) 不可 審査結果_制動_コースＩＤ
            m_strCourse_id_s = String.Empty
            '89 Result_s NUMBER(1-base) 不可 審査結果_制動_合否
            m_lngResult_s = -99999999
            '90 Syokuin_id_s VARCHAR2(6 Byte) 不可 審査結果_制動_職員ID
            m_strSyokuin_id_s = String.Empty
            '91 Date_s DATE 不可 審査結果_制動_実施日時
            m_datDate_s = Date.MinValue
            '92 Sokutei_count_s NUMBER(3-base) 不可 審査結果_制動_測定回数
            m_lngSokutei_count_s = -99999999
            '93 Is_shinsa_h NUMBER(1-base) 不可 審査結果_非分解_審査有無フラグ
            m_lngIs_shinsa_h = -99999999
            '94 Course_id_h VARCHAR2(2 Byte) 不可 審査結果_非分解_コースＩＤ
            m_strCourse_id_h = String.Empty
            '95 Result_h NUMBER(1-base) 不可 審査結果_非分解_合否
            m_lngResult_h = -99999999
            '96 Syokuin_id_h VARCHAR2(6 Byte) 不可 審査結果_非分解_職員ID
            m_strSyokuin_id_h = String.Empty
            '97 Date_h DATE 不可 審査結果_非分解_実施日時
            m_datDate_h = Date.MinValue
            '98 Sokutei_count_h NUMBER(3-base) 不可 審査結果_非分解_測定回数
            m_lngSokutei_count_h = -99999999
            '99 Is_shinsa_dspm NUMBER(1-base) 不可 審査結果_ＤＳＰＭ_審査有無フラグ
            m_lngIs_shinsa_dspm = -99999999
            '100 Course_id_dspm VARCHAR2(2 Byte) 不可 審査結果_ＤＳＰＭ_コースＩＤ
            m_strCourse_id_dspm = String.Empty
            '101 Result_dspm NUMBER(1-base) 不可 審査結果_ＤＳＰＭ_合否
            m_lngResult_dspm = -99999999
            '102 Syokuin_id_dspm VARCHAR2(6 Byte) 不可 審査結果_ＤＳＰＭ_職員ID
            m_strSyokuin_id_dspm = String.Empty
            '103 Date_dspm DATE 不可 審査結果_ＤＳＰＭ_実施日時
            m_datDate_dspm = Date.MinValue
            '104 Sokutei_count_dspm NUMBER(3-base) 不可 審査結果_ＤＳＰＭ_測定回数
            m_lngSokutei_count_dspm = -99999999
            '105 Is_shinsa_x NUMBER(1-base) 不可 審査結果_Ｘ_審査有無フラグ
            m_lngIs_shinsa_x = -99999999
            '106 Course_id_x VARCHAR2(2 Byte) 不可 審査結果_Ｘ_コースＩＤ
            m_strCourse_id_x = String.Empty
            '107 Result_x NUMBER(1-base) 不可 審査結果_Ｘ_合否
            m_lngResult_x = -99999999
            '108 Syokuin_id_x VARCHAR2(6 Byte) 不可 審査結果_Ｘ_職員ID
            m_strSyokuin_id_x = String.Empty
            '109 Date_x DATE 不可 審査結果_Ｘ_実施日時
            m_datDate_x = Date.MinValue
            '110 Sokutei_count_x NUMBER(3-base) 不可 審査結果_Ｘ_測定回数
            m_lngSokutei_count_x = -99999999
            '111 Is_shinsa_doitsu NUMBER(1-base) 不可 審査結果_ヨー近似_審査有無フラグ
            m_lngIs_shinsa_doitsu = -99999999
            '112 Course_id_doitsu VARCHAR2(2 Byte) 不可 審査結果_ヨー近似_コースＩＤ
            m_strCourse_id_doitsu = String.Empty
            '113 Result_doitsu NUMBER(1-base) 不可 審査結果_ヨー近似_合否
            m_lngResult_doitsu = -99999999
            '114 Syokuin_id_doitsu VARCHAR2(6 Byte) 不可 審査結果_ヨー近似_職員ID
            m_strSyokuin_id_doitsu = String.Empty
            '115 Date_doitsu DATE 不可 審査結果_ヨー近似_実施日時
            m_datDate_doitsu = Date.MinValue
            '116 Is_shinsa_gaikan1 NUMBER(1-base) 不可 審査結果_外観１_審査有無フラグ
            m_lngIs_shinsa_gaikan1 = -99999999
            '117 Course_id_gaikan1 VARCHAR2(2 Byte) 不可 審査結果_外観１_コースＩＤ
            m_strCourse_id_gaikan1 = String.Empty
            '118 Result_gaikan1 NUMBER(1-base) 不可 審査結果_外観１_合否
            m_lngResult_gaikan1 = -99999999
            '119 Syokuin_id_gaikan1 VARCHAR2(6 Byte) 不可 審査結果_外観１_職員ID
            m_strSyokuin_id_gaikan1 = String.Empty
            '120 Date_gaikan1 DATE 不可 審査結果_外観１_実施日時
            m_datDate_gaikan1 = Date.MinValue
            '121 Is_shinsa_gaikan2 NUMBER(1-base) 不可 審査結果_外観２_審査有無フラグ
            m_lngIs_shinsa_gaikan2 = -99999999
            '122 Course_id_gaikan2 VARCHAR2(2 Byte) 不可 審査結果_外観２_コースＩＤ
            m_strCourse_id_gaikan2 = String.Empty
            '123 Result_gaikan2 NUMBER(1-base) 不可 審査結果_外観２_合否
            m_lngResult_gaikan2 = -99999999
            '124 Syokuin_id_gaikan2 VARCHAR2(6 Byte) 不可 審査結果_外観２_職員ID
            m_strSyokuin_id_gaikan2 = String.Empty
            '125 Date_gaikan2 DATE 不可 審査結果_外観２_実施日時
            m_datDate_gaikan2 = Date.MinValue
            '126 Is_shinsa_gaikan3 NUMBER(1-base) 不可 審査結果_外観３_審査有無フラグ
            m_lngIs_shinsa_gaikan3 = -99999999
            '127 Course_id_gaikan3 VARCHAR2(2 Byte) 不可 審査結果_外観３_コースＩＤ
            m_strCourse_id_gaikan3 = String.Empty
            '128 Result_gaikan3 NUMBER(1-base) 不可 審査結果_外観３_合否
            m_lngResult_gaikan3 = -99999999
            '129 Syokuin_id_gaikan3 VARCHAR2(6 Byte) 不可 審査結果_外観３_職員ID
            m_strSyokuin_id_gaikan3 = String.Empty
            '130 Date_gaikan3 DATE 不可 審査結果_外観３_実施日時
            m_datDate_gaikan3 = Date.MinValue
            '131 Is_shinsa_shita NUMBER(1-base) 不可 審査結果_下周り_審査有無フラグ
            m_lngIs_shinsa_shita = -99999999
            '132 Course_id_shita VARCHAR2(2 Byte) 不可 審査結果_下周り_コースＩＤ
            m_strCourse_id_shita = String.Empty
            '133 Result_shita NUMBER(1-base) 不可 審査結果_下周り_合否
            m_lngResult_shita = -99999999
            '134 Syokuin_id_shita VARCHAR2(6 Byte) 不可 審査結果_下周り_職員ID
            m_strSyokuin_id_shita = String.Empty
            '135 Date_shita DATE 不可 審査結果_下周り_実施日時
            m_datDate_shita = Date.MinValue
            '136 Course_soi_flag NUMBER(1-base) 不可 混雑にてコース待ち
            m_lngCourse_soi_flag = -99999999
            '137 Weather NUMBER(1-base) 不可 検査当時の天候
            m_lngWeather = -99999999
            '138 Kan_shitsu NUMBER(1-base) 不可 検査当時の官室状態
            m_lngKan_shitsu = -99999999
            '139 Tsuchisho1_no NUMBER(8-base) 不可 検査通知書No１
            m_strTsuchisho1_no = String.Empty
            '140 Kirokuhyo_no NUMBER(8-base) 不可 分解記録表No
            m_strKirokuhyo_no = String.Empty
            '141 Hantei VARCHAR2(1 Byte) 不可 判定結果
            m_strHantei = String.Empty
            '142 Hantei_shokuin_id VARCHAR2(6 Byte) 不可 判定処理職員ID
            m_strHantei_shokuin_id = String.Empty
            '143 Hantei_date DATE 不可 判定処理職員登録日時
            m_datHantei_date = Date.MinValue
            '144 Create_date DATE 不可 レコード作成日時
            m_datCreate_date = Date.MinValue
            '145 Lastupdate DATE 不可 レコード更新日時
            m_datLastupdate = Date.MinValue
            '146 Horyu_riyu VARCHAR2(200 Byte) 不可 保留理由
            m_strHoryu_riyu = String.Empty

        Catch oraEx As DBException
            ' This branch logs and rethrows just like the general one. It must stay ahead of the
            ' Exception catch, because VB tries Catch blocks in order and the general one would
            ' take DBException first.
            log4.Fatal("エクセプション", oraEx)
            Throw oraEx

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' Runs on both the normal and the exception path, so 開始 and 終了 always come in pairs
            ' for this method.
            log4.Info("終了")
        End Try
    End Sub
    ''' <summary>
    ''' プロパティにデータをセットする
    ''' </summary>
    ''' <param name="drRow">DataRow  行データ　必須</param>
    Private Sub setProperty(ByRef drRow As DataRow)
        Try
            ' Copies every column into its field by name, key columns included. DB nulls go
            ' through the ReplaceNullValueAs* helpers rather than direct casts, so a null column
            ' yields whatever those helpers return. drRow is passed ByRef but is only read.
            log4.Info("開始")
            '64 Jimusho_code VARCHAR2(6 Byte) 不可 事務所コード
            m_strJimusho_code = ReplaceNullValueAsString(drRow("JIMUSHO_CODE"))
            '65 Shaken_id NUMBER(8-base) 不可 車検ID
            m_lngShaken_id = ReplaceNullValueAsLong(drRow("SHAKEN_ID"))
            '66 Tsusan_count NUMBER(3-base) 不可 通算回数
            m_lngTsusan_count = ReplaceNullValueAsLong(drRow("TSUSAN_COUNT"))
            '67 Miuketsuke_flag NUMBER(1-base) 不可 未受付フラグ
            m_lngMiuketsuke_flag = ReplaceNullValueAsLong(drRow("MIUKETSUKE_FLAG"))
            '68 Option_no NUMBER(1-base) 不可 枝番
            m_lngOption_no = ReplaceNullValueAsLong(drRow("OPTION_NO"))
            '69 Sharyo_code VARCHAR2(11 Byte) 不可 車輌コード
            m_strSharyo_code = ReplaceNullValueAsString(drRow("SHARYO_CODE"))
            '70 Course_id VARCHAR2(2 Byte) 不可 コースＩＤ
            m_strCourse_id = ReplaceNullValueAsString(drRow("COURSE_ID"))
            '71 Uketsuke_date DATE 不可 審査情報_受付日付
            m_datUketsuke_date = ReplaceNullValueAsDateTime(drRow("UKETSUKE_DATE"))
            '72 Uketsuke_shokuin_id VARCHAR2(6 Byte) 不可 審査情報_受付処理職員ID
            m_strUketsuke_shokuin_id = ReplaceNullValueAsString(drRow("UKETSUKE_SHOKUIN_ID"))
            '73 Is_uketsuke_hushinsha NUMBER(1-base) 不可 審査情報_受付不審車フラグ
            m_lngIs_uketsuke_hushinsha = ReplaceNullValueAsLong(drRow("IS_UKETSUKE_HUSHINSHA"))
            '74 Enter_count NUMBER(3-base) 不可 審査情報_入線回数
            m_lngEnter_count = ReplaceNullValueAsLong(drRow("ENTER_COUNT"))
            '75 Is_shinsa_a NUMBER(1-base) 不可 審査結果_総合_審査有無フラグ
            m_lngIs_shinsa_a = ReplaceNullValueAsLong(drRow("IS_SHINSA_A"))
            '76 Course_id_a VARCHAR2(2 Byte) 不可 審査結果_総合_コースＩＤ
            m_strCourse_id_a = ReplaceNullValueAsString(drRow("COURSE_ID_A"))
            '77 Result_a NUMBER(1-base) 不可 審査結果_総合_合否
            m_lngResult_a = ReplaceNullValueAsLong(drRow("RESULT_A"))
            '78 Syokuin_id_a VARCHAR2(6 Byte) 不可 審査結果_総合_職員ID
            m_strSyokuin_id_a = ReplaceNullValueAsString(drRow("SYOKUIN_ID_A"))
            '79 Date_a DATE 不可 審査結果_総合_実施日時
            m_datDate_a = ReplaceNullValueAsDateTime(drRow("DATE_A"))
            '80 Sokutei_count_a NUMBER(3-base) 不可 審査結果_総合_測定回数
            m_lngSokutei_count_a = ReplaceNullValueAsLong(drRow("SOKUTEI_COUNT_A"))
            '81 Is_shinsa_b NUMBER(1-base) 不可 審査結果_時間制_審査有無フラグ
            m_lngIs_shinsa_b = ReplaceNullValueAsLong(drRow("IS_SHINSA_B"))
            '82 Course_id_b VARCHAR2(2 Byte) 不可 審査結果_時間制_コースＩＤ
            m_strCourse_id_b = ReplaceNullValueAsString(drRow("COURSE_ID_B"))
            '83 Result_b NUMBER(1-base) 不可 審査結果_時間制_合否
            m_lngResult_b = ReplaceNullValueAsLong(drRow("RESULT_B"))
            '84 Syokuin_id_b VARCHAR2(6 Byte) 不可 審査結果_時間制_職員ID
            m_strSyokuin_id_b = ReplaceNullValueAsString(drRow("SYOKUIN_ID_B"))
            '85 Date_b DATE 不可 審査結果_時間制_実施日時
            m_datDate_b = ReplaceNullValueAsDateTime(drRow("DATE_B"))
            '86 Sokutei_count_b NUMBER(3-base) 不可 審査結果_時間制_測定回数
            m_lngSokutei_count_b = ReplaceNullValueAsLong(drRow("SOKUTEI_COUNT_B"))
            '87 Is_shinsa_s NUMBER(1-base) 不可 審査結果_制動_審査有無フラグ
            m_lngIs_shinsa_s = ReplaceNullValueAsLong(drRow("IS_SHINSA_S"))
            '88 Course_id_s VARCHAR2(2 Byte) 不可 審査結果_制動_コースＩＤ
            m_strCourse_id_s = ReplaceNullValueAsString(drRow("COURSE_ID_S"))
            '89 Result_s NUMBER(1-base) 不可 審査結果_制動_合否
            m_lngResult_s = ReplaceNullValueAsLong(drRow("RESULT_S"))
            '90 Syokuin_id_s VARCHAR2(6 Byte) 不可 審査結果_制動_職員ID
            m_strSyokuin_id_s = ReplaceNullValueAsString(drRow("SYOKUIN_ID_S"))
            '91 Date_s DATE 不可 審査結果_制動_実施日時
            m_datDate_s = ReplaceNullValueAsDateTime(drRow("DATE_S"))
            '92 Sokutei_count_s NUMBER(3-base) 不可 審査結果_制動_測定回数
            m_lngSokutei_count_s = ReplaceNullValueAsLong(drRow("SOKUTEI_COUNT_S"))
            '93 Is_shinsa_h NUMBER(1-base) 不可 審査結果_非分解_審査有無フラグ
            m_lngIs_shinsa_h = ReplaceNullValueAsLong(drRow("IS_SHINSA_H"))
            '94 Course_id_h VARCHAR2(2 Byte) 不可 審査結果_非分解_コースＩＤ
            m_strCourse_id_h = ReplaceNullValueAsString(drRow("COURSE_ID_H"))
            '95 Result_h NUMBER(1-base) 不可 審査結果_非分解_合否
            m_lngResult_h = ReplaceNullValueAsLong(drRow("RESULT_H"))
            '96 Syokuin_id_h VARCHAR2(6 Byte) 不可 審査結果_非分解_職員ID
            m_strSyokuin_id_h = ReplaceNullValueAsString(drRow("SYOKUIN_ID_H"))
            '97 Date_h DATE 不可 審査結果_非分解_実施日時
            m_datDate_h = ReplaceNullValueAsDateTime(drRow("DATE_H"))
            '98 Sokutei_count_h NUMBER(3-base) 不可 審査結果_非分解_測定回数
            m_lngSokutei_count_h = ReplaceNullValueAsLong(drRow("SOKUTEI_COUNT_H"))
            '99 Is_shinsa_dspm NUMBER(1-base) 不可 審査結果_ＤＳＰＭ_審査有無フラグ
            m_lngIs_shinsa_dspm = ReplaceNullValueAsLong(drRow("IS_SHINSA_DSPM"))
            '100 Course_id_dspm VARCHAR2(2 Byte) 不可 審査結果_ＤＳＰＭ_コースＩＤ
            m_strCourse_id_dspm = ReplaceNullValueAsString(drRow("COURSE_ID_DSPM"))
            '101 Result_dspm NUMBER(1-base) 不可 審査結果_ＤＳＰＭ_合否
            m_lngResult_dspm = ReplaceNullValueAsLong(drRow("RESULT_DSPM"))
            '102 Syokuin_id_dspm VARCHAR2(6 Byte) 不可 審査結果_ＤＳＰＭ_職員ID
            m_strSyokuin_id_dspm = ReplaceNullValueAsString(drRow("SYOKUIN_ID_DSPM"))
            '103 Date_dspm DATE 不可 審査結果_ＤＳＰＭ_実施日時
            m_datDate_dspm = ReplaceNullValueAsDateTime(drRow("DATE_DSPM"))
            '104 Sokutei_count_dspm NUMBER(3-base) 不可 審査結果_ＤＳＰＭ_測定回数
            m_lngSokutei_count_dspm = ReplaceNullValueAsLong(drRow("SOKUTEI_COUNT_DSPM"))
            '105 Is_shinsa_x NUMBER(1-base) 不可 審査結果_Ｘ_審査有無フラグ
            m_lngIs_shinsa_x = ReplaceNullValueAsLong(drRow("IS_SHINSA_X"))
            '106 Course_id_x VARCHAR2(2 Byte) 不可 審査結果_Ｘ_コースＩＤ
            m_strCourse_id_x = ReplaceNullValueAsString(drRow("COURSE_ID_X"))
            '107 Result_x NUMBER(1-base) 不可 審査結果_Ｘ_合否
            m_lngResult_x = ReplaceNullValueAsLong(drRow("RESULT_X"))
            '108 Syokuin_id_x VARCHAR2(6 Byte) 不可 審査結果_Ｘ_職員ID
            m_strSyokuin_id_x = ReplaceNullValueAsString(drRow("SYOKUIN_ID_X"))
            '109 Date_x DATE 不可 審査結果_Ｘ_実施日時
            m_datDate_x = ReplaceNullValueAsDateTime(drRow("DATE_X"))
            '110 Sokutei_count_x NUMBER(3-base) 不可 審査結果_Ｘ_測定回数
            m_lngSokutei_count_x = ReplaceNullValueAsLong(drRow("SOKUTEI_COUNT_X"))
            '111 Is_shinsa_doitsu NUMBER(1-base) 不可 審査結果_ヨー近似_審査有無フラグ
            m_lngIs_shinsa_doitsu = ReplaceNullValueAsLong(drRow("IS_SHINSA_DOITSU"))
            '112 Course_id_doitsu VARCHAR2(2 Byte) 不可 審査結果_ヨー近似_コースＩＤ
            m_strCourse_id_doitsu = ReplaceNullValueAsString(drRow("COURSE_ID_DOITSU"))
            '113 Result_doitsu NUMBER(1-base) 不可 審査結果_ヨー近似_合否
            m_lngResult_doitsu = ReplaceNullValueAsLong(drRow("RESULT_DOITSU"))
            '114 Syokuin_id_doitsu VARCHAR2(6 Byte) 不可 審査結果_ヨー近似_職員ID
            m_strSyokuin_id_doitsu = ReplaceNullValueAsString(drRow("SYOKUIN_ID_DOITSU"))
            '115 Date_doitsu DATE 不可 審査結果_ヨー近似_実施日時
            m_datDate_doitsu = ReplaceNullValueAsDateTime(drRow("DATE_DOITSU"))
            '116 Is_shinsa_gaikan1 NUMBER(1-base) 不可 審査結果_外観１_審査有無フラグ
            m_lngIs_shinsa_gaikan1 = ReplaceNullValueAsLong(drRow("IS_SHINSA_GAIKAN1"))
            '117 Course_id_gaikan1 VARCHAR2(2 Byte) 不可 審査結果_外観１_コースＩＤ
            m_strCourse_id_gaikan1 = ReplaceNullValueAsString(drRow("COURSE_ID_GAIKAN1"))
            '118 Result_gaikan1 NUMBER(1-base) 不可 審査結果_外観１_合否
            m_lngResult_gaikan1 = ReplaceNullValueAsLong(drRow("RESULT_GAIKAN1"))
            '119 Syokuin_id_gaikan1 VARCHAR2(6 Byte) 不可 審査結果_外観１_職員ID
            m_strSyokuin_id_gaikan1 = ReplaceNullValueAsString(drRow("SYOKUIN_ID_GAIKAN1"))
            '120 Date_gaikan1 DATE 不可 審査結果_外観１_実施日時
            m_datDate_gaikan1 = ReplaceNullValueAsDateTime(drRow("DATE_GAIKAN1"))
            '121 Is_shinsa_gaikan2 NUMBER(1-base) 不可 審査結果_外観２_審査有無フラグ
            m_lngIs_shinsa_gaikan2 = ReplaceNullValueAsLong(drRow("IS_SHINSA_GAIKAN2"))
            '122 Course_id_gaikan2 VARCHAR2(2 Byte) 不可 審査結果_外観２_コースＩＤ
            m_strCourse_id_gaikan2 = ReplaceNullValueAsString(drRow("COURSE_ID_GAIKAN2"))
            '123 Result_gaikan2 NUMBER(1-base) 不可 審査結果_外観２_合否
            m_lngResult_gaikan2 = ReplaceNullValueAsLong(drRow("RESULT_GAIKAN2"))
            '124 Syokuin_id_gaikan2 VARCHAR2(6 Byte) 不可 審査結果_外観２_職員ID
            m_strSyokuin_id_gaikan2 = ReplaceNullValueAsString(drRow("SYOKUIN_ID_GAIKAN2"))
            '125 Date_gaikan2 DATE 不可 審査結果_外観２_実施日時
            m_datDate_gaikan2 = ReplaceNullValueAsDateTime(drRow("DATE_GAIKAN2"))
            '126 Is_shinsa_gaikan3 NUMBER(1-base) 不可 審査結果_外観３_審査有無フラグ
            m_lngIs_shinsa_gaikan3 = ReplaceNullValueAsLong(drRow("IS_SHINSA_GAIKAN3"))
            '127 Course_id_gaikan3 VARCHAR2(2 Byte) 不可 審査結果_外観３_コースＩＤ
            m_strCourse_id_gaikan3 = ReplaceNullValueAsString(drRow("COURSE_ID_GAIKAN3"))
            '128 Result_gaikan3 NUMBER(1-base) 不可 審査結果_外観３_合否
            m_lngResult_gaikan3 = ReplaceNullValueAsLong(drRow("RESULT_GAIKAN3"))
            '129 Syokuin_id_gaikan3 VARCHAR2(6 Byte) 不可 審査結果_外観３_職員ID
            m_strSyokuin_id_gaikan3 = ReplaceNullValueAsString(drRow("SYOKUIN_ID_GAIKAN3"))
            '130 Date_gaikan3 DATE 不可 審査結果_外観３_実施日時
            m_datDate_gaikan3 = ReplaceNullValueAsDateTime(drRow("DATE_GAIKAN3"))
            '131 Is_shinsa_shita NUMBER(1-base) 不可 審査結果_下周り_審査有無フラグ
            m_lngIs_shinsa_shita = ReplaceNullValueAsLong(drRow("IS_SHINSA_SHITA"))
            '132 Course_id_shita VARCHAR2(2 Byte) 不可 審査結果_下周り_コースＩＤ
            m_strCourse_id_shita = ReplaceNullValueAsString(drRow("COURSE_ID_SHITA"))
            '133 Result_shita NUMBER(1-base) 不可 審査結果_下周り_合否
            m_lngResult_shita = ReplaceNullValueAsLong(drRow("RESULT_SHITA"))
            '134 Syokuin_id_shita VARCHAR2(6 Byte) 不可 審査結果_下周り_職員ID
            m_strSyokuin_id_shita = ReplaceNullValueAsString(drRow("SYOKUIN_ID_SHITA"))
            '135 Date_shita DATE 不可 審査結果_下周り_実施日時
            m_datDate_shita = ReplaceNullValueAsDateTime(drRow("DATE_SHITA"))
            '136 Course_soi_flag NUMBER(1-base) 不可 混雑にてコース待ち
            m_lngCourse_soi_flag = ReplaceNullValueAsLong(drRow("COURSE_SOI_FLAG"))
            '137 Weather NUMBER(1-base) 不可 検査当時の天候
            m_lngWeather = ReplaceNullValueAsLong(drRow("WEATHER"))
            '138 Kan_shitsu NUMBER(1-base) 不可 検査当時の官室状態
            m_lngKan_shitsu = ReplaceNullValueAsLong(drRow("KAN_SHITSU"))
            '139 Tsuchisho1_no NUMBER(8-base) 不可 検査通知書No１
            m_strTsuchisho1_no = ReplaceNullValueAsString(drRow("TSUCHISHO1_NO"))
            '140 Kirokuhyo_no NUMBER(8-base) 不可 分解記録表No
            m_strKirokuhyo_no = ReplaceNullValueAsString(drRow("KIROKUHYO_NO"))
            '141 Hantei VARCHAR2(1 Byte) 不可 判定結果
            m_strHantei = ReplaceNullValueAsString(drRow("HANTEI"))
            '142 Hantei_shokuin_id VARCHAR2(6 Byte) 不可 判定処理職員ID
            m_strHantei_shokuin_id = ReplaceNullValueAsString(drRow("HANTEI_SHOKUIN_ID"))
            '143 Hantei_date DATE 不可 判定処理職員登録日時
            m_datHantei_date = ReplaceNullValueAsDateTime(drRow("HANTEI_DATE"))
            '144 Create_date DATE 不可 レコード作成日時
            m_datCreate_date = ReplaceNullValueAsDateTime(drRow("CREATE_DATE"))
            '145 Lastupdate DATE 不可 レコード更新日時
            m_datLastupdate = ReplaceNullValueAsDateTime(drRow("LASTUPDATE"))
            '146 Horyu_riyu VARCHAR2(200 Byte) 不可 保留理由
            m_strHoryu_riyu = ReplaceNullValueAsString(drRow("HORYU_RIYU"))

        Catch oraEx As DBException
            ' Same DBException-before-Exception order as in clrProperty, for the same reason.
            log4.Fatal("エクセプション", oraEx)
            Throw oraEx

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' Runs on success and on failure, so a partial copy that throws part-way through still
            ' logs 終了. In that case, fields before the failing column hold new values and the rest
            ' keep their old ones.
            log4.Info("終了")
        End Try
    End Sub

#End Region


End Class
