''' <summary>
''' Holds one row of the T_SHAKEN table in typed private fields, exposed through read/write
''' properties plus a read-only No_plate that is composed from four of them. SelectShaken builds a
''' SELECT keyed on the current Jimusho_code and Shaken_id, limited to rows whose IS_CREATE_HISTORY
''' is 1. It then copies the first returned row into the fields through setProperty, or resets every
''' field through ClrProperty when nothing matches. GetIssueID draws the next number from the Oracle
''' sequence SEQ_T_SHAKEN and leaves every field untouched. Numeric fields start at -99999999,
''' strings at String.Empty and dates at Nothing, and ClrProperty restores exactly these values, so
''' a miss also wipes the two key fields. Callers must therefore set Jimusho_code and Shaken_id
''' again before each SelectShaken call.
''' </summary>
Public Class TblTShaken

#Region " プロパティ変数 "


    ' 事務所コード [nvarchar](2)
    Private m_strJimusho_code As String = String.Empty

    ' 車検ID [bigint](8)
    Private m_lngShaken_id As Long = -99999999

    ' 履歴作成フラグ [int](4)
    Private m_lngIs_create_history As Long = -99999999

    ' 車台No [nvarchar](10)
    Private m_strShadai_no As String = String.Empty

    ' 車台No(旧) [nvarchar](10)
    Private m_strShadai_no_original As String = String.Empty

    ' シリアル No [nvarchar](5)
    Private m_strSerial_no As String = String.Empty

    ' 型式 [nvarchar](5)
    Private m_strKatashiki As String = String.Empty

    ' 現動機型式 [nvarchar](5)
    Private m_strGendoki_katashiki As String = String.Empty

    ' 現動機型式一致 [bigint](8)
    Private m_lngGendoki_doitsu As Long = -99999999

    ' ナンバープレート支局 [nvarchar](15)
    Private m_strNo_plate_shikyoku As String = String.Empty

    ' ナンバープレート分類 [nvarchar](5)
    Private m_strNo_plate_bunrui As String = String.Empty

    ' ナンバープレートカナ [nvarchar](1)
    Private m_strNo_plate_kana As String = String.Empty

    ' ナンバープレートOO-OO [nvarchar](4)
    Private m_strNo_plate_bango As String = String.Empty

    ' アーク測定走行距離 [int](4)
    Private m_lngMileage As Long = -99999999

    ' アーク測定単位 [int](4)
    Private m_lngMileage_unit As Long = -99999999

    ' 書類記載型一致 [int](4)
    Private m_lngShorui_doitsu As Long = -99999999

    ' 型式指定番号 [nvarchar](10)
    Private m_strKatashiki_shitei_no As String = String.Empty

    ' 類別区分番号 [nvarchar](10)
    Private m_strRuibetsu_kubun_no As String = String.Empty

    ' 車名コード [nvarchar](1)
    Private m_strShamei_code As String = String.Empty

    ' 車名 [nvarchar](50)
    Private m_strShamei As String = String.Empty

    ' 検査証(種別) [nvarchar](2)
    Private m_strKensa_kind As String = String.Empty

    ' フロートドシャフト [int](4)
    Private m_lngShaft_front As Long = -99999999

    ' リアドシャフト [int](4)
    Private m_lngShaft_rear As Long = -99999999

    ' オプション事前入力計 [int](4)
    Private m_lngOption_pre_entry_total As Long = -99999999

    ' オプション事後入力計 [int](4)
    Private m_lngOption_total As Long = -99999999

    ' 計測完了日 [int](4)
    Private m_lngIs_keisoku_shinsa As Long = -99999999

    ' オプション検事前入力1 [int](4)
    Private m_lngOption_k_pre_entry_1 As Long = -99999999

    ' オプション検結果1 [nvarchar](1)
    Private m_strOption_k_result_1 As String = String.Empty

    ' オプション検担当員1 [nvarchar](6)
    Private m_strOption_k_shokuin_1 As String = String.Empty

    ' オプション検日付1 [datetime](8)
    Private m_datOption_k_date_1 As Date = Nothing

    ' オプション検通算回数1 [int](4)
    Private m_lngOption_k_tsusan_count_1 As Long = -99999999

    ' オプション検事前入力2 [int](4)
    Private m_lngOption_k_pre_entry_2 As Long = -99999999

    ' オプション検結果2 [nvarchar](1)
    Private m_strOption_k_result_2 As String = String.Empty

    ' オプション検担当員2 [nvarchar](6)
    Private m_strOption_k_shokuin_2 As String = String.Empty

    ' オプション検日付2 [datetime](8)
    Private m_datOption_k_date_2 As Date = Nothing

    ' オプション検通算回数2 [int](4)
    Private m_lngOption_k_tsusan_count_2 As Long = -99999999

    ' オプション検事前入力3 [int](4)
    Private m_lngOption_k_pre_entry_3 As Long = -99999999

    ' オプション検結果3 [nvarchar](1)
    Private m_strOption_k_result_3 As String = String.Empty

    ' オプション検担当員3 [nvarchar](6)
    Private m_strOption_k_shokuin_3 As String = String.Empty

    ' オプション検日付3 [datetime](8)
    Private m_datOption_k_date_3 As Date = Nothing

    ' オプション検通算回数3 [int](4)
    Private m_lngOption_k_tsusan_count_3 As Long = -99999999

    ' オプション検事前入力4 [int](4)
    Private m_lngOption_k_pre_entry_4 As Long = -99999999

    ' オプション検結果4 [nvarchar](1)
    Private m_strOption_k_result_4 As String = String.Empty

    ' オプション検担当員4 [nvarchar](6)
    Private m_strOption_k_shokuin_4 As String = String.Empty

    ' オプション検日付4 [datetime](8)
    Private m_datOption_k_date_4 As Date = Nothing

    ' オプション検通算回数4 [int](4)
    Private m_lngOption_k_tsusan_count_4 As Long = -99999999

    ' オプション検事前入力5 [int](4)
    Private m_lngOption_k_pre_entry_5 As Long = -99999999

    ' オプション検結果5 [nvarchar](1)
    Private m_strOption_k_result_5 As String = String.Empty

    ' オプション検担当員5 [nvarchar](6)
    Private m_strOption_k_shokuin_5 As String = String.Empty

    ' オプション検日付5 [datetime](8)
    Private m_datOption_k_date_5 As Date = Nothing

    ' オプション検通算回数5 [int](4)
    Private m_lngOption_k_tsusan_count_5 As Long = -99999999

    ' オプション検事前入力6 [int](4)
    Private m_lngOption_k_pre_entry_6 As Long = -99999999

    ' オプション検結果6 [nvarchar](1)
    Private m_strOption_k_result_6 As String = String.Empty

    ' オプション検担当員6 [nvarchar](6)
    Private m_strOption_k_shokuin_6 As String = String.Empty

    ' オプション検日付6 [datetime](8)
    Private m_datOption_k_date_6 As Date = Nothing

    ' オプション検通算回数6 [int](4)
    Private m_lngOption_k_tsusan_count_6 As Long = -99999999

    ' オプション判結果1 [nvarchar](1)
    Private m_strOption_h_result_1 As String = String.Empty

    ' オプション判担当員1 [nvarchar](6)
    Private m_strOption_h_shokuin_1 As String = String.Empty

    ' オプション判日付1 [datetime](8)
    Private m_datOption_h_date_1 As Date = Nothing

    ' オプション判通算回数1 [int](4)
    Private m_lngOption_h_tsusan_count_1 As Long = -99999999

    ' オプション判結果2 [nvarchar](1)
    Private m_strOption_h_result_2 As String = String.Empty

    ' オプション判担当員2 [nvarchar](6)
    Private m_strOption_h_shokuin_2 As String = String.Empty

    ' オプション判日付2 [datetime](8)
    Private m_datOption_h_date_2 As Date = Nothing

    ' オプション判通算回数2 [int](4)
    Private m_lngOption_h_tsusan_count_2 As Long = -99999999

    ' オプション判結果3 [nvarchar](1)
    Private m_strOption_h_result_3 As String = String.Empty

    ' オプション判担当員3 [nvarchar](6)
    Private m_strOption_h_shokuin_3 As String = String.Empty

    ' オプション判日付3 [datetime](8)
    Private m_datOption_h_date_3 As Date = Nothing

    ' オプション判通算回数3 [int](4)
    Private m_lngOption_h_tsusan_count_3 As Long = -99999999

    ' オプション判結果4 [nvarchar](1)
    Private m_strOption_h_result_4 As String = String.Empty

    ' オプション判担当員4 [nvarchar](6)
    Private m_strOption_h_shokuin_4 As String = String.Empty

    ' オプション判日付4 [datetime](8)
    Private m_datOption_h_date_4 As Date = Nothing

    ' オプション判通算回数4 [int](4)
    Private m_lngOption_h_tsusan_count_4 As Long = -99999999

    ' オプション判結果5 [nvarchar](1)
    Private m_strOption_h_result_5 As String = String.Empty

    ' オプション判担当員5 [nvarchar](6)
    Private m_strOption_h_shokuin_5 As String = String.Empty

    ' オプション判日付5 [datetime](8)
    Private m_datOption_h_date_5 As Date = Nothing

    ' オプション判通算回数5 [int](4)
    Private m_lngOption_h_tsusan_count_5 As Long = -99999999

    ' オプション判結果6 [nvarchar](1)
    Private m_strOption_h_result_6 As String = String.Empty

    ' オプション判担当員6 [nvarchar](6)
    Private m_strOption_h_shokuin_6 As String = String.Empty

    ' オプション判日付6 [datetime](8)
    Private m_datOption_h_date_6 As Date = Nothing

    ' オプション判通算回数6 [int](4)
    Private m_lngOption_h_tsusan_count_6 As Long = -99999999

    ' 加納金額 [int](4)
    Private m_lngKagono_kingaku As Long = -99999999

    ' 更新AP [int](4)
    Private m_lngUpdate_ap As Long = -99999999

    ' 更新職位 [int](4)
    Private m_lngUpdate_position As Long = -99999999

    ' 更新理由 [nvarchar](50)
    Private m_strUpdate_reason As String = String.Empty

    ' 更新職員ID [nvarchar](6)
    Private m_strUpdate_shokuin_id As String = String.Empty

    ' 更新通算回数 [int](4)
    Private m_lngUpdate_tsusan_count As Long = -99999999

    ' 起算日 [datetime](8)
    Private m_datKisanbi As Date = Nothing

    ' データ作成年月日 [datetime](8)
    Private m_datCreate_date As Date = Nothing

    ' 最終更新年月日 [datetime](8)
    Private m_datLastupdate As Date = Nothing

    ' 車台No打刻1 [nvarchar](22)
    Private m_strShadai_no_dakoku_1 As String = String.Empty

    ' 車台No打刻2 [nvarchar](22)
    Private m_strShadai_no_dakoku_2 As String = String.Empty

    ' 型式漢字 [nvarchar](20)
    Private m_strKatashiki_kanji As String = String.Empty

    ' 現動機型式打刻1 [nvarchar](33)
    Private m_strGendoki_katashiki_dakoku_1 As String = String.Empty

    ' 現動機型式打刻2 [nvarchar](33)
    Private m_strGendoki_katashiki_dakoku_2 As String = String.Empty

    ' 車台No一致フラグ [bigint](8)
    Private m_lngShadai_no_doitsu As Long = -99999999

    ' 特段種別 [int](2)
    Private m_tokudane_shubetsu As Long = -99999999

#End Region


    ' ログ 
    Private ReadOnly log4 As log4net.ILog =
              log4net.LogManager.GetLogger( _
              System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)


#Region " プロパティアクセサー "

    '-------------------------------------------------------------
    '　事務所コード [nvarchar](2)
    '-------------------------------------------------------------
    Public Property Jimusho_code() As String
        Get
            ' Returns the office code that SelectShaken uses as its first key. It is String.Empty
            ' on a new instance and after ClrProperty. After a successful load it holds whatever
            ' setProperty read from the JIMUSHO_CODE column of the matched row.
            Return m_strJimusho_code
        End Get
        Set(ByVal Value As String)
            ' Stores Value unchanged. SelectShaken reads the backing field directly when it builds
            ' its WHERE clause, so this must be assigned before that call. A call that finds no
            ' row puts String.Empty back here, which means a retry needs the code set again.
            m_strJimusho_code = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　車検ID [bigint](8)
    '-------------------------------------------------------------
    Public Property Shaken_id() As Long
        Get
            ' Returns the second key of SelectShaken. A value of -99999999 means the id was never
            ' set or was reset by ClrProperty. Querying in that state writes "SHAKEN_ID =
            ' -99999999" into the statement, and that value is matched like any other number.
            Return m_lngShaken_id
        End Get
        Set(ByVal Value As Long)
            ' Stores Value as given. GetIssueID returns a new sequence number but never writes it
            ' here, so a caller that wants a freshly issued id on this instance assigns the result
            ' through this setter.
            m_lngShaken_id = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　履歴作成フラグ [int](4)
    '-------------------------------------------------------------
    Public Property Is_create_history() As Long
        Get
            ' Returns the history flag held in memory. SelectShaken filters on the literal 1
            ' rather than on this field, so a value set here before a query has no effect on which
            ' row is found. After a successful load it reflects the IS_CREATE_HISTORY column of a
            ' row that met that filter.
            Return m_lngIs_create_history
        End Get
        Set(ByVal Value As Long)
            ' Stores Value only in memory. The next SelectShaken replaces it, either from the
            ' loaded row or with -99999999 on a miss.
            m_lngIs_create_history = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　車台No [nvarchar](10)
    '-------------------------------------------------------------
    Public Property Shadai_no() As String
        Get
            ' Returns the current SHADAI_NO text. It is kept apart from Shadai_no_original and
            ' from the two Shadai_no_dakoku fields, and no method here compares them or derives
            ' one from another.
            Return m_strShadai_no
        End Get
        Set(ByVal Value As String)
            ' Stores Value as given. Besides this setter, only setProperty, from SHADAI_NO, and
            ' ClrProperty, to String.Empty, change the field.
            m_strShadai_no = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　車台No(旧) [nvarchar](10)
    '-------------------------------------------------------------
    Public Property Shadai_no_original() As String
        Get
            ' Returns the value loaded from SHADAI_NO_ORIGINAL. It is filled by its own assignment
            ' in setProperty, independently of Shadai_no, so the two can differ or both be
            ' String.Empty.
            Return m_strShadai_no_original
        End Get
        Set(ByVal Value As String)
            m_strShadai_no_original = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　シリアル No [nvarchar](5)
    '-------------------------------------------------------------
    Public Property Serial_no() As String
        Get
            ' Returns the SERIAL_NO text of the loaded row, or String.Empty when the instance is
            ' new or has been cleared.
            Return m_strSerial_no
        End Get
        Set(ByVal Value As String)
            m_strSerial_no = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　型式 [nvarchar](5)
    '-------------------------------------------------------------
    Public Property Katashiki() As String
        Get
            ' Returns the KATASHIKI text. Katashiki_kanji and Katashiki_shitei_no are separate
            ' fields loaded from their own columns, and nothing here keeps the three consistent
            ' when one is set by hand.
            Return m_strKatashiki
        End Get
        Set(ByVal Value As String)
            m_strKatashiki = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　現動機型式 [nvarchar](5)
    '-------------------------------------------------------------
    Public Property Gendoki_katashiki() As String
        Get
            ' Returns the GENDOKI_KATASHIKI text. Gendoki_doitsu and the two
            ' Gendoki_katashiki_dakoku fields sit beside it, but each is loaded and cleared on its
            ' own.
            Return m_strGendoki_katashiki
        End Get
        Set(ByVal Value As String)
            m_strGendoki_katashiki = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　現動機型式一致 [bigint](8)
    '-------------------------------------------------------------
    Public Property Gendoki_doitsu() As Long
        Get
            ' Returns a Long read from GENDOKI_DOITSU through the Long conversion. The start and
            ' reset value -99999999 lies outside the range an [int]-sized flag normally carries,
            ' so a caller can tell an unloaded instance from any loaded value.
            Return m_lngGendoki_doitsu
        End Get
        Set(ByVal Value As Long)
            m_lngGendoki_doitsu = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　ナンバープレート支局 [nvarchar](15)
    '-------------------------------------------------------------
    Public Property No_plate_shikyoku() As String
        Get
            ' Returns the first of the four parts that No_plate joins. It is String.Empty until
            ' loaded, and No_plate still emits the space that follows it in that case.
            Return m_strNo_plate_shikyoku
        End Get
        Set(ByVal Value As String)
            ' Any change here shows up at once in No_plate, because that property concatenates the
            ' four fields on every read instead of caching a result.
            m_strNo_plate_shikyoku = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　ナンバープレート分類 [nvarchar](5)
    '-------------------------------------------------------------
    Public Property No_plate_bunrui() As String
        Get
            ' Returns the second No_plate part, loaded from NO_PLATE_BUNRUI.
            Return m_strNo_plate_bunrui
        End Get
        Set(ByVal Value As String)
            m_strNo_plate_bunrui = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　ナンバープレートカナ [nvarchar](1)
    '-------------------------------------------------------------
    Public Property No_plate_kana() As String
        Get
            ' Returns the third No_plate part, loaded from NO_PLATE_KANA.
            Return m_strNo_plate_kana
        End Get
        Set(ByVal Value As String)
            m_strNo_plate_kana = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　ナンバープレートOO-OO [nvarchar](4)
    '-------------------------------------------------------------
    Public Property No_plate_bango() As String
        Get
            ' Returns the last No_plate part, loaded from NO_PLATE_BANGO. No space is appended
            ' after it.
            Return m_strNo_plate_bango
        End Get
        Set(ByVal Value As String)
            m_strNo_plate_bango = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　アーク測定走行距離 [int](4)
    '-------------------------------------------------------------
    Public Property Mileage() As Long
        Get
            ' Returns the MILEAGE number as a Long. Its unit is held separately in Mileage_unit,
            ' and nothing here converts between units, so any reader of this value has to consult
            ' that field as well.
            Return m_lngMileage
        End Get
        Set(ByVal Value As Long)
            m_lngMileage = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　アーク測定単位 [int](4)
    '-------------------------------------------------------------
    Public Property Mileage_unit() As Long
        Get
            ' Returns the MILEAGE_UNIT value. It is -99999999 until a row is loaded, so a caller
            ' that compares it against known unit codes also sees this sentinel for an empty
            ' instance.
            Return m_lngMileage_unit
        End Get
        Set(ByVal Value As Long)
            m_lngMileage_unit = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　書類記載型一致 [int](4)
    '-------------------------------------------------------------
    Public Property Shorui_doitsu() As Long
        Get
            ' Returns the Long loaded from SHORUI_DOITSU, or -99999999 before loading or after
            ' clearing.
            Return m_lngShorui_doitsu
        End Get
        Set(ByVal Value As Long)
            m_lngShorui_doitsu = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　型式指定番号 [nvarchar](10)
    '-------------------------------------------------------------
    Public Property Katashiki_shitei_no() As String
        Get
            ' Returns the KATASHIKI_SHITEI_NO text. It is loaded independently of
            ' Ruibetsu_kubun_no, and neither is derived from Katashiki.
            Return m_strKatashiki_shitei_no
        End Get
        Set(ByVal Value As String)
            m_strKatashiki_shitei_no = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　類別区分番号 [nvarchar](10)
    '-------------------------------------------------------------
    Public Property Ruibetsu_kubun_no() As String
        Get
            ' Returns the RUIBETSU_KUBUN_NO text, or String.Empty on an empty instance.
            Return m_strRuibetsu_kubun_no
        End Get
        Set(ByVal Value As String)
            m_strRuibetsu_kubun_no = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　車名コード [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Shamei_code() As String
        Get
            ' Returns SHAMEI_CODE. Setting the code does not change Shamei, because the two are
            ' plain fields with no lookup between them.
            Return m_strShamei_code
        End Get
        Set(ByVal Value As String)
            m_strShamei_code = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　車名 [nvarchar](50)
    '-------------------------------------------------------------
    Public Property Shamei() As String
        Get
            ' Returns SHAMEI, which setProperty loads from its own column regardless of
            ' Shamei_code.
            Return m_strShamei
        End Get
        Set(ByVal Value As String)
            m_strShamei = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　検査証(種別) [nvarchar](2)
    '-------------------------------------------------------------
    Public Property Kensa_kind() As String
        Get
            ' Returns the KENSA_KIND text, or String.Empty before a load.
            Return m_strKensa_kind
        End Get
        Set(ByVal Value As String)
            m_strKensa_kind = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　フロートドシャフト [int](4)
    '-------------------------------------------------------------
    Public Property Shaft_front() As Long
        Get
            ' Returns SHAFT_FRONT as a Long. It pairs with Shaft_rear, and both start and reset at
            ' -99999999.
            Return m_lngShaft_front
        End Get
        Set(ByVal Value As Long)
            m_lngShaft_front = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　リアドシャフト [int](4)
    '-------------------------------------------------------------
    Public Property Shaft_rear() As Long
        Get
            ' Returns SHAFT_REAR as a Long, loaded by a separate assignment from Shaft_front.
            Return m_lngShaft_rear
        End Get
        Set(ByVal Value As Long)
            m_lngShaft_rear = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション事前入力計 [int](4)
    '-------------------------------------------------------------
    Public Property Option_pre_entry_total() As Long
        Get
            ' Returns the stored OPTION_PRE_ENTRY_TOTAL. No method here sums Option_k_pre_entry_1
            ' through _6 into it, so changing one slot leaves this total as it was until it is set
            ' or reloaded.
            Return m_lngOption_pre_entry_total
        End Get
        Set(ByVal Value As Long)
            m_lngOption_pre_entry_total = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション事後入力計 [int](4)
    '-------------------------------------------------------------
    Public Property Option_total() As Long
        Get
            ' Returns OPTION_TOTAL as stored. Like the pre-entry total, it is not recomputed from
            ' the six result slots.
            Return m_lngOption_total
        End Get
        Set(ByVal Value As Long)
            m_lngOption_total = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　計測完了日 [int](4)
    '-------------------------------------------------------------
    Public Property Is_keisoku_shinsa() As Long
        Get
            ' Returns IS_KEISOKU_SHINSA, which is held and loaded as a Long through the Long
            ' conversion, not as a Date.
            Return m_lngIs_keisoku_shinsa
        End Get
        Set(ByVal Value As Long)
            m_lngIs_keisoku_shinsa = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検事前入力1 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_pre_entry_1() As Long
        Get
            ' Slot 1 of the six numbered option groups with the _k_ infix. Each of these slots has
            ' five fields: pre_entry, result, shokuin, date and tsusan_count. The _h_ slots
            ' further down have the same fields except pre_entry. This getter returns
            ' OPTION_K_PRE_ENTRY_1 or -99999999.
            Return m_lngOption_k_pre_entry_1
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_pre_entry_1 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検結果1 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_k_result_1() As String
        Get
            ' Returns the slot 1 result text from OPTION_K_RESULT_1, or String.Empty when nothing
            ' is loaded.
            Return m_strOption_k_result_1
        End Get
        Set(ByVal Value As String)
            m_strOption_k_result_1 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検担当員1 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_k_shokuin_1() As String
        Get
            ' Returns the slot 1 staff text from OPTION_K_SHOKUIN_1.
            Return m_strOption_k_shokuin_1
        End Get
        Set(ByVal Value As String)
            m_strOption_k_shokuin_1 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検日付1 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_k_date_1() As Date
        Get
            ' Returns the slot 1 date. A new or cleared instance holds Nothing, which for a Date
            ' is the type's default value (DateTime.MinValue), so comparing with Nothing detects
            ' that state.
            Return m_datOption_k_date_1
        End Get
        Set(ByVal Value As Date)
            m_datOption_k_date_1 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検通算回数1 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_tsusan_count_1() As Long
        Get
            ' Returns the slot 1 count from OPTION_K_TSUSAN_COUNT_1, or -99999999 before loading.
            Return m_lngOption_k_tsusan_count_1
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_tsusan_count_1 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検事前入力2 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_pre_entry_2() As Long
        Get
            ' Slot 2 of the _k_ group, laid out like slot 1. It returns OPTION_K_PRE_ENTRY_2 or
            ' the sentinel -99999999.
            Return m_lngOption_k_pre_entry_2
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_pre_entry_2 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検結果2 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_k_result_2() As String
        Get
            ' Returns the slot 2 result text, which is cleared to String.Empty by ClrProperty.
            Return m_strOption_k_result_2
        End Get
        Set(ByVal Value As String)
            m_strOption_k_result_2 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検担当員2 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_k_shokuin_2() As String
        Get
            Return m_strOption_k_shokuin_2
        End Get
        Set(ByVal Value As String)
            m_strOption_k_shokuin_2 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検日付2 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_k_date_2() As Date
        Get
            ' Returns the slot 2 date, which is Nothing until loaded.
            Return m_datOption_k_date_2
        End Get
        Set(ByVal Value As Date)
            m_datOption_k_date_2 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検通算回数2 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_tsusan_count_2() As Long
        Get
            ' Returns the slot 2 count, loaded with the Long conversion.
            Return m_lngOption_k_tsusan_count_2
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_tsusan_count_2 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検事前入力3 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_pre_entry_3() As Long
        Get
            ' Slot 3 of the _k_ group, laid out like slot 1. It returns OPTION_K_PRE_ENTRY_3 or
            ' -99999999.
            Return m_lngOption_k_pre_entry_3
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_pre_entry_3 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検結果3 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_k_result_3() As String
        Get
            Return m_strOption_k_result_3
        End Get
        Set(ByVal Value As String)
            m_strOption_k_result_3 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検担当員3 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_k_shokuin_3() As String
        Get
            ' Returns the slot 3 staff text from OPTION_K_SHOKUIN_3.
            Return m_strOption_k_shokuin_3
        End Get
        Set(ByVal Value As String)
            m_strOption_k_shokuin_3 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検日付3 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_k_date_3() As Date
        Get
            ' Returns the slot 3 date. The slot 3 fields are read from their own columns, so the
            ' slots never share values.
            Return m_datOption_k_date_3
        End Get
        Set(ByVal Value As Date)
            m_datOption_k_date_3 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検通算回数3 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_tsusan_count_3() As Long
        Get
            Return m_lngOption_k_tsusan_count_3
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_tsusan_count_3 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検事前入力4 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_pre_entry_4() As Long
        Get
            ' Slot 4 of the _k_ group, laid out like slot 1. It returns OPTION_K_PRE_ENTRY_4 or
            ' -99999999.
            Return m_lngOption_k_pre_entry_4
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_pre_entry_4 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検結果4 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_k_result_4() As String
        Get
            Return m_strOption_k_result_4
        End Get
        Set(ByVal Value As String)
            m_strOption_k_result_4 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検担当員4 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_k_shokuin_4() As String
        Get
            Return m_strOption_k_shokuin_4
        End Get
        Set(ByVal Value As String)
            m_strOption_k_shokuin_4 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検日付4 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_k_date_4() As Date
        Get
            ' Returns the slot 4 date, which is Nothing on an empty instance.
            Return m_datOption_k_date_4
        End Get
        Set(ByVal Value As Date)
            m_datOption_k_date_4 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検通算回数4 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_tsusan_count_4() As Long
        Get
            Return m_lngOption_k_tsusan_count_4
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_tsusan_count_4 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検事前入力5 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_pre_entry_5() As Long
        Get
            ' Slot 5 of the _k_ group, laid out like slot 1. It returns OPTION_K_PRE_ENTRY_5 or
            ' -99999999.
            Return m_lngOption_k_pre_entry_5
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_pre_entry_5 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検結果5 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_k_result_5() As String
        Get
            Return m_strOption_k_result_5
        End Get
        Set(ByVal Value As String)
            m_strOption_k_result_5 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検担当員5 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_k_shokuin_5() As String
        Get
            Return m_strOption_k_shokuin_5
        End Get
        Set(ByVal Value As String)
            m_strOption_k_shokuin_5 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検日付5 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_k_date_5() As Date
        Get
            ' Returns the slot 5 date, which is Nothing on an empty instance.
            Return m_datOption_k_date_5
        End Get
        Set(ByVal Value As Date)
            m_datOption_k_date_5 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検通算回数5 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_tsusan_count_5() As Long
        Get
            Return m_lngOption_k_tsusan_count_5
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_tsusan_count_5 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検事前入力6 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_pre_entry_6() As Long
        Get
            ' Slot 6, the last slot of the _k_ group. It returns OPTION_K_PRE_ENTRY_6 or
            ' -99999999. Adding a seventh slot would need a field, a property, a ClrProperty line
            ' and a setProperty line, plus a matching column, because setProperty reads every
            ' column by name.
            Return m_lngOption_k_pre_entry_6
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_pre_entry_6 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検結果6 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_k_result_6() As String
        Get
            Return m_strOption_k_result_6
        End Get
        Set(ByVal Value As String)
            m_strOption_k_result_6 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検担当員6 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_k_shokuin_6() As String
        Get
            Return m_strOption_k_shokuin_6
        End Get
        Set(ByVal Value As String)
            m_strOption_k_shokuin_6 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検日付6 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_k_date_6() As Date
        Get
            ' Returns the slot 6 date of the _k_ group.
            Return m_datOption_k_date_6
        End Get
        Set(ByVal Value As Date)
            m_datOption_k_date_6 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション検通算回数6 [int](4)
    '-------------------------------------------------------------
    Public Property Option_k_tsusan_count_6() As Long
        Get
            ' Returns the slot 6 count of the _k_ group, the last field of that group.
            Return m_lngOption_k_tsusan_count_6
        End Get
        Set(ByVal Value As Long)
            m_lngOption_k_tsusan_count_6 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判結果1 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_h_result_1() As String
        Get
            ' Slot 1 of the six _h_ groups. These slots have result, shokuin, date and
            ' tsusan_count but no pre_entry, and nothing here links a _h_ slot to the _k_ slot
            ' with the same number. This getter returns OPTION_H_RESULT_1 or String.Empty.
            Return m_strOption_h_result_1
        End Get
        Set(ByVal Value As String)
            m_strOption_h_result_1 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判担当員1 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_h_shokuin_1() As String
        Get
            ' Returns the slot 1 staff text of the _h_ group.
            Return m_strOption_h_shokuin_1
        End Get
        Set(ByVal Value As String)
            m_strOption_h_shokuin_1 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判日付1 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_h_date_1() As Date
        Get
            ' Returns the slot 1 date of the _h_ group, which is Nothing until loaded.
            Return m_datOption_h_date_1
        End Get
        Set(ByVal Value As Date)
            m_datOption_h_date_1 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判通算回数1 [int](4)
    '-------------------------------------------------------------
    Public Property Option_h_tsusan_count_1() As Long
        Get
            ' Returns the slot 1 count of the _h_ group, or -99999999.
            Return m_lngOption_h_tsusan_count_1
        End Get
        Set(ByVal Value As Long)
            m_lngOption_h_tsusan_count_1 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判結果2 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_h_result_2() As String
        Get
            ' Slot 2 of the _h_ group, laid out like _h_ slot 1. It returns OPTION_H_RESULT_2.
            Return m_strOption_h_result_2
        End Get
        Set(ByVal Value As String)
            m_strOption_h_result_2 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判担当員2 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_h_shokuin_2() As String
        Get
            Return m_strOption_h_shokuin_2
        End Get
        Set(ByVal Value As String)
            m_strOption_h_shokuin_2 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判日付2 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_h_date_2() As Date
        Get
            ' Returns the slot 2 date of the _h_ group.
            Return m_datOption_h_date_2
        End Get
        Set(ByVal Value As Date)
            m_datOption_h_date_2 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判通算回数2 [int](4)
    '-------------------------------------------------------------
    Public Property Option_h_tsusan_count_2() As Long
        Get
            Return m_lngOption_h_tsusan_count_2
        End Get
        Set(ByVal Value As Long)
            m_lngOption_h_tsusan_count_2 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判結果3 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_h_result_3() As String
        Get
            ' Slot 3 of the _h_ group, laid out like _h_ slot 1. It returns OPTION_H_RESULT_3.
            Return m_strOption_h_result_3
        End Get
        Set(ByVal Value As String)
            m_strOption_h_result_3 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判担当員3 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_h_shokuin_3() As String
        Get
            Return m_strOption_h_shokuin_3
        End Get
        Set(ByVal Value As String)
            m_strOption_h_shokuin_3 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判日付3 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_h_date_3() As Date
        Get
            ' Returns the slot 3 date of the _h_ group.
            Return m_datOption_h_date_3
        End Get
        Set(ByVal Value As Date)
            m_datOption_h_date_3 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判通算回数3 [int](4)
    '-------------------------------------------------------------
    Public Property Option_h_tsusan_count_3() As Long
        Get
            Return m_lngOption_h_tsusan_count_3
        End Get
        Set(ByVal Value As Long)
            m_lngOption_h_tsusan_count_3 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判結果4 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_h_result_4() As String
        Get
            ' Slot 4 of the _h_ group, laid out like _h_ slot 1. It returns OPTION_H_RESULT_4.
            Return m_strOption_h_result_4
        End Get
        Set(ByVal Value As String)
            m_strOption_h_result_4 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判担当員4 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_h_shokuin_4() As String
        Get
            Return m_strOption_h_shokuin_4
        End Get
        Set(ByVal Value As String)
            m_strOption_h_shokuin_4 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判日付4 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_h_date_4() As Date
        Get
            ' Returns the slot 4 date of the _h_ group.
            Return m_datOption_h_date_4
        End Get
        Set(ByVal Value As Date)
            m_datOption_h_date_4 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判通算回数4 [int](4)
    '-------------------------------------------------------------
    Public Property Option_h_tsusan_count_4() As Long
        Get
            Return m_lngOption_h_tsusan_count_4
        End Get
        Set(ByVal Value As Long)
            m_lngOption_h_tsusan_count_4 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判結果5 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_h_result_5() As String
        Get
            ' Slot 5 of the _h_ group, laid out like _h_ slot 1. It returns OPTION_H_RESULT_5.
            Return m_strOption_h_result_5
        End Get
        Set(ByVal Value As String)
            m_strOption_h_result_5 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判担当員5 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_h_shokuin_5() As String
        Get
            Return m_strOption_h_shokuin_5
        End Get
        Set(ByVal Value As String)
            m_strOption_h_shokuin_5 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判日付5 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_h_date_5() As Date
        Get
            ' Returns the slot 5 date of the _h_ group.
            Return m_datOption_h_date_5
        End Get
        Set(ByVal Value As Date)
            m_datOption_h_date_5 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判通算回数5 [int](4)
    '-------------------------------------------------------------
    Public Property Option_h_tsusan_count_5() As Long
        Get
            Return m_lngOption_h_tsusan_count_5
        End Get
        Set(ByVal Value As Long)
            m_lngOption_h_tsusan_count_5 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判結果6 [nvarchar](1)
    '-------------------------------------------------------------
    Public Property Option_h_result_6() As String
        Get
            ' Slot 6, the last slot of the _h_ group. It returns OPTION_H_RESULT_6 or
            ' String.Empty.
            Return m_strOption_h_result_6
        End Get
        Set(ByVal Value As String)
            m_strOption_h_result_6 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判担当員6 [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Option_h_shokuin_6() As String
        Get
            Return m_strOption_h_shokuin_6
        End Get
        Set(ByVal Value As String)
            m_strOption_h_shokuin_6 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判日付6 [datetime](8)
    '-------------------------------------------------------------
    Public Property Option_h_date_6() As Date
        Get
            ' Returns the slot 6 date of the _h_ group.
            Return m_datOption_h_date_6
        End Get
        Set(ByVal Value As Date)
            m_datOption_h_date_6 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　オプション判通算回数6 [int](4)
    '-------------------------------------------------------------
    Public Property Option_h_tsusan_count_6() As Long
        Get
            ' Returns the slot 6 count of the _h_ group, the last option field before the amount
            ' and update fields.
            Return m_lngOption_h_tsusan_count_6
        End Get
        Set(ByVal Value As Long)
            m_lngOption_h_tsusan_count_6 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　加納金額 [int](4)
    '-------------------------------------------------------------
    Public Property Kagono_kingaku() As Long
        Get
            ' Returns KAGONO_KINGAKU as a Long. The sentinel -99999999 is a negative number, so
            ' code that adds amounts has to exclude an unloaded value first.
            Return m_lngKagono_kingaku
        End Get
        Set(ByVal Value As Long)
            m_lngKagono_kingaku = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　更新AP [int](4)
    '-------------------------------------------------------------
    Public Property Update_ap() As Long
        Get
            ' Returns UPDATE_AP as loaded. The methods shown here only read this and the other
            ' Update_ fields from the row and reset them; none of them fills them in.
            Return m_lngUpdate_ap
        End Get
        Set(ByVal Value As Long)
            m_lngUpdate_ap = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　更新職位 [int](4)
    '-------------------------------------------------------------
    Public Property Update_position() As Long
        Get
            ' Returns UPDATE_POSITION, or -99999999 when nothing is loaded.
            Return m_lngUpdate_position
        End Get
        Set(ByVal Value As Long)
            m_lngUpdate_position = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　更新理由 [nvarchar](50)
    '-------------------------------------------------------------
    Public Property Update_reason() As String
        Get
            ' Returns the UPDATE_REASON text, or String.Empty.
            Return m_strUpdate_reason
        End Get
        Set(ByVal Value As String)
            m_strUpdate_reason = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　更新職員ID [nvarchar](6)
    '-------------------------------------------------------------
    Public Property Update_shokuin_id() As String
        Get
            ' Returns the UPDATE_SHOKUIN_ID text, or String.Empty.
            Return m_strUpdate_shokuin_id
        End Get
        Set(ByVal Value As String)
            m_strUpdate_shokuin_id = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　更新通算回数 [int](4)
    '-------------------------------------------------------------
    Public Property Update_tsusan_count() As Long
        Get
            ' Returns UPDATE_TSUSAN_COUNT as a Long, or -99999999.
            Return m_lngUpdate_tsusan_count
        End Get
        Set(ByVal Value As Long)
            m_lngUpdate_tsusan_count = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　起算日 [datetime](8)
    '-------------------------------------------------------------
    Public Property Kisanbi() As Date
        Get
            ' Returns the KISANBI date, or Nothing before loading or after clearing.
            Return m_datKisanbi
        End Get
        Set(ByVal Value As Date)
            m_datKisanbi = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　データ作成年月日 [datetime](8)
    '-------------------------------------------------------------
    Public Property Create_date() As Date
        Get
            ' Returns CREATE_DATE as loaded. No method here sets it to the current time, so it
            ' only changes through this setter, setProperty or ClrProperty.
            Return m_datCreate_date
        End Get
        Set(ByVal Value As Date)
            m_datCreate_date = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　最終更新年月日 [datetime](8)
    '-------------------------------------------------------------
    Public Property Lastupdate() As Date
        Get
            ' Returns LASTUPDATE as loaded. Like Create_date, it is not stamped by any method
            ' shown.
            Return m_datLastupdate
        End Get
        Set(ByVal Value As Date)
            m_datLastupdate = Value
        End Set
    End Property

    '-----------------------------------------------------------------------
    '　ナンバープレート [nvarchar](31)
    '-----------------------------------------------------------------------
    Public ReadOnly Property No_plate() As String
        Get
            ' Computed on every read by joining the four plate fields with single spaces, in the
            ' order shikyoku, bunrui, kana, bango. For parts "A", "500", "B" and "1234" the result
            ' is "A 500 B 1234". Empty parts still keep their separators, so on a cleared instance
            ' the result is three spaces rather than String.Empty, and callers testing for "no
            ' plate" cannot compare with String.Empty.
            Return m_strNo_plate_shikyoku & " " & m_strNo_plate_bunrui & " " _
                   & m_strNo_plate_kana & " " & m_strNo_plate_bango
        End Get
    End Property

    '-------------------------------------------------------------
    '　車台No打刻1 [nvarchar](22)
    '-------------------------------------------------------------
    Public Property Shadai_no_dakoku_1() As String
        Get
            ' Returns SHADAI_NO_DAKOKU_1, which is kept separate from Shadai_no and from the
            ' second dakoku field.
            Return m_strShadai_no_dakoku_1
        End Get
        Set(ByVal Value As String)
            m_strShadai_no_dakoku_1 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　車台No打刻2 [nvarchar](22)
    '-------------------------------------------------------------
    Public Property Shadai_no_dakoku_2() As String
        Get
            ' Returns SHADAI_NO_DAKOKU_2, loaded by its own assignment.
            Return m_strShadai_no_dakoku_2
        End Get
        Set(ByVal Value As String)
            m_strShadai_no_dakoku_2 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　型式漢字 [nvarchar](20)
    '-------------------------------------------------------------
    Public Property Katashiki_kanji() As String
        Get
            ' Returns KATASHIKI_KANJI. It is not derived from Katashiki.
            Return m_strKatashiki_kanji
        End Get
        Set(ByVal Value As String)
            m_strKatashiki_kanji = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　現動機型式打刻1 [nvarchar](33)
    '-------------------------------------------------------------
    Public Property Gendoki_katashiki_dakoku_1() As String
        Get
            ' Returns GENDOKI_KATASHIKI_DAKOKU_1.
            Return m_strGendoki_katashiki_dakoku_1
        End Get
        Set(ByVal Value As String)
            m_strGendoki_katashiki_dakoku_1 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　現動機型式打刻2 [nvarchar](33)
    '-------------------------------------------------------------
    Public Property Gendoki_katashiki_dakoku_2() As String
        Get
            ' Returns GENDOKI_KATASHIKI_DAKOKU_2, the second of the pair.
            Return m_strGendoki_katashiki_dakoku_2
        End Get
        Set(ByVal Value As String)
            m_strGendoki_katashiki_dakoku_2 = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　車台No一致フラグ [bigint](8)
    '-------------------------------------------------------------
    Public Property Shadai_no_doitsu() As Long
        Get
            ' Returns the Long read from SHADAI_NO_DOITSU, or -99999999 when unloaded.
            Return m_lngShadai_no_doitsu
        End Get
        Set(ByVal Value As Long)
            m_lngShadai_no_doitsu = Value
        End Set
    End Property

    '-------------------------------------------------------------
    '　特段種別　[int](2)
    '-------------------------------------------------------------
    Public Property Tokudane_shubetsu() As Long
        Get
            ' Returns m_tokudane_shubetsu. setProperty fills this field from a column named
            ' TOKUDANE_KIND, not from one named after the property, so renaming either side
            ' requires keeping that setProperty line in step.
            Return m_tokudane_shubetsu
        End Get
        Set(ByVal Value As Long)
            m_tokudane_shubetsu = Value
        End Set
    End Property

#End Region

    '-------------------------------------------------------------------------------
    '   車検テーブルから１行取得
    '-------------------------------------------------------------------------------
    Public Function SelectShaken(ByRef typDba As DBAccess) As Long

        ' Looks up the T_SHAKEN row for the current Jimusho_code and Shaken_id with
        ' IS_CREATE_HISTORY equal to 1, loads it into this instance and returns how many rows
        ' matched. A return of 0 means every field, keys included, has been reset. A return of 1
        ' or more means the first row was copied in. If several rows match, the rest are ignored,
        ' and because the query has no ORDER BY, which row comes first is decided by the database.
        Try
            ' The start and end Info entries bracket each call in the log. The end entry is also
            ' written on the exception path below, so each start has a matching end.
            log4.Info("開始")

            ' The null check sits inside the Try, so the ArgumentNullException it raises is logged
            ' as Fatal by the Catch below before it reaches the caller.
            If typDba Is Nothing Then
                Throw New ArgumentNullException()
            End If

            ' The statement is built as one text string and handed to ExecRTbl as it is. Each
            ' fragment starts with a space so the pieces do not run together.
            Dim sbSELECT As New Text.StringBuilder()

            sbSELECT.Append(" SELECT")
            sbSELECT.Append("  *")
            sbSELECT.Append(" FROM")
            sbSELECT.Append("  T_SHAKEN")
            ' "1 = 1" lets every following condition begin with AND, so conditions can be added or
            ' removed without changing the line that holds WHERE.
            sbSELECT.Append(" WHERE 1 = 1")
            ' The string key goes through Utility.AddSQuot before being placed in the text, while
            ' the numeric key on the next line is concatenated bare. This is the current value of
            ' the field, so it must be set before this call.
            sbSELECT.Append("  AND JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
            ' The Long is turned into its decimal text by concatenation. For Shaken_id 12345 the
            ' fragment reads "AND SHAKEN_ID = 12345", and on an unset instance it reads "AND
            ' SHAKEN_ID = -99999999".
            sbSELECT.Append("  AND SHAKEN_ID = " & m_lngShaken_id)
            ' Concatenating 1L produces the text "1". The history flag property is not consulted,
            ' so only rows flagged 1 can ever be returned here.
            sbSELECT.Append("  AND IS_CREATE_HISTORY = " & 1L)
            ' SELECT * returns every column of T_SHAKEN. setProperty reads around a hundred of
            ' them by name, so a column removed from the table makes the load fail even though
            ' this query still runs.
            Dim dtbData As DataTable = typDba.ExecRTbl(sbSELECT.ToString())

            ' The row count becomes the return value as well as choosing between clearing and
            ' loading.
            Dim lngCnt As Long = dtbData.Rows.Count

            ' With no match, ClrProperty puts every field back to its initial value, including
            ' Jimusho_code and Shaken_id. For example, after searching for code "01" with id 5 and
            ' finding nothing, the instance holds String.Empty and -99999999.
            If lngCnt = 0 Then
                ClrProperty()
            Else
                ' Only the first row is copied. Any value a caller had set in another property is
                ' overwritten from the row.
                setProperty(dtbData.Rows(0))
            End If

            ' Replace with start 1, count -1 and binary comparison substitutes every "{0}" in the
            ' template, so a count of 1 is logged as "戻り値=1".
            log4.Debug(Replace("戻り値={0}", "{0}", lngCnt.ToString(), 1, -1, CompareMethod.Binary))

            log4.Info("終了")

            ' Returns the count as a Long. Callers can treat 0 as not found and values above 1 as
            ' a key that matched more than one flagged row.
            Return lngCnt

        Catch ex As Exception
            ' Any failure, including the null argument, the database call or a missing column
            ' inside setProperty, is logged here with its exception and then passed on.
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            ' The exception is rethrown, so callers must handle it. If it came from setProperty,
            ' some fields may already hold values from the new row.
            Throw ex
        End Try

    End Function

    '-------------------------------------------------------------------------------
    '   シーケンス取得
    '-------------------------------------------------------------------------------
    Public Function GetIssueID(ByRef typDba As DBAccess) As Long

        ' Returns the next value of the Oracle sequence SEQ_T_SHAKEN. Each call advances the
        ' sequence whether or not the number is later used, and no field of this instance is read
        ' or changed, so the caller decides where the number goes, typically Shaken_id.
        Try
            log4.Info("開始")

            ' As in SelectShaken, this check is inside the Try, so the ArgumentNullException is
            ' logged as Fatal before being rethrown.
            If typDba Is Nothing Then
                Throw New ArgumentNullException()
            End If

            Dim sbSELECT As New Text.StringBuilder()

            sbSELECT.Append(" SELECT")
            ' NEXTVAL is evaluated once per returned row, and DUAL is Oracle's one-row table, so a
            ' single new number is drawn per call.
            sbSELECT.Append("  SEQ_T_SHAKEN.NEXTVAL")
            sbSELECT.Append(" FROM")
            sbSELECT.Append("  DUAL")
            ' The result comes back as a DataTable like any query. The single value sits in its
            ' first row and first column.
            Dim dtbData As DataTable = typDba.ExecRTbl(sbSELECT.ToString())

            ' The cell is turned into a Long through the OracleHelper Long conversion, the same
            ' routine setProperty uses for numeric columns.
            Dim lngIssueID As Long = OracleHelper.ReplaceNullValueAsLong(dtbData.Rows(0)(0))

            ' Logs the issued number through the same "{0}" substitution used in SelectShaken, for
            ' example "戻り値=1001" for a sequence value of 1001.
            log4.Debug(Replace("戻り値={0}", "{0}", lngIssueID.ToString(), 1, -1, CompareMethod.Binary))

            log4.Info("終了")

            ' The number is returned and not stored on the instance, so a following SelectShaken
            ' still searches with whatever Shaken_id held before.
            Return lngIssueID

        Catch ex As Exception
            ' A failure in the query or the conversion is logged with its exception and rethrown.
            ' In that case no number is returned to the caller.
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try

    End Function

    '-------------------------------------------------------------------------------
    '   プロパティクリア処理
    '-------------------------------------------------------------------------------
    Public Sub ClrProperty()

        ' Puts every field back to the value given in its declaration: String.Empty for text,
        ' -99999999 for numbers and Nothing for dates. A cleared instance therefore cannot be told
        ' apart from a newly created one. SelectShaken calls this on a miss, and it is Public, so
        ' callers can also reset an instance before reuse. A new field needs a matching line here,
        ' or a miss would leave its old value in place.
        Try

            ' The Info entries here nest inside those of SelectShaken when called from there, so
            ' the log shows a start and end for both.
            log4.Info("開始")

            ' 事務所コード [nvarchar](2)
            m_strJimusho_code = String.Empty

            ' 車検ID [bigint](8)
            m_lngShaken_id = -99999999

            ' 履歴作成フラグ [int](4)
            m_lngIs_create_history = -99999999

            ' 車台No [nvarchar](10)
            m_strShadai_no = String.Empty

            ' 車台No(旧) [nvarchar](10)
            m_strShadai_no_original = String.Empty

            ' シリアル No [nvarchar](5)
            m_strSerial_no = String.Empty

            ' 型式 [nvarchar](5)
            m_strKatashiki = String.Empty

            ' 現動機型式 [nvarchar](5)
            m_strGendoki_katashiki = String.Empty

            ' 現動機型式一致 [bigint](8)
            m_lngGendoki_doitsu = -99999999

            ' ナンバープレート支局 [nvarchar](15)
            m_strNo_plate_shikyoku = String.Empty

            ' ナンバープレート分類 [nvarchar](5)
            m_strNo_plate_bunrui = String.Empty

            ' ナンバープレートカナ [nvarchar](1)
            m_strNo_plate_kana = String.Empty

            ' ナンバープレートOO-OO [nvarchar](4)
            m_strNo_plate_bango = String.Empty

            ' アーク測定走行距離 [int](4)
            m_lngMileage = -99999999

            ' アーク測定単位 [int](4)
            m_lngMileage_unit = -99999999

            ' 書類記載型一致 [int](4)
            m_lngShorui_doitsu = -99999999

            ' 型式指定番号 [nvarchar](10)
            m_strKatashiki_shitei_no = String.Empty

            ' 類別区分番号 [nvarchar](10)
            m_strRuibetsu_kubun_no = String.Empty

            ' 車名コード [nvarchar](1)
            m_strShamei_code = String.Empty

            ' 車名 [nvarchar](50)
            m_strShamei = String.Empty

            ' 検査証(種別) [nvarchar](2)
            m_strKensa_kind = String.Empty

            ' フロートドシャフト [int](4)
            m_lngShaft_front = -99999999

            ' リアドシャフト [int](4)
            m_lngShaft_rear = -99999999

            ' オプション事前入力計 [int](4)
            m_lngOption_pre_entry_total = -99999999

            ' オプション事後入力計 [int](4)
            m_lngOption_total = -99999999

            ' 計測完了日 [int](4)
            m_lngIs_keisoku_shinsa = -99999999

            ' オプション検事前入力1 [int](4)
            m_lngOption_k_pre_entry_1 = -99999999

            ' オプション検結果1 [nvarchar](1)
            m_strOption_k_result_1 = String.Empty

            ' オプション検担当員1 [nvarchar](6)
            m_strOption_k_shokuin_1 = String.Empty

            ' オプション検日付1 [datetime](8)
            m_datOption_k_date_1 = Nothing

            ' オプション検通算回数1 [int](4)
            m_lngOption_k_tsusan_count_1 = -99999999

            ' オプション検事前入力2 [int](4)
            m_lngOption_k_pre_entry_2 = -99999999

            ' オプション検結果2 [nvarchar](1)
            m_strOption_k_result_2 = String.Empty

            ' オプション検担当員2 [nvarchar](6)
            m_strOption_k_shokuin_2 = String.Empty

            ' オプション検日付2 [datetime](8)
            m_datOption_k_date_2 = Nothing

            ' オプション検通算回数2 [int](4)
            m_lngOption_k_tsusan_count_2 = -99999999

            ' オプション検事前入力3 [int](4)
            m_lngOption_k_pre_entry_3 = -99999999

            ' オプション検結果3 [nvarchar](1)
            m_strOption_k_result_3 = String.Empty

            ' オプション検担当員3 [nvarchar](6)
            m_strOption_k_shokuin_3 = String.Empty

            ' オプション検日付3 [datetime](8)
            m_datOption_k_date_3 = Nothing

            ' オプション検通算回数3 [int](4)
            m_lngOption_k_tsusan_count_3 = -99999999

            ' オプション検事前入力4 [int](4)
            m_lngOption_k_pre_entry_4 = -99999999

            ' オプション検結果4 [nvarchar](1)
            m_strOption_k_result_4 = String.Empty

            ' オプション検担当員4 [nvarchar](6)
            m_strOption_k_shokuin_4 = String.Empty

            ' オプション検日付4 [datetime](8)
            m_datOption_k_date_4 = Nothing

            ' オプション検通算回数4 [int](4)
            m_lngOption_k_tsusan_count_4 = -99999999

            ' オプション検事前入力5 [int](4)
            m_lngOption_k_pre_entry_5 = -99999999

            ' オプション検結果5 [nvarchar](1)
            m_strOption_k_result_5 = String.Empty

            ' オプション検担当員5 [nvarchar](6)
            m_strOption_k_shokuin_5 = String.Empty

            ' オプション検日付5 [datetime](8)
            m_datOption_k_date_5 = Nothing

            ' オプション検通算回数5 [int](4)
            m_lngOption_k_tsusan_count_5 = -99999999

            ' オプション検事前入力6 [int](4)
            m_lngOption_k_pre_entry_6 = -99999999

            ' オプション検結果6 [nvarchar](1)
            m_strOption_k_result_6 = String.Empty

            ' オプション検担当員6 [nvarchar](6)
            m_strOption_k_shokuin_6 = String.Empty

            ' オプション検日付6 [datetime](8)
            m_datOption_k_date_6 = Nothing

            ' オプション検通算回数6 [int](4)
            m_lngOption_k_tsusan_count_6 = -99999999

            ' オプション判結果1 [nvarchar](1)
            m_strOption_h_result_1 = String.Empty

            ' オプション判担当員1 [nvarchar](6)
            m_strOption_h_shokuin_1 = String.Empty

            ' オプション判日付1 [datetime](8)
            m_datOption_h_date_1 = Nothing

            ' オプション判通算回数1 [int](4)
            m_lngOption_h_tsusan_count_1 = -99999999

            ' オプション判結果2 [nvarchar](1)
            m_strOption_h_result_2 = String.Empty

            ' オプション判担当員2 [nvarchar](6)
            m_strOption_h_shokuin_2 = String.Empty

            ' オプション判日付2 [datetime](8)
            m_datOption_h_date_2 = Nothing

            ' オプション判通算回数2 [int](4)
            m_lngOption_h_tsusan_count_2 = -99999999

            ' オプション判結果3 [nvarchar](1)
            m_strOption_h_result_3 = String.Empty

            ' オプション判担当員3 [nvarchar](6)
            m_strOption_h_shokuin_3 = String.Empty

            ' オプション判日付3 [datetime](8)
            m_datOption_h_date_3 = Nothing

            ' オプション判通算回数3 [int](4)
            m_lngOption_h_tsusan_count_3 = -99999999

            ' オプション判結果4 [nvarchar](1)
            m_strOption_h_result_4 = String.Empty

            ' オプション判担当員4 [nvarchar](6)
            m_strOption_h_shokuin_4 = String.Empty

            ' オプション判日付4 [datetime](8)
            m_datOption_h_date_4 = Nothing

            ' オプション判通算回数4 [int](4)
            m_lngOption_h_tsusan_count_4 = -99999999

            ' オプション判結果5 [nvarchar](1)
            m_strOption_h_result_5 = String.Empty

            ' オプション判担当員5 [nvarchar](6)
            m_strOption_h_shokuin_5 = String.Empty

            ' オプション判日付5 [datetime](8)
            m_datOption_h_date_5 = Nothing

            ' オプション判通算回数5 [int](4)
            m_lngOption_h_tsusan_count_5 = -99999999

            ' オプション判結果6 [nvarchar](1)
            m_strOption_h_result_6 = String.Empty

            ' オプション判担当員6 [nvarchar](6)
            m_strOption_h_shokuin_6 = String.Empty

            ' オプション判日付6 [datetime](8)
            m_datOption_h_date_6 = Nothing

            ' オプション判通算回数6 [int](4)
            m_lngOption_h_tsusan_count_6 = -99999999

            ' 加納金額 [int](4)
            m_lngKagono_kingaku = -99999999

            ' 更新AP [int](4)
            m_lngUpdate_ap = -99999999

            ' 更新職位 [int](4)
            m_lngUpdate_position = -99999999

            ' 更新理由 [nvarchar](50)
            m_strUpdate_reason = String.Empty

            ' 更新職員ID [nvarchar](6)
            m_strUpdate_shokuin_id = String.Empty

            ' 更新通算回数 [int](4)
            m_lngUpdate_tsusan_count = -99999999

            ' 起算日 [datetime](8)
            m_datKisanbi = Nothing

            ' データ作成年月日 [datetime](8)
            m_datCreate_date = Nothing

            ' 最終更新年月日 [datetime](8)
            m_datLastupdate = Nothing

            ' 車台No打刻1 [nvarchar](22)
            m_strShadai_no_dakoku_1 = String.Empty

            ' 車台No打刻2 [nvarchar](22)
            m_strShadai_no_dakoku_2 = String.Empty

            ' 型式漢字 [nvarchar](20)
            m_strKatashiki_kanji = String.Empty

            ' 現動機型式打刻1 [nvarchar](33)
            m_strGendoki_katashiki_dakoku_1 = String.Empty

            ' 現動機型式打刻2 [nvarchar](33)
            m_strGendoki_katashiki_dakoku_2 = String.Empty

            ' 車台No一致フラグ [bigint](8)
            m_lngShadai_no_doitsu = -99999999

            ' 特段種別 [int](2)
            m_tokudane_shubetsu = -99999999

        Catch ex As DBException
            ' The DBException branch and the general branch do the same thing: log as Fatal and
            ' rethrow.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            ' Any other exception type is logged and rethrown here in the same way.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' The end entry is written in Finally, so it appears whether the reset completes or
            ' throws.
            log4.Info("終了")
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    '   プロパティセット処理
    '-------------------------------------------------------------------------------
    Private Sub setProperty(ByRef drRow As DataRow)

        ' Copies one DataRow into every field, one column read per field by name, each through the
        ' OracleHelper conversion that matches the field's type (String, Long or DateTime). The
        ' row must carry every column named below. Indexing a DataRow by a column name it lacks
        ' raises an exception, so a row from a narrower query cannot be passed in. Fields are
        ' assigned in order, so an exception partway leaves the earlier fields from the row and
        ' the later ones as they were.
        Try
            ' Only SelectShaken calls this, after checking that at least one row came back. The
            ' ByRef parameter is only read.
            log4.Info("開始")

            ' 事務所コード [nvarchar](2)
            m_strJimusho_code = OracleHelper.ReplaceNullValueAsString(drRow("JIMUSHO_CODE"))

            ' 車検ID [bigint](8)
            m_lngShaken_id = OracleHelper.ReplaceNullValueAsLong(drRow("SHAKEN_ID"))

            ' 履歴作成フラグ [int](4)
            m_lngIs_create_history = OracleHelper.ReplaceNullValueAsLong(drRow("IS_CREATE_HISTORY"))

            ' 車台No [nvarchar](10)
            m_strShadai_no = OracleHelper.ReplaceNullValueAsString(drRow("SHADAI_NO"))

            ' 車台No(旧) [nvarchar](10)
            m_strShadai_no_original = OracleHelper.ReplaceNullValueAsString(drRow("SHADAI_NO_ORIGINAL"))

            ' シリアル No [nvarchar](5)
            m_strSerial_no = OracleHelper.ReplaceNullValueAsString(drRow("SERIAL_NO"))

            ' 型式 [nvarchar](5)
            m_strKatashiki = OracleHelper.ReplaceNullValueAsString(drRow("KATASHIKI"))

            ' 現動機型式 [nvarchar](5)
            m_strGendoki_katashiki = OracleHelper.ReplaceNullValueAsString(drRow("GENDOKI_KATASHIKI"))

            ' 現動機型式一致 [bigint](8)
            m_lngGendoki_doitsu = OracleHelper.ReplaceNullValueAsLong(drRow("GENDOKI_DOITSU"))

            ' ナンバープレート支局 [nvarchar](15)
            m_strNo_plate_shikyoku = OracleHelper.ReplaceNullValueAsString(drRow("NO_PLATE_SHIKYOKU"))

            ' ナンバープレート分類 [nvarchar](5)
            m_strNo_plate_bunrui = OracleHelper.ReplaceNullValueAsString(drRow("NO_PLATE_BUNRUI"))

            ' ナンバープレートカナ [nvarchar](1)
            m_strNo_plate_kana = OracleHelper.ReplaceNullValueAsString(drRow("NO_PLATE_KANA"))

            ' ナンバープレートOO-OO [nvarchar](4)
            m_strNo_plate_bango = OracleHelper.ReplaceNullValueAsString(drRow("NO_PLATE_BANGO"))

            ' アーク測定走行距離 [int](4)
            m_lngMileage = OracleHelper.ReplaceNullValueAsLong(drRow("MILEAGE"))

            ' アーク測定単位 [int](4)
            m_lngMileage_unit = OracleHelper.ReplaceNullValueAsLong(drRow("MILEAGE_UNIT"))

            ' 書類記載型一致 [int](4)
            m_lngShorui_doitsu = OracleHelper.ReplaceNullValueAsLong(drRow("SHORUI_DOITSU"))

            ' 型式指定番号 [nvarchar](10)
            m_strKatashiki_shitei_no = OracleHelper.ReplaceNullValueAsString(drRow("KATASHIKI_SHITEI_NO"))

            ' 類別区分番号 [nvarchar](10)
            m_strRuibetsu_kubun_no = OracleHelper.ReplaceNullValueAsString(drRow("RUIBETSU_KUBUN_NO"))

            ' 車名コード [nvarchar](1)
            m_strShamei_code = OracleHelper.ReplaceNullValueAsString(drRow("SHAMEI_CODE"))

            ' 車名 [nvarchar](50)
            m_strShamei = OracleHelper.ReplaceNullValueAsString(drRow("SHAMEI"))

            ' 検査証(種別) [nvarchar](2)
            m_strKensa_kind = OracleHelper.ReplaceNullValueAsString(drRow("KENSA_KIND"))

            ' フロートドシャフト [int](4)
            m_lngShaft_front = OracleHelper.ReplaceNullValueAsLong(drRow("SHAFT_FRONT"))

            ' リアドシャフト [int](4)
            m_lngShaft_rear = OracleHelper.ReplaceNullValueAsLong(drRow("SHAFT_REAR"))

            ' オプション事前入力計 [int](4)
            m_lngOption_pre_entry_total = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_PRE_ENTRY_TOTAL"))

            ' オプション事後入力計 [int](4)
            m_lngOption_total = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_TOTAL"))

            ' 計測完了日 [int](4)
            m_lngIs_keisoku_shinsa = OracleHelper.ReplaceNullValueAsLong(drRow("IS_KEISOKU_SHINSA"))

            ' オプション検事前入力1 [int](4)
            m_lngOption_k_pre_entry_1 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_PRE_ENTRY_1"))

            ' オプション検結果1 [nvarchar](1)
            m_strOption_k_result_1 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_RESULT_1"))

            ' オプション検担当員1 [nvarchar](6)
            m_strOption_k_shokuin_1 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_SHOKUIN_1"))

            ' オプション検日付1 [datetime](8)
            m_datOption_k_date_1 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_K_DATE_1"))

            ' オプション検通算回数1 [int](4)
            m_lngOption_k_tsusan_count_1 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_TSUSAN_COUNT_1"))

            ' オプション検事前入力2 [int](4)
            m_lngOption_k_pre_entry_2 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_PRE_ENTRY_2"))

            ' オプション検結果2 [nvarchar](1)
            m_strOption_k_result_2 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_RESULT_2"))

            ' オプション検担当員2 [nvarchar](6)
            m_strOption_k_shokuin_2 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_SHOKUIN_2"))

            ' オプション検日付2 [datetime](8)
            m_datOption_k_date_2 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_K_DATE_2"))

            ' オプション検通算回数2 [int](4)
            m_lngOption_k_tsusan_count_2 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_TSUSAN_COUNT_2"))

            ' オプション検事前入力3 [int](4)
            m_lngOption_k_pre_entry_3 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_PRE_ENTRY_3"))

            ' オプション検結果3 [nvarchar](1)
            m_strOption_k_result_3 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_RESULT_3"))

            ' オプション検担当員3 [nvarchar](6)
            m_strOption_k_shokuin_3 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_SHOKUIN_3"))

            ' オプション検日付3 [datetime](8)
            m_datOption_k_date_3 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_K_DATE_3"))

            ' オプション検通算回数3 [int](4)
            m_lngOption_k_tsusan_count_3 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_TSUSAN_COUNT_3"))

            ' オプション検事前入力4 [int](4)
            m_lngOption_k_pre_entry_4 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_PRE_ENTRY_4"))

            ' オプション検結果4 [nvarchar](1)
            m_strOption_k_result_4 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_RESULT_4"))

            ' オプション検担当員4 [nvarchar](6)
            m_strOption_k_shokuin_4 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_SHOKUIN_4"))

            ' オプション検日付4 [datetime](8)
            m_datOption_k_date_4 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_K_DATE_4"))

            ' オプション検通算回数4 [int](4)
            m_lngOption_k_tsusan_count_4 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_TSUSAN_COUNT_4"))

            ' オプション検事前入力5 [int](4)
            m_lngOption_k_pre_entry_5 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_PRE_ENTRY_5"))

            ' オプション検結果5 [nvarchar](1)
            m_strOption_k_result_5 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_RESULT_5"))

            ' オプション検担当員5 [nvarchar](6)
            m_strOption_k_shokuin_5 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_SHOKUIN_5"))

            ' オプション検日付5 [datetime](8)
            m_datOption_k_date_5 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_K_DATE_5"))

            ' オプション検通算回数5 [int](4)
            m_lngOption_k_tsusan_count_5 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_TSUSAN_COUNT_5"))

            ' オプション検事前入力6 [int](4)
            m_lngOption_k_pre_entry_6 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_PRE_ENTRY_6"))

            ' オプション検結果6 [nvarchar](1)
            m_strOption_k_result_6 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_RESULT_6"))

            ' オプション検担当員6 [nvarchar](6)
            m_strOption_k_shokuin_6 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_K_SHOKUIN_6"))

            ' オプション検日付6 [datetime](8)
            m_datOption_k_date_6 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_K_DATE_6"))

            ' オプション検通算回数6 [int](4)
            m_lngOption_k_tsusan_count_6 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_K_TSUSAN_COUNT_6"))

            ' オプション判結果1 [nvarchar](1)
            m_strOption_h_result_1 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_RESULT_1"))

            ' オプション判担当員1 [nvarchar](6)
            m_strOption_h_shokuin_1 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_SHOKUIN_1"))

            ' オプション判日付1 [datetime](8)
            m_datOption_h_date_1 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_H_DATE_1"))

            ' オプション判通算回数1 [int](4)
            m_lngOption_h_tsusan_count_1 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_H_TSUSAN_COUNT_1"))

            ' オプション判結果2 [nvarchar](1)
            m_strOption_h_result_2 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_RESULT_2"))

            ' オプション判担当員2 [nvarchar](6)
            m_strOption_h_shokuin_2 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_SHOKUIN_2"))

            ' オプション判日付2 [datetime](8)
            m_datOption_h_date_2 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_H_DATE_2"))

            ' オプション判通算回数2 [int](4)
            m_lngOption_h_tsusan_count_2 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_H_TSUSAN_COUNT_2"))

            ' オプション判結果3 [nvarchar](1)
            m_strOption_h_result_3 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_RESULT_3"))

            ' オプション判担当員3 [nvarchar](6)
            m_strOption_h_shokuin_3 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_SHOKUIN_3"))

            ' オプション判日付3 [datetime](8)
            m_datOption_h_date_3 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_H_DATE_3"))

            ' オプション判通算回数3 [int](4)
            m_lngOption_h_tsusan_count_3 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_H_TSUSAN_COUNT_3"))

            ' オプション判結果4 [nvarchar](1)
            m_strOption_h_result_4 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_RESULT_4"))

            ' オプション判担当員4 [nvarchar](6)
            m_strOption_h_shokuin_4 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_SHOKUIN_4"))

            ' オプション判日付4 [datetime](8)
            m_datOption_h_date_4 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_H_DATE_4"))

            ' オプション判通算回数4 [int](4)
            m_lngOption_h_tsusan_count_4 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_H_TSUSAN_COUNT_4"))

            ' オプション判結果5 [nvarchar](1)
            m_strOption_h_result_5 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_RESULT_5"))

            ' オプション判担当員5 [nvarchar](6)
            m_strOption_h_shokuin_5 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_SHOKUIN_5"))

            ' オプション判日付5 [datetime](8)
            m_datOption_h_date_5 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_H_DATE_5"))

            ' オプション判通算回数5 [int](4)
            m_lngOption_h_tsusan_count_5 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_H_TSUSAN_COUNT_5"))

            ' オプション判結果6 [nvarchar](1)
            m_strOption_h_result_6 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_RESULT_6"))

            ' オプション判担当員6 [nvarchar](6)
            m_strOption_h_shokuin_6 = OracleHelper.ReplaceNullValueAsString(drRow("OPTION_H_SHOKUIN_6"))

            ' オプション判日付6 [datetime](8)
            m_datOption_h_date_6 = OracleHelper.ReplaceNullValueAsDateTime(drRow("OPTION_H_DATE_6"))

            ' オプション判通算回数6 [int](4)
            m_lngOption_h_tsusan_count_6 = OracleHelper.ReplaceNullValueAsLong(drRow("OPTION_H_TSUSAN_COUNT_6"))

            ' 加納金額 [int](4)
            m_lngKagono_kingaku = OracleHelper.ReplaceNullValueAsLong(drRow("KAGONO_KINGAKU"))

            ' 更新AP [int](4)
            m_lngUpdate_ap = OracleHelper.ReplaceNullValueAsLong(drRow("UPDATE_AP"))

            ' 更新職位 [int](4)
            m_lngUpdate_position = OracleHelper.ReplaceNullValueAsLong(drRow("UPDATE_POSITION"))

            ' 更新理由 [nvarchar](50)
            m_strUpdate_reason = OracleHelper.ReplaceNullValueAsString(drRow("UPDATE_REASON"))

            ' 更新職員ID [nvarchar](6)
            m_strUpdate_shokuin_id = OracleHelper.ReplaceNullValueAsString(drRow("UPDATE_SHOKUIN_ID"))

            ' 更新通算回数 [int](4)
            m_lngUpdate_tsusan_count = OracleHelper.ReplaceNullValueAsLong(drRow("UPDATE_TSUSAN_COUNT"))

            ' 起算日 [datetime](8)
            m_datKisanbi = OracleHelper.ReplaceNullValueAsDateTime(drRow("KISANBI"))

            ' データ作成年月日 [datetime](8)
            m_datCreate_date = OracleHelper.ReplaceNullValueAsDateTime(drRow("CREATE_DATE"))

            ' 最終更新年月日 [datetime](8)
            m_datLastupdate = OracleHelper.ReplaceNullValueAsDateTime(drRow("LASTUPDATE"))

            ' 車台No打刻1 [nvarchar](22)
            m_strShadai_no_dakoku_1 = OracleHelper.ReplaceNullValueAsString(drRow("SHADAI_NO_DAKOKU_1"))

            ' 車台No打刻2 [nvarchar](22)
            m_strShadai_no_dakoku_2 = OracleHelper.ReplaceNullValueAsString(drRow("SHADAI_NO_DAKOKU_2"))

            ' 型式漢字 [nvarchar](20)
            m_strKatashiki_kanji = OracleHelper.ReplaceNullValueAsString(drRow("KATASHIKI_KANJI"))

            ' 現動機型式打刻1 [nvarchar](33)
            m_strGendoki_katashiki_dakoku_1 = OracleHelper.ReplaceNullValueAsString(drRow("GENDOKI_KATASHIKI_DAKOKU_1"))

            ' 現動機型式打刻2 [nvarchar](33)
            m_strGendoki_katashiki_dakoku_2 = OracleHelper.ReplaceNullValueAsString(drRow("GENDOKI_KATASHIKI_DAKOKU_2"))

            ' 車台No一致フラグ [bigint](8)
            m_lngShadai_no_doitsu = OracleHelper.ReplaceNullValueAsLong(drRow("SHADAI_NO_DOITSU"))

            ' 特段種別 [int](2)
            m_tokudane_shubetsu = OracleHelper.ReplaceNullValueAsLong(drRow("TOKUDANE_KIND"))

        Catch ex As DBException
            ' A failed column lookup or conversion reaches one of these two handlers, is logged as
            ' Fatal, and is rethrown to SelectShaken, which logs it again and passes it on.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            ' Any other exception type is logged and rethrown in the same way.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' The end entry is written in Finally, so it appears even when loading fails partway
            ' through the row.
            log4.Info("終了")
        End Try
    End Sub

End Class
