' Holds one record of measurement image data as plain properties over private fields, with no
' validation, conversion or cross-field logic in any accessor. Besides key and bookkeeping values,
' it carries twenty numbered slots, each made of an image kind, a position, a file name, a staff
' id and an entry date, plus a separate 3D entry date and a camera count. Each field starts at a
' fixed value that its getter returns until assignment: -99999999 for Long, String.Empty for
' String, and the Date default for Date. CloneCopy produces an independent field-by-field copy
' through the private ICloneable.Clone and MemberwiseClone.
Option Strict On
Option Explicit On
#Region "計測画像テーブル"
''' <summary>
''' No constructor is declared, so New yields only the field initializer values. No setter reads
''' another field, so properties can be assigned in any order and partially filled records are
''' allowed.
''' </summary>
Public Class TblTKeisokuGazo
    Implements System.ICloneable
#Region "ログクラス"
    '共通クラスログ
    Private ReadOnly log4 As log4net.ILog =
            log4net.LogManager.GetLogger _
            (Reflection.MethodBase.GetCurrentMethod().DeclaringType)
#End Region
    '事業所コード
    Private m_strJimusho_code As String = String.Empty
    '車検ID
    Private m_lngShaken_id As Long = -99999999
    '通算回数
    Private m_lngTsusan_count As Long = -99999999
    'リストカウント
    Private m_lngList_count As Long = -99999999
    '有効区分
    Private m_lngIs_yuko As Long = -99999999
    '画像種別１
    Private m_lngImage_kind_01 As Long = -99999999
    '照査１
    Private m_lngPosition_01 As Long = -99999999
    'File名１
    Private m_strFile_01 As String = String.Empty
    '職員ID１
    Private m_strShokuin_id_01 As String = String.Empty
    '登録日１
    Private m_datEntry_date_01 As Date = Nothing
    '画像種別２
    Private m_lngImage_kind_02 As Long = -99999999
    '照査２
    Private m_lngPosition_02 As Long = -99999999
    'File名２
    Private m_strFile_02 As String = String.Empty
    '職員ID２
    Private m_strShokuin_id_02 As String = String.Empty
    '登録日２
    Private m_datEntry_date_02 As Date = Nothing
    '画像種別３
    Private m_lngImage_kind_03 As Long = -99999999
    '照査３
    Private m_lngPosition_03 As Long = -99999999
    'File名３
    Private m_strFile_03 As String = String.Empty
    '職員ID３
    Private m_strShokuin_id_03 As String = String.Empty
    '登録日３
    Private m_datEntry_date_03 As Date = Nothing
    '画像種別４
    Private m_lngImage_kind_04 As Long = -99999999
    '照査４
    Private m_lngPosition_04 As Long = -99999999
    'File名４
    Private m_strFile_04 As String = String.Empty
    '職員ID４
    Private m_strShokuin_id_04 As String = String.Empty
    '登録日４
    Private m_datEntry_date_04 As Date = Nothing
    '画像種別５
    Private m_lngImage_kind_05 As Long = -99999999
    '照査５
    Private m_lngPosition_05 As Long = -99999999
    'File名５
    Private m_strFile_05 As String = String.Empty
    '職員ID５
    Private m_strShokuin_id_05 As String = String.Empty
    '登録日５
    Private m_datEntry_date_05 As Date = Nothing
    '画像種別６
    Private m_lngImage_kind_06 As Long = -99999999
    '照査６
    Private m_lngPosition_06 As Long = -99999999
    'File名６
    Private m_strFile_06 As String = String.Empty
    '職員ID６
    Private m_strShokuin_id_06 As String = String.Empty
    '登録日６
    Private m_datEntry_date_06 As Date = Nothing
    '画像種別７
    Private m_lngImage_kind_07 As Long = -99999999
    '照査７
    Private m_lngPosition_07 As Long = -99999999
    'File名７
    Private m_strFile_07 As String = String.Empty
    '職員ID７
    Private m_strShokuin_id_07 As String = String.Empty
    '登録日７
    Private m_datEntry_date_07 As Date = Nothing
    '画像種別８
    Private m_lngImage_kind_08 As Long = -99999999
    '照査８
    Private m_lngPosition_08 As Long = -99999999
    'File名８
    Private m_strFile_08 As String = String.Empty
    '職員ID８
    Private m_strShokuin_id_08 As String = String.Empty
    '登録日８
    Private m_datEntry_date_08 As Date = Nothing
    '画像種別９
    Private m_lngImage_kind_09 As Long = -99999999
    '照査９
    Private m_lngPosition_09 As Long = -99999999
    'File名９
    Private m_strFile_09 As String = String.Empty
    '職員ID９
    Private m_strShokuin_id_09 As String = String.Empty
    '登録日９
    Private m_datEntry_date_09 As Date = Nothing
    '画像種別１０
    Private m_lngImage_kind_10 As Long = -99999999
    '照査１０
    Private m_lngPosition_10 As Long = -99999999
    'File名１０
    Private m_strFile_10 As String = String.Empty
    '職員ID１０
    Private m_strShokuin_id_10 As String = String.Empty
    '登録日１０
    Private m_datEntry_date_10 As Date = Nothing
    '画像種別１１
    Private m_lngImage_kind_11 As Long = -99999999
    '照査１１
    Private m_lngPosition_11 As Long = -99999999
    'File名１１
    Private m_strFile_11 As String = String.Empty
    '職員ID１１
    Private m_strShokuin_id_11 As String = String.Empty
    '登録日１１
    Private m_datEntry_date_11 As Date = Nothing
    '画像種別１２
    Private m_lngImage_kind_12 As Long = -99999999
    '照査１２
    Private m_lngPosition_12 As Long = -99999999
    'File名１２
    Private m_strFile_12 As String = String.Empty
    '職員ID１２
    Private m_strShokuin_id_12 As String = String.Empty
    '登録日１２
    Private m_datEntry_date_12 As Date = Nothing
    '画像種別１３
    Private m_lngImage_kind_13 As Long = -99999999
    '照査１３
    Private m_lngPosition_13 As Long = -99999999
    'File名１３
    Private m_strFile_13 As String = String.Empty
    '職員ID１３
    Private m_strShokuin_id_13 As String = String.Empty
    '登録日１３
    Private m_datEntry_date_13 As Date = Nothing
    '画像種別１４
    Private m_lngImage_kind_14 As Long = -99999999
    '照査１４
    Private m_lngPosition_14 As Long = -99999999
    'File名１４
    Private m_strFile_14 As String = String.Empty
    '職員ID１４
    Private m_strShokuin_id_14 As String = String.Empty
    '登録日１４
    Private m_datEntry_date_14 As Date = Nothing
    '画像種別１５
    Private m_lngImage_kind_15 As Long = -99999999
    '照査１５
    Private m_lngPosition_15 As Long = -99999999
    'File名１５
    Private m_strFile_15 As String = String.Empty
    '職員ID１５
    Private m_strShokuin_id_15 As String = String.Empty
    '登録日１５
    Private m_datEntry_date_15 As Date = Nothing
    '画像種別１６
    Private m_lngImage_kind_16 As Long = -99999999
    '照査１６
    Private m_lngPosition_16 As Long = -99999999
    'File名１６
    Private m_strFile_16 As String = String.Empty
    '職員ID１６
    Private m_strShokuin_id_16 As String = String.Empty
    '登録日１６
    Private m_datEntry_date_16 As Date = Nothing
    '画像種別１７
    Private m_lngImage_kind_17 As Long = -99999999
    '照査１７
    Private m_lngPosition_17 As Long = -99999999
    'File名１７
    Private m_strFile_17 As String = String.Empty
    '職員ID１７
    Private m_strShokuin_id_17 As String = String.Empty
    '登録日１７
    Private m_datEntry_date_17 As Date = Nothing
    '画像種別１８
    Private m_lngImage_kind_18 As Long = -99999999
    '照査１８
    Private m_lngPosition_18 As Long = -99999999
    'File名１８
    Private m_strFile_18 As String = String.Empty
    '職員ID１８
    Private m_strShokuin_id_18 As String = String.Empty
    '登録日１８
    Private m_datEntry_date_18 As Date = Nothing
    '画像種別１９
    Private m_lngImage_kind_19 As Long = -99999999
    '照査１９
    Private m_lngPosition_19 As Long = -99999999
    'File名１９
    Private m_strFile_19 As String = String.Empty
    '職員ID１９
    Private m_strShokuin_id_19 As String = String.Empty
    '登録日１９
    Private m_datEntry_date_19 As Date = Nothing
    '画像種別２０
    Private m_lngImage_kind_20 As Long = -99999999
    '照査２０
    Private m_lngPosition_20 As Long = -99999999
    'File名２０
    Private m_strFile_20 As String = String.Empty
    '職員ID２０
    Private m_strShokuin_id_20 As String = String.Empty
    '登録日２０
    Private m_datEntry_date_20 As Date = Nothing
    '登録日（三次元）
    Private m_datEntry_date_3d As Date = Nothing
    'カメラカウント
    Private m_lngCamera_count As Long = -99999999
    '作成日時
    Private m_datCreate_date As Date = Nothing
    '最終更新日時
    Private m_datLastupdate As Date = Nothing

    ''' <summary>
    ''' 事業所コード
    ''' </summary>
    Public Property Jimusho_code() As String
        Get
            ' Returns String.Empty until assigned. After an assignment of Nothing it returns
            ' Nothing, because the setter stores whatever reference it receives, so callers that
            ' call string methods on it must allow for both.
            Return m_strJimusho_code
        End Get
        Set(ByVal Value As String)
            ' Stored exactly as given, with no trimming or case change, so a value with trailing
            ' spaces stays different from the same value without them when later compared with =.
            m_strJimusho_code = Value
        End Set
    End Property

    ''' <summary>
    ''' 車検ID
    ''' </summary>
    Public Property Shaken_id() As Long
        Get
            ' Reads -99999999 until assigned rather than 0, so a zero read back was actually set
            ' by some caller.
            Return m_lngShaken_id
        End Get
        Set(ByVal Value As Long)
            ' Any Long is accepted, negatives included. Assigning -99999999 makes the instance
            ' look exactly like one where this was never set.
            m_lngShaken_id = Value
        End Set
    End Property

    ''' <summary>
    ''' 通算回数
    ''' </summary>
    Public Property Tsusan_count() As Long
        Get
            ' Returned unchanged. Nothing in this class increments it, so any counting happens
            ' wherever the value is assigned.
            Return m_lngTsusan_count
        End Get
        Set(ByVal Value As Long)
            ' No check ties it to Shaken_id or Jimusho_code, and each of the three is set on its
            ' own.
            m_lngTsusan_count = Value
        End Set
    End Property

    ''' <summary>
    ''' リストカウント
    ''' </summary>
    Public Property List_count() As Long
        Get
            ' Not derived from the slots: nothing here counts how many of the twenty File
            ' properties are non-empty, so it holds only what a caller assigned.
            Return m_lngList_count
        End Get
        Set(ByVal Value As Long)
            ' Under Option Strict On, an Integer can be assigned directly because it widens to
            ' Long, but an Object or String taken from a data reader needs an explicit conversion
            ' such as CLng first.
            m_lngList_count = Value
        End Set
    End Property

    ''' <summary>
    ''' 有効区分
    ''' </summary>
    Public Property Is_yuko() As Long
        Get
            ' Typed Long, so any number can be stored, not just two states. Before assignment it
            ' reads -99999999.
            Return m_lngIs_yuko
        End Get
        Set(ByVal Value As Long)
            ' No other accessor reads this value, so setting it neither clears nor hides any slot
            ' data below.
            m_lngIs_yuko = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別１
    ''' </summary>
    Public Property Image_kind_01() As Long
        Get
            ' First of twenty slots. The five values of a slot live in five separate fields, so
            ' setting one never changes the other four.
            Return m_lngImage_kind_01
        End Get
        Set(ByVal Value As Long)
            ' Accepts any Long, and no list or range of allowed kinds is checked here.
            m_lngImage_kind_01 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査１
    ''' </summary>
    Public Property Position_01() As Long
        Get
            ' Reads -99999999 until assigned, the same initial value as every other Long field in
            ' this class.
            Return m_lngPosition_01
        End Get
        Set(ByVal Value As Long)
            ' Independent of Image_kind_01: a position can be stored for a slot whose kind was
            ' never set, and the reverse.
            m_lngPosition_01 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名１
    ''' </summary>
    Public Property File_01() As String
        Get
            ' Returns the stored text as is. No directory is prepended and the file system is not
            ' touched, so a name that points to no existing file is not detected here.
            Return m_strFile_01
        End Get
        Set(ByVal Value As String)
            ' Starts as String.Empty, so an explicitly assigned empty string cannot be told apart
            ' from a name that was never set.
            m_strFile_01 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID１
    ''' </summary>
    Public Property Shokuin_id_01() As String
        Get
            ' Returns String.Empty until assigned, and nothing links it to the staff ids of other
            ' slots.
            Return m_strShokuin_id_01
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_01 = Value
        End Set
    End Property

    ''' <summary>
    ''' 登録日１
    ''' </summary>
    Public Property Entry_date_01() As Date
        Get
            ' Returns Date.MinValue, which is what Nothing gives a Date, until set. In VB, both
            ' Entry_date_01 = Nothing and Entry_date_01 = Date.MinValue test true for an unset
            ' value.
            Return m_datEntry_date_01
        End Get
        Set(ByVal Value As Date)
            ' The full DateTime is kept, time of day and Kind included, and nothing truncates it
            ' to midnight.
            m_datEntry_date_01 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別２
    ''' </summary>
    Public Property Image_kind_02() As Long
        Get
            ' Slot 2 repeats slot 1's layout. There is no array or indexer, so code that walks all
            ' twenty slots has to name each numbered property.
            Return m_lngImage_kind_02
        End Get
        Set(ByVal Value As Long)
            m_lngImage_kind_02 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査２
    ''' </summary>
    Public Property Position_02() As Long
        Get
            Return m_lngPosition_02
        End Get
        Set(ByVal Value As Long)
            ' Setting raises no change notification, since the class implements no notification
            ' interface, so bound views must be refreshed by the caller.
            m_lngPosition_02 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名２
    ''' </summary>
    Public Property File_02() As String
        Get
            Return m_strFile_02
        End Get
        Set(ByVal Value As String)
            ' A Nothing assigned here is stored as Nothing, and the String.Empty initial value is
            ' not restored.
            m_strFile_02 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID２
    ''' </summary>
    Public Property Shokuin_id_02() As String
        Get
            Return m_strShokuin_id_02
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_02 = Value
        End Set
    End Property

    ''' <summary>
    ''' 登録日２
    ''' </summary>
    Public Property Entry_date_02() As Date
        Get
            ' Date is a value type, so the value returned is a copy, and changing it does not
            ' alter this field.
            Return m_datEntry_date_02
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_02 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別３
    ''' </summary>
    Public Property Image_kind_03() As Long
        Get
            Return m_lngImage_kind_03
        End Get
        Set(ByVal Value As Long)
            ' Same rules as Image_kind_01: any Long is accepted, and -99999999 is returned until
            ' set.
            m_lngImage_kind_03 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査３
    ''' </summary>
    Public Property Position_03() As Long
        Get
            Return m_lngPosition_03
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_03 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名3
    ''' </summary>
    Public Property File_03() As String
        Get
            ' When the record is cloned, this string reference is shared with the copy. .NET
            ' strings are immutable, though, so assigning a new name to either object leaves the
            ' other unchanged.
            Return m_strFile_03
        End Get
        Set(ByVal Value As String)
            m_strFile_03 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID３
    ''' </summary>
    Public Property Shokuin_id_03() As String
        Get
            Return m_strShokuin_id_03
        End Get
        Set(ByVal Value As String)
            ' Stored as String, so leading zeros in an id are kept exactly as given.
            m_strShokuin_id_03 = Value
        End Set
    End Property

    ''' <summary>
    ''' 登録日３
    ''' </summary>
    Public Property Entry_date_03() As Date
        Get
            Return m_datEntry_date_03
        End Get
        Set(ByVal Value As Date)
            ' No ordering is enforced between slot dates, so slot 3 may hold an earlier date than
            ' slot 2.
            m_datEntry_date_03 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別４
    ''' </summary>
    Public Property Image_kind_04() As Long
        Get
            Return m_lngImage_kind_04
        End Get
        Set(ByVal Value As Long)
            ' Accessors here have no side effects, so reading or writing slot 4 any number of
            ' times, in any order, leaves the same state.
            m_lngImage_kind_04 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査４
    ''' </summary>
    Public Property Position_04() As Long
        Get
            Return m_lngPosition_04
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_04 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名4
    ''' </summary>
    Public Property File_04() As String
        Get
            Return m_strFile_04
        End Get
        Set(ByVal Value As String)
            ' Under Option Strict On, only String values can be assigned. A DBNull from a data row
            ' must be turned into a string or Nothing by the caller first.
            m_strFile_04 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID4
    ''' </summary>
    Public Property Shokuin_id_04() As String
        Get
            Return m_strShokuin_id_04
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_04 = Value
        End Set
    End Property

    ''' <summary>
    ''' 登録日4
    ''' </summary>
    Public Property Entry_date_04() As Date
        Get
            Return m_datEntry_date_04
        End Get
        Set(ByVal Value As Date)
            ' Under Option Strict On, a text date must be converted with CDate or Date.Parse
            ' before assignment, because no parsing happens in this setter.
            m_datEntry_date_04 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別５
    ''' </summary>
    Public Property Image_kind_05() As Long
        Get
            Return m_lngImage_kind_05
        End Get
        Set(ByVal Value As Long)
            ' As in every slot, kind and file are not validated together, so a kind can be stored
            ' alongside an empty file name.
            m_lngImage_kind_05 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査５
    ''' </summary>
    Public Property Position_05() As Long
        Get
            Return m_lngPosition_05
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_05 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名5
    ''' </summary>
    Public Property File_05() As String
        Get
            Return m_strFile_05
        End Get
        Set(ByVal Value As String)
            m_strFile_05 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID5
    ''' </summary>
    Public Property Shokuin_id_05() As String
        Get
            Return m_strShokuin_id_05
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_05 = Value
        End Set
    End Property

    ''' <summary>
    ''' 登録日5
    ''' </summary>
    Public Property Entry_date_05() As Date
        Get
            Return m_datEntry_date_05
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_05 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別６
    ''' </summary>
    Public Property Image_kind_06() As Long
        Get
            Return m_lngImage_kind_06
        End Get
        Set(ByVal Value As Long)
            ' Slot 6 onward follows the same five-property pattern, and the two-digit suffix in
            ' each name is the only thing that fixes a slot's place in the order.
            m_lngImage_kind_06 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査６
    ''' </summary>
    Public Property Position_06() As Long
        Get
            Return m_lngPosition_06
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_06 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名6
    ''' </summary>
    Public Property File_06() As String
        Get
            Return m_strFile_06
        End Get
        Set(ByVal Value As String)
            ' Duplicate names across slots are allowed, and no setter compares this value with
            ' File_01 to File_20.
            m_strFile_06 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID6
    ''' </summary>
    Public Property Shokuin_id_06() As String
        Get
            Return m_strShokuin_id_06
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_06 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日6
    ''' </summary>
    Public Property Entry_date_06() As Date
        Get
            Return m_datEntry_date_06
        End Get
        Set(ByVal Value As Date)
            ' As with every Date here, assigning Nothing stores Date.MinValue, which reads the
            ' same as a date that was never assigned.
            m_datEntry_date_06 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別７
    ''' </summary>
    Public Property Image_kind_07() As Long
        Get
            Return m_lngImage_kind_07
        End Get
        Set(ByVal Value As Long)
            ' A negative kind is accepted, so only the caller's own checks decide which values are
            ' meaningful.
            m_lngImage_kind_07 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査７
    ''' </summary>
    Public Property Position_07() As Long
        Get
            Return m_lngPosition_07
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_07 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名7
    ''' </summary>
    Public Property File_07() As String
        Get
            Return m_strFile_07
        End Get
        Set(ByVal Value As String)
            m_strFile_07 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID7
    ''' </summary>
    Public Property Shokuin_id_07() As String
        Get
            Return m_strShokuin_id_07
        End Get
        Set(ByVal Value As String)
            ' Both the staff id and the file name of a slot start as String.Empty, so an empty
            ' pair is what an untouched slot looks like.
            m_strShokuin_id_07 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日7
    ''' </summary>
    Public Property Entry_date_07() As Date
        Get
            Return m_datEntry_date_07
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_07 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別８
    ''' </summary>
    Public Property Image_kind_08() As Long
        Get
            ' Reads -99999999 until assigned, so comparing with 0 does not detect an unset slot.
            Return m_lngImage_kind_08
        End Get
        Set(ByVal Value As Long)
            m_lngImage_kind_08 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査８
    ''' </summary>
    Public Property Position_08() As Long
        Get
            Return m_lngPosition_08
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_08 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名8
    ''' </summary>
    Public Property File_08() As String
        Get
            Return m_strFile_08
        End Get
        Set(ByVal Value As String)
            ' Whitespace-only names are stored as given, because nothing here checks
            ' String.IsNullOrWhiteSpace.
            m_strFile_08 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID8
    ''' </summary>
    Public Property Shokuin_id_08() As String
        Get
            Return m_strShokuin_id_08
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_08 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日8
    ''' </summary>
    Public Property Entry_date_08() As Date
        Get
            Return m_datEntry_date_08
        End Get
        Set(ByVal Value As Date)
            ' Comparing two slot dates with = compares their ticks, so two entries made within the
            ' same second but at different ticks are unequal.
            m_datEntry_date_08 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別９
    ''' </summary>
    Public Property Image_kind_09() As Long
        Get
            Return m_lngImage_kind_09
        End Get
        Set(ByVal Value As Long)
            ' Kinds in different slots may repeat, and nothing requires each slot to hold a
            ' distinct kind.
            m_lngImage_kind_09 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査９
    ''' </summary>
    Public Property Position_09() As Long
        Get
            Return m_lngPosition_09
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_09 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名9
    ''' </summary>
    Public Property File_09() As String
        Get
            Return m_strFile_09
        End Get
        Set(ByVal Value As String)
            m_strFile_09 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID9
    ''' </summary>
    Public Property Shokuin_id_09() As String
        Get
            Return m_strShokuin_id_09
        End Get
        Set(ByVal Value As String)
            ' Accepts any string, including one with no matching staff record, because no lookup
            ' is done here.
            m_strShokuin_id_09 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日9
    ''' </summary>
    Public Property Entry_date_09() As Date
        Get
            Return m_datEntry_date_09
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_09 = Value
        End Set
    End Property
    ''' <summary>
    ''' 画像種別１０
    ''' </summary>
    Public Property Image_kind_10() As Long
        Get
            ' Slots 10 to 20 repeat the same layout. Nothing requires slots to be filled in order,
            ' so slot 10 may hold data while slot 9 is still at its initial values.
            Return m_lngImage_kind_10
        End Get
        Set(ByVal Value As Long)
            m_lngImage_kind_10 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査１０
    ''' </summary>
    Public Property Position_10() As Long
        Get
            Return m_lngPosition_10
        End Get
        Set(ByVal Value As Long)
            ' Any Long is stored, including -99999999, after which the slot reads the same as one
            ' never positioned.
            m_lngPosition_10 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名10
    ''' </summary>
    Public Property File_10() As String
        Get
            Return m_strFile_10
        End Get
        Set(ByVal Value As String)
            m_strFile_10 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID10
    ''' </summary>
    Public Property Shokuin_id_10() As String
        Get
            Return m_strShokuin_id_10
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_10 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日10
    ''' </summary>
    Public Property Entry_date_10() As Date
        Get
            Return m_datEntry_date_10
        End Get
        Set(ByVal Value As Date)
            ' A date later than Lastupdate or earlier than Create_date is accepted, because no
            ' timestamp is compared with another.
            m_datEntry_date_10 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別１１
    ''' </summary>
    Public Property Image_kind_11() As Long
        Get
            Return m_lngImage_kind_11
        End Get
        Set(ByVal Value As Long)
            m_lngImage_kind_11 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査１１
    ''' </summary>
    Public Property Position_11() As Long
        Get
            Return m_lngPosition_11
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_11 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名11
    ''' </summary>
    Public Property File_11() As String
        Get
            Return m_strFile_11
        End Get
        Set(ByVal Value As String)
            ' A name of any length is stored, with no length limit applied in this setter.
            m_strFile_11 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID11
    ''' </summary>
    Public Property Shokuin_id_11() As String
        Get
            Return m_strShokuin_id_11
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_11 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日11
    ''' </summary>
    Public Property Entry_date_11() As Date
        Get
            Return m_datEntry_date_11
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_11 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別１２
    ''' </summary>
    Public Property Image_kind_12() As Long
        Get
            Return m_lngImage_kind_12
        End Get
        Set(ByVal Value As Long)
            ' All fields are Private, so this setter is the only way code outside the class can
            ' change slot 12's kind.
            m_lngImage_kind_12 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査１２
    ''' </summary>
    Public Property Position_12() As Long
        Get
            Return m_lngPosition_12
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_12 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名12
    ''' </summary>
    Public Property File_12() As String
        Get
            Return m_strFile_12
        End Get
        Set(ByVal Value As String)
            m_strFile_12 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID12
    ''' </summary>
    Public Property Shokuin_id_12() As String
        Get
            ' Returns the same reference that was assigned, without making a copy of the string.
            Return m_strShokuin_id_12
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_12 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日12
    ''' </summary>
    Public Property Entry_date_12() As Date
        Get
            Return m_datEntry_date_12
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_12 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別１３
    ''' </summary>
    Public Property Image_kind_13() As Long
        Get
            Return m_lngImage_kind_13
        End Get
        Set(ByVal Value As Long)
            m_lngImage_kind_13 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査１３
    ''' </summary>
    Public Property Position_13() As Long
        Get
            Return m_lngPosition_13
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_13 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名13
    ''' </summary>
    Public Property File_13() As String
        Get
            Return m_strFile_13
        End Get
        Set(ByVal Value As String)
            ' Path separators are not normalized, so a name containing directories is stored as
            ' given.
            m_strFile_13 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID13
    ''' </summary>
    Public Property Shokuin_id_13() As String
        Get
            Return m_strShokuin_id_13
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_13 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日13
    ''' </summary>
    Public Property Entry_date_13() As Date
        Get
            Return m_datEntry_date_13
        End Get
        Set(ByVal Value As Date)
            ' Kind is kept, but DateTime equality compares only ticks, so a Utc value and a Local
            ' value with equal ticks compare equal with = even though they describe different
            ' instants.
            m_datEntry_date_13 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別１４
    ''' </summary>
    Public Property Image_kind_14() As Long
        Get
            Return m_lngImage_kind_14
        End Get
        Set(ByVal Value As Long)
            m_lngImage_kind_14 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査１４
    ''' </summary>
    Public Property Position_14() As Long
        Get
            Return m_lngPosition_14
        End Get
        Set(ByVal Value As Long)
            ' Position and kind of slot 14 are not cross-checked, so any pairing is accepted.
            m_lngPosition_14 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名14
    ''' </summary>
    Public Property File_14() As String
        Get
            Return m_strFile_14
        End Get
        Set(ByVal Value As String)
            m_strFile_14 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID14
    ''' </summary>
    Public Property Shokuin_id_14() As String
        Get
            Return m_strShokuin_id_14
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_14 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日14
    ''' </summary>
    Public Property Entry_date_14() As Date
        Get
            Return m_datEntry_date_14
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_14 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別１５
    ''' </summary>
    Public Property Image_kind_15() As Long
        Get
            Return m_lngImage_kind_15
        End Get
        Set(ByVal Value As Long)
            m_lngImage_kind_15 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査１５
    ''' </summary>
    Public Property Position_15() As Long
        Get
            Return m_lngPosition_15
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_15 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名15
    ''' </summary>
    Public Property File_15() As String
        Get
            Return m_strFile_15
        End Get
        Set(ByVal Value As String)
            ' There is no single reset method, so clearing slot 15 means assigning String.Empty
            ' here and the initial values to its other four properties one by one.
            m_strFile_15 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID15
    ''' </summary>
    Public Property Shokuin_id_15() As String
        Get
            Return m_strShokuin_id_15
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_15 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日15
    ''' </summary>
    Public Property Entry_date_15() As Date
        Get
            Return m_datEntry_date_15
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_15 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別１６
    ''' </summary>
    Public Property Image_kind_16() As Long
        Get
            Return m_lngImage_kind_16
        End Get
        Set(ByVal Value As Long)
            m_lngImage_kind_16 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査１６
    ''' </summary>
    Public Property Position_16() As Long
        Get
            Return m_lngPosition_16
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_16 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名16
    ''' </summary>
    Public Property File_16() As String
        Get
            Return m_strFile_16
        End Get
        Set(ByVal Value As String)
            m_strFile_16 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID16
    ''' </summary>
    Public Property Shokuin_id_16() As String
        Get
            Return m_strShokuin_id_16
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_16 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日16
    ''' </summary>
    Public Property Entry_date_16() As Date
        Get
            Return m_datEntry_date_16
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_16 = Value
        End Set
    End Property
    ''' <summary>
    ''' 画像種別１７
    ''' </summary>
    Public Property Image_kind_17() As Long
        Get
            Return m_lngImage_kind_17
        End Get
        Set(ByVal Value As Long)
            ' Reads and writes only the slot 17 kind field, and no shared state links slot 17 to
            ' any other slot.
            m_lngImage_kind_17 = Value
        End Set
    End Property
    ''' <summary>
    ''' 照査１７
    ''' </summary>
    Public Property Position_17() As Long
        Get
            Return m_lngPosition_17
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_17 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名17
    ''' </summary>
    Public Property File_17() As String
        Get
            Return m_strFile_17
        End Get
        Set(ByVal Value As String)
            m_strFile_17 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID17
    ''' </summary>
    Public Property Shokuin_id_17() As String
        Get
            Return m_strShokuin_id_17
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_17 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日17
    ''' </summary>
    Public Property Entry_date_17() As Date
        Get
            Return m_datEntry_date_17
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_17 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別１８
    ''' </summary>
    Public Property Image_kind_18() As Long
        Get
            Return m_lngImage_kind_18
        End Get
        Set(ByVal Value As Long)
            ' This setter cannot fail for any Long input, so a failed conversion can only happen
            ' in the caller before the call.
            m_lngImage_kind_18 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査１８
    ''' </summary>
    Public Property Position_18() As Long
        Get
            Return m_lngPosition_18
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_18 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名18
    ''' </summary>
    Public Property File_18() As String
        Get
            Return m_strFile_18
        End Get
        Set(ByVal Value As String)
            ' No extension or format check is made, so any text is stored as a file name.
            m_strFile_18 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID18
    ''' </summary>
    Public Property Shokuin_id_18() As String
        Get
            Return m_strShokuin_id_18
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_18 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日18
    ''' </summary>
    Public Property Entry_date_18() As Date
        Get
            Return m_datEntry_date_18
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_18 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別１９
    ''' </summary>
    Public Property Image_kind_19() As Long
        Get
            Return m_lngImage_kind_19
        End Get
        Set(ByVal Value As Long)
            m_lngImage_kind_19 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査１９
    ''' </summary>
    Public Property Position_19() As Long
        Get
            Return m_lngPosition_19
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_19 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名19
    ''' </summary>
    Public Property File_19() As String
        Get
            Return m_strFile_19
        End Get
        Set(ByVal Value As String)
            m_strFile_19 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID19
    ''' </summary>
    Public Property Shokuin_id_19() As String
        Get
            Return m_strShokuin_id_19
        End Get
        Set(ByVal Value As String)
            ' Slot 19's staff id can be set before or without its file name, because there is no
            ' required call order between properties.
            m_strShokuin_id_19 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日19
    ''' </summary>
    Public Property Entry_date_19() As Date
        Get
            Return m_datEntry_date_19
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_19 = Value
        End Set
    End Property

    ''' <summary>
    ''' 画像種別２０
    ''' </summary>
    Public Property Image_kind_20() As Long
        Get
            ' Twentieth and last numbered slot, so this class has no field for a twenty-first set
            ' of values.
            Return m_lngImage_kind_20
        End Get
        Set(ByVal Value As Long)
            m_lngImage_kind_20 = Value
        End Set
    End Property

    ''' <summary>
    ''' 照査２０
    ''' </summary>
    Public Property Position_20() As Long
        Get
            Return m_lngPosition_20
        End Get
        Set(ByVal Value As Long)
            m_lngPosition_20 = Value
        End Set
    End Property

    ''' <summary>
    ''' File名20
    ''' </summary>
    Public Property File_20() As String
        Get
            Return m_strFile_20
        End Get
        Set(ByVal Value As String)
            ' No bulk setter exists, so a caller that needs every slot filled must set each of the
            ' twenty names separately.
            m_strFile_20 = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員ID20
    ''' </summary>
    Public Property Shokuin_id_20() As String
        Get
            Return m_strShokuin_id_20
        End Get
        Set(ByVal Value As String)
            m_strShokuin_id_20 = Value
        End Set
    End Property
    ''' <summary>
    ''' 登録日20
    ''' </summary>
    Public Property Entry_date_20() As Date
        Get
            Return m_datEntry_date_20
        End Get
        Set(ByVal Value As Date)
            ' Last of the twenty slot dates. It is separate from Entry_date_3d, and setting one
            ' does not change the other.
            m_datEntry_date_20 = Value
        End Set
    End Property

    ''' <summary>
    ''' 登録日（三次元）
    ''' </summary>
    Public Property Entry_date_3d() As Date
        Get
            ' Returns Date.MinValue until assigned, and no slot setter writes it.
            Return m_datEntry_date_3d
        End Get
        Set(ByVal Value As Date)
            m_datEntry_date_3d = Value
        End Set
    End Property


    ''' <summary>
    ''' カメラカウント
    ''' </summary>
    Public Property Camera_count() As Long
        Get
            ' Neither computed from nor checked against the number of filled slots. It reads
            ' -99999999 until a caller sets it.
            Return m_lngCamera_count
        End Get
        Set(ByVal Value As Long)
            m_lngCamera_count = Value
        End Set
    End Property

    ''' <summary>
    ''' 作成日時
    ''' </summary>
    Public Property Create_date() As Date
        Get
            ' Not set at construction or on any change, so it reads Date.MinValue until a caller
            ' assigns the creation time.
            Return m_datCreate_date
        End Get
        Set(ByVal Value As Date)
            ' Setting it leaves Lastupdate unchanged, because the two timestamps are independent
            ' fields.
            m_datCreate_date = Value
        End Set
    End Property

    ''' <summary>
    ''' Not refreshed when other properties change, so callers must assign it themselves after
    ''' editing the record.
    ''' </summary>
    Public Property Lastupdate() As Date
        Get
            Return m_datLastupdate
        End Get
        Set(ByVal Value As Date)
            m_datLastupdate = Value
        End Set
    End Property

    ''' <summary>
    ''' あたいのシャローコピー
    ''' </summary>
    Private Function Clone() As Object Implements System.ICloneable.Clone
        ' Both log entries are written before MemberwiseClone runs, so the end entry does not show
        ' that the copy finished.
        Me.log4.Info("開始")
        Me.log4.Info("終了")
        ' MemberwiseClone copies every field: Long and Date values outright, String references
        ' that are immutable, and the ReadOnly log4 reference. The copy therefore logs through the
        ' same logger, and edits to either object never reach the other.
        Return Me.MemberwiseClone()
    End Function
    ''' <summary>
    ''' 型のCloneメソッド
    ''' </summary>
    Public Function CloneCopy() As TblTKeisokuGazo
        ' One CloneCopy call writes four Info entries: this pair first, then the pair inside
        ' Clone.
        Me.log4.Info("開始")
        Me.log4.Info("終了")
        ' Clone is Private, so from outside it is reachable only through an ICloneable reference,
        ' and this method is the typed route. The DirectCast succeeds because MemberwiseClone
        ' returns an object of Me's runtime type, which is always a TblTKeisokuGazo.
        Return DirectCast(Me.Clone(), TblTKeisokuGazo)
    End Function

End Class
#End Region
