' Runs a vehicle inspection-data lookup. The caller sets search keys, a connection string and a
' port through write-only properties, then calls StartShokai or StartFushinSharyoShokai. These
' show dialog forms, check the input and get the path of a result XML file from the last form.
' ReadXmlFile loads that file and, depending on ShokaiShinsaBunrui, either keeps the DataSet as
' loaded or spreads it into per-slot measurement history, a 6×20 offset grid, message text and
' remark lists. It then fills six appearance tables and six review tables keyed by OPTION_NO.
' JudgeFushinSharyo must run before createMessageReason, because its result table supplies the
' reason code.
Imports PageFlow
Imports log4net

Imports NaviMessage

Public Class ShokaiManager

    ''' <summary>
    ''' Logger named after the declaring type. Every method logs 開始 on entry and 終了 on exit, so a
    ''' missing 終了 in the log points to an exception that escaped.
    ''' </summary>
    Private ReadOnly log4 As ILog = _
        log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType)

#Region " 定数 "

    ' ------ 画面関連　------ 
    Private Const cstFORM_TITLE_K984 As String = "K984：検査データ照会警告"
    ''' <summary>
    ''' StartShokai uses the H984 caption when Shubetsu is 1 and the K984 caption otherwise. Warning
    ''' paths log the first four characters of the chosen caption as the screen ID, so both captions
    ''' must keep a four-character prefix.
    ''' </summary>
    Private Const cstFORM_TITLE_H984 As String = "H984：検査データ照会警告"

    ''' <summary>フォームタイトル</summary>
    Private Const cstFORM_TITLE As String = "判定証読取"
    ''' <summary>フォームタイトル</summary>
    Private Const cstFORM_TITLE_RESULT As String = "：照会結果"
    ''' <summary>フォームタイトル</summary>
    Private Const cstDISP_TITLE_RULE As String = "検査データ照会"
    ''' <summary>フォームタイトル</summary>
    Private Const cstDISP_TITLE As String = "照会結果"
    ''' <summary>メッセージコード</summary>
    Private Const cstC500_E001 As String = "C500-E001"
    ''' <summary>メッセージコード</summary>
    Private Const cstC500_E011 As String = "C500-E011"
    ''' <summary>メッセージコード</summary>
    Private Const cstC500_E012 As String = "C500-E012"

    ' ------ ログ関連　------ 
    ''' <summary>ログレベル</summary>
    Private Const cstLEVEL As Long = 4

    ' ------ XML関連 ------
    ''' <summary>車検情報XMLテーブル名</summary>
    Private Const cstXML_TABLE_NAME_SHAKEN As String = "shaken"
    ''' <summary>計測履歴XMLテーブル名</summary>
    Private Const cstXML_TABLE_NAME_RIREKI As String = "rireki"
    ''' <summary>計測オフセットXMLテーブル名</summary>
    Private Const cstXML_TABLE_NAME_OFFSET As String = "offset_record"
    ''' <summary>申請情報XMLテーブル名</summary>
    Private Const cstXML_TABLE_NAME_MOUSIUKE As String = "mousiuke"

    ' ------ メッセージ設定関連　------ 
    Private Const cstMESSAGE_REASON As String = "警告理由:"
    Private Const cstMESSAGE_CONDITION As String = "照会条件:"
    ''' <summary>
    ''' Prefix for the chassis-number part of the condition line built by createMessageCondition.
    ''' The serial and plate parts of that line use inline labels rather than the constants below.
    ''' </summary>
    Private Const cstMESSAGE_SHADAI As String = "車台番号:"
    Private Const cstMESSAGE_SERIAL As String = "シリアル番号:"
    Private Const cstMESSAGE_PLATE As String = "登録番号:"

#End Region

#Region "内部変数"

    ''' <summary>
    ''' One remark list per history slot: list 1 holds shogenid 1, list 6 holds shogenid 6.
    ''' setBikoInfo replaces a list only when that slot has a history record. A slot without history
    ''' keeps its earlier list, or Nothing if it was never built.
    ''' </summary>
    Private m_TblBikoList1 As ArrayList
    Private m_TblBikoList2 As ArrayList
    Private m_TblBikoList3 As ArrayList
    Private m_TblBikoList4 As ArrayList
    Private m_TblBikoList5 As ArrayList
    Private m_TblBikoList6 As ArrayList
#End Region

#Region "内部変数"
    ''' <summary>
    ''' Path of the result XML file. It is set through the XmlFile property or copied from the
    ''' dialog's XmlFile inside the Start methods, and ReadXmlFile opens it, so it must be set
    ''' before each read.
    ''' </summary>
    Dim m_strXmlFile As String
    ''' <summary>
    ''' Six slots indexed by shogenid minus one (VB bound 5 gives indexes 0 to 5). setKeisokuRireki
    ''' sets a slot to Nothing when the XML has no history row for it, so readers of KeisokuRireki
    ''' must check each element.
    ''' </summary>
    Dim m_TblKeisoku(5) As TblTKeisokuRireki
    ''' <summary>
    ''' Offset grid of 6 rows by 20 columns, indexed as (shogenid - 1, list_id - 1). For example,
    ''' shogenid 2 with list_id 20 lands in cell (1, 19).
    ''' </summary>
    Dim m_tblOffset(5, 19) As TblTKeisokuOffset
    ''' <summary>
    ''' Holds the data of the last successful read. ReadXmlFile replaces it with a copy of the
    ''' loaded DataSet, so editing the copy does not touch the working DataSet.
    ''' </summary>
    Dim m_dsXmlData As New DataSet
    ''' <summary>
    ''' Text of the first mousiuke row with message_kind 1. setCountryUke clears it before each
    ''' scan.
    ''' </summary>
    Dim m_strMsgKuni As String = String.Empty
    ''' <summary>
    ''' The mousiuke rows with message_kind 2, joined by newlines in the form name:code
    ''' text[message]. setHojinUkeList clears it before each scan.
    ''' </summary>
    Dim m_strMsgHojin As String = String.Empty
    Dim m_strJimushoCode As String = String.Empty
    ''' <summary>
    ''' JudgeFushinSharyo loads the shaken record only when this ID is greater than 1. With 0 or 1,
    ''' the key fields set by the caller are used unchanged.
    ''' </summary>
    Dim m_lngShakenId As Long
    ''' <summary>
    ''' Chassis number without the stamped prefix and suffix. It can be overwritten from the shaken
    ''' record by JudgeFushinSharyo.
    ''' </summary>
    Dim m_strShadaiNo As String = String.Empty
    ''' <summary>
    ''' Original-form chassis number passed to the flagged-vehicle query. JudgeFushinSharyo may
    ''' overwrite it from the shaken record.
    ''' </summary>
    Dim m_strShadaiNo2 As String = String.Empty
    Dim m_strSerialNo As String = String.Empty
    Dim m_strGendokiKatashiki As String = String.Empty
    Dim m_strNoPlateShikyoku As String = String.Empty
    Dim m_strNoPlateBunrui As String = String.Empty
    Dim m_strNoPlateKana As String = String.Empty
    Dim m_strNoPlateBango As String = String.Empty
    ''' <summary>
    ''' Passed to the forms and to the flagged-vehicle query. In StartShokai, the value 1 also
    ''' selects the H984 caption.
    ''' </summary>
    Dim m_lngShubetsu As Long
    Dim m_strConnection As String
    Dim m_lngPortNo As Long
    ''' <summary>
    ''' Result of the flagged-vehicle query. Its first row feeds both createMessageReason and the
    ''' FormC300 fields, so it must hold at least one row before either runs.
    ''' </summary>
    Dim m_dtFushinSharyo As System.Data.DataTable
    Dim m_isFushinSha As Boolean
    ''' <summary>
    ''' Set to 1 by StartFushinSharyoShokai and to 2 by StartShokai when each begins. The
    ''' constructor starts it at 1.
    ''' </summary>
    Dim m_ShokaiBunrui As Long
    ''' <summary>
    ''' Taken from option_total in the first shaken row during setKeisokuRireki. It stays 0 until a
    ''' read reaches that step.
    ''' </summary>
    Dim m_lngOptionTotal As Long = 0
    ''' <summary>
    ''' Trace flag handed on to FormC300 and FormC400. It stays "YES" unless the LogTrace property
    ''' is set.
    ''' </summary>
    Dim m_strLogTrace As String = "YES"
    Dim m_strReason As String = String.Empty
    Dim m_strCondition As String = String.Empty
    ''' <summary>
    ''' Stamped prefix and suffix that wrap the chassis number. The query, the empty-input check and
    ''' the condition text all use Dakoku_1 + ShadaiNo + Dakoku_2.
    ''' </summary>
    Dim m_strDakoku_1 As String = String.Empty
    Dim m_strDakoku_2 As String = String.Empty
    ''' <summary>
    ''' Six appearance tables, one per OPTION_NO from 1 to 6. The constructor builds their columns
    ''' and ReadXmlFile clears and refills their rows.
    ''' </summary>
    Dim m_dtGaikanJyoho As DataTable() = Nothing
    ''' <summary>
    ''' Six review tables, one per OPTION_NO. ReadXmlFile replaces each one with an empty clone of
    ''' check_shinsa before importing rows, so the constructor leaves the slots empty.
    ''' </summary>
    Dim m_dtShinsaJyoho As DataTable() = Nothing
    ''' <summary>
    ''' Assigning Nothing to a Boolean gives False. JudgeFushinSharyo copies the real value from the
    ''' flagged-vehicle list object.
    ''' </summary>
    Dim m_IsKeisokuShinsa As Boolean = Nothing
    Dim m_IsHoanShinsa As Boolean = Nothing
    ''' <summary>
    ''' Selects the ReadXmlFile path. The value 1 filters hoan_shinsa and keeps the DataSet as a
    ''' whole. Any other value filters rireki and fills the history, offsets, messages and remarks.
    ''' StartFushinSharyoShokai takes it from FormC300; otherwise it comes from the property.
    ''' </summary>
    Private m_intShokaiShinsaBunrui As Integer = Nothing
#End Region

#Region "公開プロパティ"
    Public ReadOnly Property TblBikoList1 As ArrayList
        Get
            ' Returns the list object itself, not a copy. It is Nothing until setBikoInfo builds a
            ' list for slot 1.
            Return m_TblBikoList1
        End Get
    End Property

    Public ReadOnly Property TblBikoList2 As ArrayList
        Get
            Return m_TblBikoList2
        End Get
    End Property

    Public ReadOnly Property TblBikoList3 As ArrayList
        Get
            Return m_TblBikoList3
        End Get
    End Property

    Public ReadOnly Property TblBikoList4 As ArrayList
        Get
            Return m_TblBikoList4
        End Get
    End Property

    Public ReadOnly Property TblBikoList5 As ArrayList
        Get
            Return m_TblBikoList5
        End Get
    End Property

    Public ReadOnly Property TblBikoList6 As ArrayList
        Get
            Return m_TblBikoList6
        End Get
    End Property

    Public WriteOnly Property XmlFile() As String
        Set(ByVal value As String)
            ' Write-only path to the result XML. Both Start methods overwrite it with the path
            ' their dialog returns before calling ReadXmlFile.
            m_strXmlFile = value
        End Set
    End Property

    ''' <summary>
    ''' 読込データが申請中かどうか
    ''' </summary>
    Public ReadOnly Property IsFushinSha() As Boolean
        Get
            ' True only after StartFushinSharyoShokai finds a flagged vehicle. It is reset to
            ' False each time that method starts.
            Return m_isFushinSha
        End Get
    End Property

    ''' <summary>計測履歴情報</summary>
    Public ReadOnly Property KeisokuRireki() As TblTKeisokuRireki()
        Get
            ' Returns the live array. After a read, the slots without history are Nothing.
            Return m_TblKeisoku
        End Get
    End Property

    ''' <summary>
    ''' 国交代行端末からの管理課長メッセージ
    ''' </summary>
    Public ReadOnly Property MsgKuni() As String
        Get
            Return m_strMsgKuni
        End Get
    End Property

    ''' <summary>
    ''' 法人端末からの管理課長メッセージ
    ''' </summary>
    Public ReadOnly Property MsgHojin() As String
        Get
            Return m_strMsgHojin
        End Get
    End Property

    ''' <summary>
    ''' 計測オフセット
    ''' </summary>
    Public ReadOnly Property Offset() As TblTKeisokuOffset(,)
        Get
            ' Returns the live grid. Cells not present in the last XML keep earlier values; a
            ' freshly constructed object holds Is_normal 1 in every cell.
            Return m_tblOffset
        End Get
    End Property

    ''' <summary>
    ''' 照会情報
    ''' </summary>
    Public ReadOnly Property XmlData() As DataSet
        Get
            ' After a successful read, holds the copy made by ReadXmlFile.
            Return m_dsXmlData
        End Get
    End Property

    ''' <summary>
    ''' 事務所コード設定
    ''' </summary>
    Public WriteOnly Property JimushoCode() As String
        Set(ByVal Value As String)
            m_strJimushoCode = Value
        End Set
    End Property

    ''' <summary>
    ''' 車検IDを設定
    ''' </summary>
    Public WriteOnly Property ShakenId() As Long
        Set(ByVal Value As Long)
            m_lngShakenId = Value
        End Set
    End Property

    ''' <summary>
    ''' 車台番号設定
    ''' </summary>
    Public WriteOnly Property ShadaiNo() As String
        Set(ByVal Value As String)
            m_strShadaiNo = Value
        End Set
    End Property

    ''' <summary>
    ''' 車台番号設定（原番）
    ''' </summary>
    Public WriteOnly Property ShadaiNoOriginal() As String
        Set(ByVal Value As String)
            m_strShadaiNo2 = Value
        End Set
    End Property

    ''' <summary>
    ''' シリアル番号設定
    ''' </summary>
    Public WriteOnly Property SerialNo() As String
        Set(ByVal Value As String)
            m_strSerialNo = Value
        End Set
    End Property

    ''' <summary>
    ''' 原動機型式設定
    ''' </summary>
    Public WriteOnly Property GendokiKatashiki() As String
        Set(ByVal Value As String)
            m_strGendokiKatashiki = Value
        End Set
    End Property

    ''' <summary>
    ''' 登録番号（士郷）を設定
    ''' </summary>
    Public WriteOnly Property NoPlateShikyoku() As String
        Set(ByVal Value As String)
            m_strNoPlateShikyoku = Value
        End Set
    End Property

    ''' <summary>
    ''' 登録番号（分類番号）を設定
    ''' </summary>
    Public WriteOnly Property NoPlateBunrui() As String
        Set(ByVal Value As String)
            m_strNoPlateBunrui = Value
        End Set
    End Property

    ''' <summary>
    ''' 登録番号（かな）を設定
    ''' </summary>
    Public WriteOnly Property NoPlateKana() As String
        Set(ByVal Value As String)
            m_strNoPlateKana = Value
        End Set
    End Property

    ''' <summary>
    ''' 登録番号（一連指定番号）を設定
    ''' </summary>
    Public WriteOnly Property NoPlateBango() As String
        Set(ByVal Value As String)
            m_strNoPlateBango = Value
        End Set
    End Property

    ''' <summary>
    ''' 汎用検査種別設定
    ''' </summary>
    Public WriteOnly Property Shubetsu() As Long
        Set(ByVal Value As Long)
            m_lngShubetsu = Value
        End Set
    End Property

    ''' <summary>
    ''' Connectionを設定
    ''' </summary>
    Public WriteOnly Property Connection() As String
        Set(ByVal Value As String)
            m_strConnection = Value
        End Set
    End Property

    ''' <summary>
    ''' ポートNoを設定
    ''' </summary>
    Public WriteOnly Property PortNo() As Long
        Set(ByVal Value As Long)
            m_lngPortNo = Value
        End Set
    End Property

    ''' <summary>
    ''' オプション合計を取得
    ''' </summary>
    Public ReadOnly Property OptionTotal As Long
        Get
            ' Reflects the option_total read from the shaken table during the last history read.
            Return m_lngOptionTotal
        End Get
    End Property

    ''' <summary>
    ''' ログトレースフラグ設定
    ''' </summary>
    Public WriteOnly Property LogTrace() As String
        Set(ByVal Value As String)
            m_strLogTrace = Value
        End Set
    End Property

    ''' <summary>
    ''' 警告理由取得
    ''' </summary>
    Public ReadOnly Property Reason As String
        Get
            ' Set only by createMessageReason, so it stays empty on the StartShokai path.
            Return m_strReason
        End Get
    End Property

    ''' <summary>
    ''' 照会条件取得
    ''' </summary>
    Public ReadOnly Property Condition As String
        Get
            ' Built by createMessageCondition with fixed byte widths, ready for display.
            Return m_strCondition
        End Get
    End Property

    ''' <summary>
    ''' 打刻情報（前）設定
    ''' </summary>
    Public WriteOnly Property Dakoku_1() As String
        Set(ByVal Value As String)
            m_strDakoku_1 = Value
        End Set
    End Property

    ''' <summary>
    ''' 打刻情報（後）設定
    ''' </summary>
    Public WriteOnly Property Dakoku_2() As String
        Set(ByVal Value As String)
            m_strDakoku_2 = Value
        End Set
    End Property

    ''' <summary>
    ''' 外観情報
    ''' </summary>
    Public ReadOnly Property GaikanJyoho() As System.Data.DataTable()
        Get
            ' Returns the six live tables; they are rebuilt on every ReadXmlFile call.
            Return m_dtGaikanJyoho
        End Get
    End Property

    ''' <summary>
    ''' 検査情報
    ''' </summary>
    Public ReadOnly Property ShinsaJyoho() As System.Data.DataTable()
        Get
            ' Each slot is Nothing until the first ReadXmlFile call clones check_shinsa into it.
            Return m_dtShinsaJyoho
        End Get
    End Property

    ''' <summary>
    ''' 計測検査判定
    ''' </summary>
    Public ReadOnly Property IsKeisokuShinsa() As Boolean
        Get
            ' Copied from the flagged-vehicle list object during JudgeFushinSharyo.
            Return m_IsKeisokuShinsa
        End Get
    End Property

    ''' <summary>
    ''' 保安検査か否か
    ''' </summary>
    Public ReadOnly Property IsHoanShinsa() As Boolean
        Get
            ' Copied from the flagged-vehicle list object during JudgeFushinSharyo.
            Return m_IsHoanShinsa
        End Get
    End Property

    ''' <summary>
    ''' 照会検査区分
    ''' </summary>
    Public Property ShokaiShinsaBunrui() As Integer
        Get
            ' The value 1 sends ReadXmlFile down the hoan_shinsa path and makes both Start methods
            ' open FormC800.
            Return m_intShokaiShinsaBunrui
        End Get
        Set(ByVal value As Integer)
            ' StartFushinSharyoShokai overwrites this with FormC300's value before reading, so a
            ' value set here only affects StartShokai and direct ReadXmlFile calls.
            m_intShokaiShinsaBunrui = value
        End Set
    End Property

#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
        ' Prepares every container the read methods write into. The later code indexes these
        ' arrays and tables directly and does not check for Nothing.
        Dim intIdx As Integer
        Dim intRow As Integer
        Dim intCol As Integer
        Dim intTbl As Integer

        Try
            log4.Info("開始")

            ' 計測履歴情報の初期化
            For intIdx = 0 To 5
                ' setKeisokuRireki fills these objects in place, so each slot needs an instance
                ' before the first read.
                m_TblKeisoku(intIdx) = New TblTKeisokuRireki
            Next
            m_dsXmlData = New DataSet
            m_isFushinSha = False
            m_ShokaiBunrui = 1

            ' 計測オフセットの初期化
            For intRow = m_tblOffset.GetLowerBound(0) To m_tblOffset.GetUpperBound(0)
                ' Walks the declared bounds of both dimensions, so every cell of the 6×20 grid
                ' gets an object.
                For intCol = m_tblOffset.GetLowerBound(1) To m_tblOffset.GetUpperBound(1)
                    m_tblOffset(intRow, intCol) = New TblTKeisokuOffset
                    ' Starts every cell at the normal state of 1. setKeisokuOffset keeps this rule
                    ' by turning any value other than 2 into 1.
                    m_tblOffset(intRow, intCol).Is_normal = 1
                Next
            Next

            ' 外観情報の初期化
            m_dtGaikanJyoho = New DataTable(5) {}
            ' Creates six appearance tables with twelve columns each. The column names must match
            ' the names ReadXmlFile writes, or adding a row fails.
            For intTbl = 0 To m_dtGaikanJyoho.Length - 1
                m_dtGaikanJyoho(intTbl) = New DataTable
                m_dtGaikanJyoho(intTbl).Columns.Add("Gaikanmei")
                m_dtGaikanJyoho(intTbl).Columns.Add("EntryDate")
                m_dtGaikanJyoho(intTbl).Columns.Add("EntryShokuninmei")
                m_dtGaikanJyoho(intTbl).Columns.Add("KakuninDate")
                m_dtGaikanJyoho(intTbl).Columns.Add("KakuninShokuninmei")
                m_dtGaikanJyoho(intTbl).Columns.Add("GaikanShubetsuCode")
                m_dtGaikanJyoho(intTbl).Columns.Add("Hyojichi1")
                m_dtGaikanJyoho(intTbl).Columns.Add("Hyojichi2")
                m_dtGaikanJyoho(intTbl).Columns.Add("Hyojichi3")
                m_dtGaikanJyoho(intTbl).Columns.Add("Hyojichi4")
                m_dtGaikanJyoho(intTbl).Columns.Add("Hyojichi5")
                m_dtGaikanJyoho(intTbl).Columns.Add("Hyojichi6")
            Next

            ' 審査情報の初期化
            m_dtShinsaJyoho = New DataTable(5) {}
        Catch ex As DBException
            ' The exception is logged and thrown again, so a failed construction reaches the
            ' caller.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub
#End Region


#Region "内部メソッド"
    ''' <summary>
    ''' 計測履歴情報設定
    ''' </summary>
    Private Sub setKeisokuRireki(ByVal dtShaken As DataTable, ByVal dtRireki As DataTable)
        ' Copies the first shaken row and each rireki row into the history slot chosen by
        ' shogenid. The shaken table must have at least one row; with none, Rows(0) throws and the
        ' exception is logged and thrown again.
        Dim i As Integer = 0
        ' Marks which of the six slots got a history row during this call; unmarked slots are set
        ' to Nothing at the end.
        Dim blnRireki(5) As Boolean
        Dim strShogenid As String = String.Empty
        Dim intShogenid As Integer = -1
        Try
            log4.Info("開始")

            For i = 0 To blnRireki.GetUpperBound(0)
                blnRireki(i) = False
            Next
            ' DataRow lookup by name falls back to a case-insensitive match, so option_total and
            ' Option_total reach the same column.
            m_lngOptionTotal = Utility.SetPropValueLong(dtShaken.Rows(0).Item("option_total").ToString)
            ' 計測履歴情報設定
            For Each drRirekiInfo As DataRow In dtRireki.Rows()
                strShogenid = drRirekiInfo.Item("shogenid").ToString
                ' Rows whose shogenid is not numeric are skipped without error.
                If Not IsNumeric(strShogenid) Then
                    Continue For
                End If
                intShogenid = CType(strShogenid, Integer)
                ' Only shogenid values 1 to 6 are used. For example, 7 or 0 is skipped, and 3
                ' writes slot index 2.
                If (intShogenid < 1 OrElse 6 < intShogenid) Then
                    Continue For
                End If
                ' If two rows share a shogenid, both mark the same slot and the later row's values
                ' overwrite the earlier one's.
                blnRireki(intShogenid - 1) = True
                With m_TblKeisoku(intShogenid - 1)
                    ' Vehicle-level fields come from the first shaken row for every slot, so all
                    ' six slots repeat the same vehicle data.
                    .Jimusho_code = dtShaken.Rows(0).Item("Jimusho_code").ToString
                    .Shaken_id = Utility.SetPropValueLong(dtShaken.Rows(0).Item("Shaken_id").ToString())
                    .Kensa_kind = dtShaken.Rows(0).Item("Kensa_kind").ToString
                    .Shaft_front = Utility.SetPropValueLong(dtShaken.Rows(0).Item("Shaft_front").ToString())
                    .Shaft_rear = Utility.SetPropValueLong(dtShaken.Rows(0).Item("Shaft_rear").ToString())
                    .Option_total = Utility.SetPropValueLong(dtShaken.Rows(0).Item("Option_total").ToString())
                    .Shadai_no = dtShaken.Rows(0).Item("Shadai_no").ToString
                    .Serial_no = dtShaken.Rows(0).Item("Serial_no").ToString
                    .Katashiki = dtShaken.Rows(0).Item("Katashiki").ToString
                    .Gendoki_katashiki = dtShaken.Rows(0).Item("Gendoki_katashiki").ToString
                    .Gendoki_doitsu = Utility.SetPropValueLong(dtShaken.Rows(0).Item("Gendoki_doitsu").ToString())
                    .Shamei_code = dtShaken.Rows(0).Item("Shamei_code").ToString
                    .Shamei = dtShaken.Rows(0).Item("Shamei").ToString
                    .Shorui_doitsu = Utility.SetPropValueLong(dtShaken.Rows(0).Item("Shorui_doitsu").ToString())
                    .Katashiki_shitei_no = dtShaken.Rows(0).Item("Katashiki_shitei_no").ToString
                    .Ruibetsu_kubun_no = dtShaken.Rows(0).Item("Ruibetsu_kubun_no").ToString
                    .No_plate_shikyoku = dtShaken.Rows(0).Item("NO_PLATE_SHIKYOKU").ToString
                    .No_plate_bunrui = dtShaken.Rows(0).Item("NO_PLATE_BUNRUI").ToString
                    .No_plate_kana = dtShaken.Rows(0).Item("NO_PLATE_KANA").ToString
                    .No_plate_bango = dtShaken.Rows(0).Item("NO_PLATE_BANGO").ToString
                    .Shadai_no_doitsu = Utility.SetPropValueLong(dtShaken.Rows(0).Item("Shadai_no_doitsu").ToString())
                    .Shadai_no_dakoku_1 = dtShaken.Rows(0).Item("Shadai_no_dakoku_1").ToString

                    .Shadai_no_dakoku_2 = dtShaken.Rows(0).Item("Shadai_no_dakoku_2").ToString

                    .Katashiki_kanji = dtShaken.Rows(0).Item("Katashiki_kanji").ToString
                    .Gendoki_katashiki_dakoku_1 = dtShaken.Rows(0).Item("Gendoki_katashiki_dakoku_1").ToString
                    .Gendoki_katashiki_dakoku_2 = dtShaken.Rows(0).Item("Gendoki_katashiki_dakoku_2").ToString

                    ' From here on, the values come from the current history row, so they differ
                    ' per slot.
                    .Course_id = drRirekiInfo.Item("Course_id").ToString
                    .Enter_count = Utility.SetPropValueLong(drRirekiInfo.Item("Enter_count").ToString())
                    .Shubetsu = Utility.SetPropValueLong(drRirekiInfo.Item("Shubetsu").ToString())
                    .Yoto = drRirekiInfo.Item("Yoto").ToString
                    .Jigyoyo_tekihi = Utility.SetPropValueLong(drRirekiInfo.Item("Jigyoyo_tekihi").ToString())
                    .Keijyo_code = drRirekiInfo.Item("Keijyo_code").ToString
                    .Keijyo = drRirekiInfo.Item("Keijyo").ToString
                    .Has_gus_report = Utility.SetPropValueLong(drRirekiInfo.Item("Has_gus_report").ToString())
                    .Has_other_report = Utility.SetPropValueLong(drRirekiInfo.Item("Has_other_report").ToString())
                    .Jyuryo_teiin_ff = Utility.SetPropValueLong(drRirekiInfo.Item("Jyuryo_teiin_ff").ToString())
                    .Jyuryo_teiin_fr = Utility.SetPropValueLong(drRirekiInfo.Item("Jyuryo_teiin_fr").ToString())
                    .Jyuryo_teiin_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("Jyuryo_teiin_f_total").ToString())
                    .Kind_jyuryo_teiin_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_jyuryo_teiin_f_total").ToString())
                    .Jyuryo_teiin_rf = Utility.SetPropValueLong(drRirekiInfo.Item("Jyuryo_teiin_rf").ToString())
                    .Jyuryo_teiin_rr = Utility.SetPropValueLong(drRirekiInfo.Item("Jyuryo_teiin_rr").ToString())
                    .Jyuryo_teiin_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("Jyuryo_teiin_r_total").ToString())
                    .Kind_jyuryo_teiin_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_jyuryo_teiin_r_total").ToString())
                    .Jyuryo_teiin_total = Utility.SetPropValueLong(drRirekiInfo.Item("Jyuryo_teiin_total").ToString())
                    .Kind_jyuryo_teiin_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_jyuryo_teiin_total").ToString())
                    .C_jyuryo_teiin_ff = Utility.SetPropValueLong(drRirekiInfo.Item("C_jyuryo_teiin_ff").ToString())
                    .C_jyuryo_teiin_fr = Utility.SetPropValueLong(drRirekiInfo.Item("C_jyuryo_teiin_fr").ToString())
                    .C_jyuryo_teiin_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("C_jyuryo_teiin_f_total").ToString())
                    .Kind_c_jyuryo_teiin_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_jyuryo_teiin_f_total").ToString())
                    .C_jyuryo_teiin_rf = Utility.SetPropValueLong(drRirekiInfo.Item("C_jyuryo_teiin_rf").ToString())
                    .C_jyuryo_teiin_rr = Utility.SetPropValueLong(drRirekiInfo.Item("C_jyuryo_teiin_rr").ToString())
                    .C_jyuryo_teiin_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("C_jyuryo_teiin_r_total").ToString())
                    .Kind_c_jyuryo_teiin_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_jyuryo_teiin_r_total").ToString())
                    .C_jyuryo_teiin_total = Utility.SetPropValueLong(drRirekiInfo.Item("C_jyuryo_teiin_total").ToString())
                    .Kind_c_jyuryo_teiin_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_jyuryo_teiin_total").ToString())
                    .Saidai_sekisai_ff = Utility.SetPropValueLong(drRirekiInfo.Item("Saidai_sekisai_ff").ToString())
                    .Saidai_sekisai_fr = Utility.SetPropValueLong(drRirekiInfo.Item("Saidai_sekisai_fr").ToString())
                    .Saidai_sekisai_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("Saidai_sekisai_f_total").ToString())
                    .Kind_saidai_sekisai_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_saidai_sekisai_f_total").ToString())
                    .Saidai_sekisai_rf = Utility.SetPropValueLong(drRirekiInfo.Item("Saidai_sekisai_rf").ToString())
                    .Saidai_sekisai_rr = Utility.SetPropValueLong(drRirekiInfo.Item("Saidai_sekisai_rr").ToString())
                    .Saidai_sekisai_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("Saidai_sekisai_r_total").ToString())
                    .Kind_saidai_sekisai_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_saidai_sekisai_r_total").ToString())
                    .Saidai_sekisai_total = Utility.SetPropValueLong(drRirekiInfo.Item("Saidai_sekisai_total").ToString())
                    .Kind_saidai_sekisai_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_saidai_sekisai_total").ToString())
                    .C_saidai_sekisai_ff = Utility.SetPropValueLong(drRirekiInfo.Item("C_saidai_sekisai_ff").ToString())
                    .C_saidai_sekisai_fr = Utility.SetPropValueLong(drRirekiInfo.Item("C_saidai_sekisai_fr").ToString())
                    .C_saidai_sekisai_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("C_saidai_sekisai_f_total").ToString())
                    .Kind_c_saidai_sekisai_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_saidai_sekisai_f_total").ToString())
                    .C_saidai_sekisai_rf = Utility.SetPropValueLong(drRirekiInfo.Item("C_saidai_sekisai_rf").ToString())
                    .C_saidai_sekisai_rr = Utility.SetPropValueLong(drRirekiInfo.Item("C_saidai_sekisai_rr").ToString())
                    .C_saidai_sekisai_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("C_saidai_sekisai_r_total").ToString())
                    .Kind_c_saidai_sekisai_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_saidai_sekisai_r_total").ToString())
                    .C_saidai_sekisai_total = Utility.SetPropValueLong(drRirekiInfo.Item("C_saidai_sekisai_total").ToString())
                    .Kind_c_saidai_sekisai_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_C_saidai_sekisai_total").ToString())
                    .Sharyo_jyuryo_ff = Utility.SetPropValueLong(drRirekiInfo.Item("Sharyo_jyuryo_ff").ToString())
                    .Sharyo_jyuryo_fr = Utility.SetPropValueLong(drRirekiInfo.Item("Sharyo_jyuryo_fr").ToString())
                    .Sharyo_jyuryo_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("Sharyo_jyuryo_f_total").ToString())
                    .Kind_sharyo_jyuryo_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_sharyo_jyuryo_f_total").ToString())
                    .Sharyo_jyuryo_rf = Utility.SetPropValueLong(drRirekiInfo.Item("Sharyo_jyuryo_rf").ToString())
                    .Sharyo_jyuryo_rr = Utility.SetPropValueLong(drRirekiInfo.Item("Sharyo_jyuryo_rr").ToString())
                    .Sharyo_jyuryo_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("Sharyo_jyuryo_r_total").ToString())
                    .Kind_sharyo_jyuryo_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_sharyo_jyuryo_r_total").ToString())
                    .Sharyo_jyuryo_total = Utility.SetPropValueLong(drRirekiInfo.Item("Sharyo_jyuryo_total").ToString())
                    .Kind_sharyo_jyuryo_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_sharyo_jyuryo_total").ToString())
                    .So_jyuryo_ff = Utility.SetPropValueLong(drRirekiInfo.Item("So_jyuryo_ff").ToString())
                    .Kind_so_jyuryo_ff = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_so_jyuryo_ff").ToString())
                    .So_jyuryo_fr = Utility.SetPropValueLong(drRirekiInfo.Item("So_jyuryo_fr").ToString())
                    .Kind_so_jyuryo_fr = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_so_jyuryo_fr").ToString())
                    .So_jyuryo_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("So_jyuryo_f_total").ToString())
                    .Kind_so_jyuryo_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_so_jyuryo_f_total").ToString())
                    .So_jyuryo_rf = Utility.SetPropValueLong(drRirekiInfo.Item("So_jyuryo_rf").ToString())
                    .Kind_so_jyuryo_rf = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_so_jyuryo_rf").ToString())
                    .So_jyuryo_rr = Utility.SetPropValueLong(drRirekiInfo.Item("So_jyuryo_rr").ToString())
                    .Kind_so_jyuryo_rr = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_so_jyuryo_rr").ToString())
                    .So_jyuryo_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("So_jyuryo_r_total").ToString())
                    .Kind_so_jyuryo_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_so_jyuryo_r_total").ToString())
                    .So_jyuryo_total = Utility.SetPropValueLong(drRirekiInfo.Item("So_jyuryo_total").ToString())
                    .Kind_so_jyuryo_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_so_jyuryo_total").ToString())
                    .C_so_jyuryo_ff = Utility.SetPropValueLong(drRirekiInfo.Item("C_so_jyuryo_ff").ToString())
                    .Kind_c_so_jyuryo_ff = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_so_jyuryo_ff").ToString())
                    .C_so_jyuryo_fr = Utility.SetPropValueLong(drRirekiInfo.Item("C_so_jyuryo_fr").ToString())
                    .Kind_c_so_jyuryo_fr = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_so_jyuryo_fr").ToString())
                    .C_so_jyuryo_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("C_so_jyuryo_f_total").ToString())
                    .Kind_c_so_jyuryo_f_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_so_jyuryo_f_total").ToString())
                    .C_so_jyuryo_rf = Utility.SetPropValueLong(drRirekiInfo.Item("C_so_jyuryo_rf").ToString())
                    .Kind_c_so_jyuryo_rf = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_so_jyuryo_rf").ToString())
                    .C_so_jyuryo_rr = Utility.SetPropValueLong(drRirekiInfo.Item("C_so_jyuryo_rr").ToString())
                    .Kind_c_so_jyuryo_rr = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_so_jyuryo_rr").ToString())
                    .C_so_jyuryo_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("C_so_jyuryo_r_total").ToString())
                    .Kind_c_so_jyuryo_r_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_so_jyuryo_r_total").ToString())
                    .C_so_jyuryo_total = Utility.SetPropValueLong(drRirekiInfo.Item("C_so_jyuryo_total").ToString())
                    .Kind_c_so_jyuryo_total = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_so_jyuryo_total").ToString())
                    .Teiin_adult = Utility.SetPropValueLong(drRirekiInfo.Item("Teiin_adult").ToString())
                    .Teiin_child = Utility.SetPropValueLong(drRirekiInfo.Item("Teiin_child").ToString())
                    .C_teiin_adult = Utility.SetPropValueLong(drRirekiInfo.Item("C_teiin_adult").ToString())
                    .C_teiin_child = Utility.SetPropValueLong(drRirekiInfo.Item("C_teiin_child").ToString())
                    .Body_length = Utility.SetPropValueLong(drRirekiInfo.Item("Body_length").ToString())
                    .Is_3d_body_length = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_body_length").ToString())
                    .Body_width = Utility.SetPropValueLong(drRirekiInfo.Item("Body_width").ToString())
                    .Is_3d_body_width = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_body_width").ToString())
                    .Body_height = Utility.SetPropValueLong(drRirekiInfo.Item("Body_height").ToString())
                    .Is_3d_body_height = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_body_height").ToString())
                    .C_body_length = Utility.SetPropValueLong(drRirekiInfo.Item("C_body_length").ToString())
                    .Is_3d_c_body_length = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_c_body_length").ToString())
                    .C_body_width = Utility.SetPropValueLong(drRirekiInfo.Item("C_body_width").ToString())
                    .Is_3d_c_body_width = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_c_body_width").ToString())
                    .C_body_height = Utility.SetPropValueLong(drRirekiInfo.Item("C_body_height").ToString())
                    .Is_3d_c_body_height = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_c_body_height").ToString())
                    .Inner_length = Utility.SetPropValueLong(drRirekiInfo.Item("Inner_length").ToString())
                    .Is_3d_inner_length = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_inner_length").ToString())
                    .Inner_width = Utility.SetPropValueLong(drRirekiInfo.Item("Inner_width").ToString())
                    .Is_3d_inner_width = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_inner_width").ToString())
                    .Inner_height = Utility.SetPropValueLong(drRirekiInfo.Item("Inner_height").ToString())
                    .Is_3d_inner_height = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_inner_height").ToString())
                    .C_inner_length = Utility.SetPropValueLong(drRirekiInfo.Item("C_inner_length").ToString())
                    .Is_3d_c_inner_length = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_c_inner_length").ToString())
                    .C_inner_width = Utility.SetPropValueLong(drRirekiInfo.Item("C_inner_width").ToString())
                    .Is_3d_c_inner_width = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_c_inner_width").ToString())
                    .C_inner_height = Utility.SetPropValueLong(drRirekiInfo.Item("C_inner_height").ToString())
                    .Is_3d_c_inner_height = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_c_inner_height").ToString())
                    .Fuel_kind = drRirekiInfo.Item("Fuel_kind").ToString
                    .Fuel_text = drRirekiInfo.Item("Fuel_text").ToString
                    ' Displacement and the other fields read with SetPropValueDouble keep their
                    ' fractional part; the rest are read as Long.
                    .Haikiryo = Utility.SetPropValueDouble(drRirekiInfo.Item("Haikiryo").ToString())
                    .Liter_kw = Utility.SetPropValueLong(drRirekiInfo.Item("Liter_kw").ToString())
                    .Is_rotary = Utility.SetPropValueLong(drRirekiInfo.Item("Is_rotary").ToString())
                    .Rotor_count = Utility.SetPropValueLong(drRirekiInfo.Item("Rotor_count").ToString())
                    .Body_color = drRirekiInfo.Item("Body_color").ToString
                    .Tank_count = Utility.SetPropValueLong(drRirekiInfo.Item("Tank_count").ToString())
                    .Tank_capa_1 = Utility.SetPropValueLong(drRirekiInfo.Item("Tank_capa_1").ToString())
                    .Tank_capa_2 = Utility.SetPropValueLong(drRirekiInfo.Item("Tank_capa_2").ToString())
                    .Tank_capa_3 = Utility.SetPropValueLong(drRirekiInfo.Item("Tank_capa_3").ToString())
                    .Tank_capa_4 = Utility.SetPropValueLong(drRirekiInfo.Item("Tank_capa_4").ToString())
                    .Tank_capa_5 = Utility.SetPropValueLong(drRirekiInfo.Item("Tank_capa_5").ToString())
                    .Tank_capa_6 = Utility.SetPropValueLong(drRirekiInfo.Item("Tank_capa_6").ToString())
                    .Tire_size_ff = drRirekiInfo.Item("Tire_size_ff").ToString
                    .Tire_size_fr = drRirekiInfo.Item("Tire_size_fr").ToString
                    .Tire_size_rf = drRirekiInfo.Item("Tire_size_rf").ToString
                    .Tire_size_rr = drRirekiInfo.Item("Tire_size_rr").ToString
                    .Road_index_ff = Utility.SetPropValueLong(drRirekiInfo.Item("Road_index_ff").ToString())
                    .Road_index_fr = Utility.SetPropValueLong(drRirekiInfo.Item("Road_index_fr").ToString())
                    .Road_index_rf = Utility.SetPropValueLong(drRirekiInfo.Item("Road_index_rf").ToString())
                    .Road_index_rr = Utility.SetPropValueLong(drRirekiInfo.Item("Road_index_rr").ToString())
                    .Jiku_jyu_ff = Utility.SetPropValueLong(drRirekiInfo.Item("Jiku_jyu_ff").ToString())
                    .Jiku_jyu_fr = Utility.SetPropValueLong(drRirekiInfo.Item("Jiku_jyu_fr").ToString())
                    .Jiku_jyu_rf = Utility.SetPropValueLong(drRirekiInfo.Item("Jiku_jyu_rf").ToString())
                    .Jiku_jyu_rr = Utility.SetPropValueLong(drRirekiInfo.Item("Jiku_jyu_rr").ToString())
                    .Jiku_jyu_total = Utility.SetPropValueLong(drRirekiInfo.Item("Jiku_jyu_total").ToString())
                    .Kyoyo_fuka_ff = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_ff").ToString())
                    .Kyoyo_fuka_fr = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_fr").ToString())
                    .Kyoyo_fuka_rf = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_rf").ToString())
                    .Kyoyo_fuka_rr = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_rr").ToString())
                    .Kyoyo_fuka_honsu_ff = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_honsu_ff").ToString())
                    .Kyoyo_fuka_honsu_fr = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_honsu_fr").ToString())
                    .Kyoyo_fuka_honsu_rf = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_honsu_rf").ToString())
                    .Kyoyo_fuka_honsu_rr = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_honsu_rr").ToString())
                    .Kyoyo_fuka_keisu_ff = Utility.SetPropValueDouble(drRirekiInfo.Item("Kyoyo_fuka_keisu_ff").ToString())
                    .Kyoyo_fuka_keisu_fr = Utility.SetPropValueDouble(drRirekiInfo.Item("Kyoyo_fuka_keisu_fr").ToString())
                    .Kyoyo_fuka_keisu_rf = Utility.SetPropValueDouble(drRirekiInfo.Item("Kyoyo_fuka_keisu_rf").ToString())
                    .Kyoyo_fuka_keisu_rr = Utility.SetPropValueDouble(drRirekiInfo.Item("Kyoyo_fuka_keisu_rr").ToString())
                    .Kyoyo_fuka_total_ff = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_total_ff").ToString())
                    .Kyoyo_fuka_total_fr = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_total_fr").ToString())
                    .Kyoyo_fuka_total_rf = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_total_rf").ToString())
                    .Kyoyo_fuka_total_rr = Utility.SetPropValueLong(drRirekiInfo.Item("Kyoyo_fuka_total_rr").ToString())
                    .Kyoyo_fuka_kigo_ff = drRirekiInfo.Item("Kyoyo_fuka_kigo_ff").ToString
                    .Kyoyo_fuka_kigo_fr = drRirekiInfo.Item("Kyoyo_fuka_kigo_fr").ToString
                    .Kyoyo_fuka_kigo_rf = drRirekiInfo.Item("Kyoyo_fuka_kigo_rf").ToString
                    .Kyoyo_fuka_kigo_rr = drRirekiInfo.Item("Kyoyo_fuka_kigo_rr").ToString
                    .Is_single_ff = Utility.SetPropValueLong(drRirekiInfo.Item("Is_single_ff").ToString())
                    .Is_single_fr = Utility.SetPropValueLong(drRirekiInfo.Item("Is_single_fr").ToString())
                    .Is_single_rf = Utility.SetPropValueLong(drRirekiInfo.Item("Is_single_rf").ToString())
                    .Is_single_rr = Utility.SetPropValueLong(drRirekiInfo.Item("Is_single_rr").ToString())
                    .Kyoyo_fuka_speed = drRirekiInfo.Item("Kyoyo_fuka_speed").ToString
                    .Kaizo_gengo = Utility.SetPropValueLong(drRirekiInfo.Item("Kaizo_gengo").ToString())
                    .Kaizo_year = Utility.SetPropValueLong(drRirekiInfo.Item("Kaizo_year").ToString())
                    .Kaizo_month = Utility.SetPropValueLong(drRirekiInfo.Item("Kaizo_month").ToString())
                    .Kaizo_day = Utility.SetPropValueLong(drRirekiInfo.Item("kaizo_day").ToString())
                    .Kessai_shikyoku = drRirekiInfo.Item("kessai_shikyoku").ToString
                    .Kaizo_document_no = drRirekiInfo.Item("Kaizo_document_no").ToString
                    .Wheelbase_f_12 = Utility.SetPropValueLong(drRirekiInfo.Item("Wheelbase_f_12").ToString())
                    .Is_3d_wheelbase_f_12 = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_wheelbase_f_12").ToString())
                    .Wheelbase_r_12 = Utility.SetPropValueLong(drRirekiInfo.Item("Wheelbase_r_12").ToString())
                    .Is_3d_wheelbase_r_12 = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_wheelbase_r_12").ToString())
                    .Wheelbase_r_23 = Utility.SetPropValueLong(drRirekiInfo.Item("Wheelbase_r_23").ToString())
                    .Wheelbase_r_34 = Utility.SetPropValueLong(drRirekiInfo.Item("Wheelbase_r_34").ToString())
                    .Wheelbase_max = Utility.SetPropValueLong(drRirekiInfo.Item("Wheelbase_max").ToString())
                    .Is_3d_wheelbase_max = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_wheelbase_max").ToString())
                    .Trailer_length = Utility.SetPropValueLong(drRirekiInfo.Item("Trailer_length").ToString())
                    .Wheelbase_calc = Utility.SetPropValueDouble(drRirekiInfo.Item("Wheelbase_calc").ToString())
                    .Keisha_kind_right = Utility.SetPropValueLong(drRirekiInfo.Item("Keisha_kind_right").ToString())
                    .Keisha_angle_right = Utility.SetPropValueLong(drRirekiInfo.Item("Keisha_angle_right").ToString())
                    .Keisha_kind_left = Utility.SetPropValueLong(drRirekiInfo.Item("Keisha_kind_left").ToString())
                    .Keisha_angle_left = Utility.SetPropValueLong(drRirekiInfo.Item("Keisha_angle_left").ToString())
                    .Overhang = Utility.SetPropValueLong(drRirekiInfo.Item("Overhang").ToString())
                    .Is_3d_overhang = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_overhang").ToString())
                    .Overhang_inner = Utility.SetPropValueLong(drRirekiInfo.Item("Overhang_inner").ToString())
                    .Is_3d_overhang_inner = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_overhang_inner").ToString())
                    .Overhang_hantei = Utility.SetPropValueLong(drRirekiInfo.Item("Overhang_hantei").ToString())
                    .Kajyu_ratio = Utility.SetPropValueLong(drRirekiInfo.Item("Kajyu_ratio").ToString())
                    .Kind_kajyu_ratio = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_kajyu_ratio").ToString())
                    .C_kajyu_ratio = Utility.SetPropValueLong(drRirekiInfo.Item("C_kajyu_ratio").ToString())
                    .Kind_c_kajyu_ratio = Utility.SetPropValueLong(drRirekiInfo.Item("Kind_c_kajyu_ratio").ToString())
                    .Carrier_offset = Utility.SetPropValueDouble(drRirekiInfo.Item("Carrier_offset").ToString())
                    .Is_3d_carrier_offset = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_carrier_offset").ToString())
                    .C_carrier_offset = Utility.SetPropValueDouble(drRirekiInfo.Item("C_carrier_offset").ToString())
                    .Is_3d_c_carrier_offset = Utility.SetPropValueLong(drRirekiInfo.Item("Is_3d_c_carrier_offset").ToString())
                    .C_overhang = Utility.SetPropValueLong(drRirekiInfo.Item("C_overhang").ToString())
                    .C_overhang_inner = Utility.SetPropValueLong(drRirekiInfo.Item("C_overhang_inner").ToString())
                    .Tank_offset1 = Utility.SetPropValueLong(drRirekiInfo.Item("Tank_offset1").ToString())
                    .Tank_offset2 = Utility.SetPropValueLong(drRirekiInfo.Item("Tank_offset2").ToString())
                    .Has_tegaki_kensa = Utility.SetPropValueLong(drRirekiInfo.Item("Has_tegaki_kensa").ToString())
                    .Tegaki_kensa_count = Utility.SetPropValueLong(drRirekiInfo.Item("Tegaki_kensa_count").ToString())
                    .Has_kikai_kensa = Utility.SetPropValueLong(drRirekiInfo.Item("Has_kikai_kensa").ToString())
                    .Kikai_kensa_count = Utility.SetPropValueLong(drRirekiInfo.Item("Kikai_kensa_count").ToString())
                    .Biko_text = drRirekiInfo.Item("Biko_text").ToString
                    ' The entry-staff ID and the entry date are filled from the Uketsuke columns
                    ' of the history row.
                    .Entry_shokuin_id = drRirekiInfo.Item("Uketsuke_shokuin_id").ToString
                    .Entry_date = Utility.SetPropValueDate(drRirekiInfo.Item("Uketsuke_date").ToString())
                    .Hantei = drRirekiInfo.Item("Hantei").ToString
                    .Hantei_shokuin_id = drRirekiInfo.Item("Hantei_shokuin_id").ToString
                    .Hantei_date = Utility.SetPropValueDate(drRirekiInfo.Item("Hantei_date").ToString())
                    .Jiku_jyu_f = Utility.SetPropValueLong(drRirekiInfo.Item("Jiku_jyu_f").ToString())
                    .Jiku_jyu_r = Utility.SetPropValueLong(drRirekiInfo.Item("Jiku_jyu_r").ToString())
                End With
            Next
            ' 計測履歴情報が見つからない場合、計測履歴情報にNULLを設定
            For i = 0 To blnRireki.GetUpperBound(0)
                ' A slot left unmarked becomes Nothing. setBikoInfo relies on this to skip remark
                ' building for it.
                If (blnRireki(i) = False) Then
                    m_TblKeisoku(i) = Nothing
                End If
            Next
        Catch ex As Exception
            ' Logs the exception and throws it again; ReadXmlFile then logs and throws it once
            ' more.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 計測オフセット設定
    ''' </summary>
    Private Sub setKeisokuOffset(ByVal dtOffset As DataTable)
        ' Places each offset row into the grid cell chosen by shogenid and list_id. Invalid rows
        ' are skipped, and cells with no row in the XML keep their earlier contents.
        Dim strShogenid As String = String.Empty
        Dim strListid As String = String.Empty
        Dim intShogenid As Integer = -1
        Dim intListid As Integer = -1

        Try
            log4.Info("開始")
            For Each drOffset As DataRow In dtOffset.Rows()
                ' 計測オフセット、変換エラー時は処理スキップ
                strShogenid = drOffset.Item("shogenid").ToString
                If Not IsNumeric(strShogenid) Then
                    Continue For
                End If
                intShogenid = CType(strShogenid, Integer)
                ' Bounds match the grid's first dimension: shogenid 1 to 6.
                If (intShogenid < 1 OrElse 6 < intShogenid) Then
                    Continue For
                End If
                strListid = drOffset.Item("list_id").ToString
                If Not IsNumeric(strListid) Then
                    Continue For
                End If
                intListid = CType(strListid, Integer)
                ' Bounds match the second dimension: list_id 1 to 20. For example, list_id 21 is
                ' skipped and 20 uses column 19.
                If (intListid < 1 OrElse 20 < intListid) Then
                    Continue For
                End If

                With m_tblOffset(intShogenid - 1, intListid - 1)
                    .Jimusho_code = drOffset.Item("jimusho_code").ToString
                    .Shaken_id = Utility.SetPropValueLong(drOffset.Item("shaken_id").ToString)
                    .Tsusan_count = Utility.SetPropValueLong(drOffset.Item("tsusan_count").ToString)
                    .List_id = Utility.SetPropValueLong(drOffset.Item("list_id").ToString)
                    .Adult = Utility.SetPropValueLong(drOffset.Item("adult").ToString)
                    .Child = Utility.SetPropValueLong(drOffset.Item("child").ToString)
                    .Offset = Utility.SetPropValueDouble(drOffset.Item("offset").ToString)
                    .Is_normal = Utility.SetPropValueLong(drOffset.Item("is_normal").ToString)
                    ' Only 2 is kept as a distinct state; 0, 3 or an unparsed value all become 1.
                    If Not (.Is_normal = 2) Then
                        .Is_normal = 1
                    End If
                    .Input_Kind = Utility.SetPropValueLong(drOffset.Item("input_kind").ToString)
                End With
            Next
        Catch ex As Exception
            ' This method logs 終了 in both the catch block and after the Try, so each path logs it
            ' once.
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try

        log4.Info("終了")
    End Sub

    ''' <summary>
    ''' 法人端末からのメッセージ設定
    ''' </summary>
    Private Sub setHojinUkeList(ByVal dtUkeokuri As DataTable)
        ' Builds the message_kind 2 text from the mousiuke rows. Staff IDs are turned into names
        ' and entry-function codes into code text, using two tables loaded once at the start
        ' rather than one query per row.
        Dim dtCode As System.Data.DataTable
        Dim dtSyokuin As System.Data.DataTable
        Dim lngMessage As Long = 0
        Dim drMessageKind As DataRow()
        Dim drEntryFunc As DataRow()
        Dim strParameter As String
        Dim sbQuery As System.Text.StringBuilder
        Dim sbQuerySyokuin As System.Text.StringBuilder
        Dim strMsgUkeOkuriHojin As String = String.Empty
        Dim strMsg As String = String.Empty
        Dim intCnt As Integer = 0
        Dim strSyokuinName As String = String.Empty
        Dim strEntryFuncText As String = String.Empty
        Dim strMessageText As String = String.Empty
        Dim objDataRow As DataRow
        Dim objSyori As New DBAccess(m_strConnection)

        ' Cleared before the Try, so a failure leaves the property empty rather than holding the
        ' previous read's text.
        m_strMsgHojin = String.Empty
        Try
            log4.Info("開始")

            ' ------ １．対象のコード名称をテーブルから取得する。 ------
            objSyori.Open()
            sbQuery = New System.Text.StringBuilder()
            sbQuery.Append(" SELECT")
            sbQuery.Append(" LIST_CODE,")           ' -- コード名称リストコード
            sbQuery.Append(" LIST_TEXT")            ' -- コード名称
            sbQuery.Append(" FROM")
            sbQuery.Append(" M_CODE")
            sbQuery.Append(" WHERE 1 = 1")
            ' Loads every code of group C010 once; entry_function values are matched against
            ' LIST_CODE in memory below.
            sbQuery.Append(" AND GROUP_ID = " + Utility.AddSQuot("C010"))

            ' ------ 実行 ------ 
            dtCode = objSyori.ExecRTbl(sbQuery.ToString)

            ' ------ ２．職員IDに該当する職員名を取得。 ------
            sbQuerySyokuin = New System.Text.StringBuilder()
            sbQuerySyokuin.Append(" SELECT")
            sbQuerySyokuin.Append(" SHOKUIN_ID,")           ' -- 職員ID
            sbQuerySyokuin.Append(" SHOKUIN_NAME")            ' -- 職員名
            sbQuerySyokuin.Append(" FROM")
            ' Loads the whole staff table with no filter, so later lookups need no further
            ' database calls.
            sbQuerySyokuin.Append(" M_SHOKUIN")
            ' ------ 実行 ------ 
            dtSyokuin = objSyori.ExecRTbl(sbQuerySyokuin.ToString)


            ' ------ ３．申請中のメッセージを取得 ------ 
            For Each objDataRow In dtUkeokuri.Rows()

                Try
                    ' A message_kind that does not parse as Long is treated as 0, so the row is
                    ' ignored instead of stopping the loop.
                    lngMessage = Long.Parse(objDataRow.Item("message_kind").ToString())
                Catch ex As Exception
                    log4.Warn("エクセプション", ex)
                    ' エラーの場合、０を設定する
                    lngMessage = 0
                End Try

                If (lngMessage = 2) Then
                    ' 職員ID
                    strParameter = "SHOKUIN_ID = '" + objDataRow.Item("create_shokuin_id").ToString.Replace("'", "''") + "'"

                    drEntryFunc = dtSyokuin.Select(strParameter)

                    ' 取得した件数が0件より大きい時、職員名を設定する。
                    If (drEntryFunc.Length > 0) Then
                        '職員名
                        strSyokuinName = drEntryFunc(0).Item("SHOKUIN_NAME").ToString
                    Else
                        '該当するデータが存在しない場合、職員IDをそのまま出力
                        strSyokuinName = objDataRow.Item("create_shokuin_id").ToString
                    End If

                    ' 投稿機能区分
                    strParameter = "LIST_CODE = '" + objDataRow.Item("entry_function").ToString.Replace("'", "''") + "'"
                    ' Uses the same quote doubling for the code lookup. A code with no match in
                    ' C010 adds an empty text part.
                    drMessageKind = dtCode.Select(strParameter)

                    ' コードテーブルより取得した件数が0件より大きい時、コード名称を設定する。
                    If (drMessageKind.Length > 0) Then
                        'コード名称
                        strEntryFuncText = drMessageKind(0).Item("LIST_TEXT").ToString
                    Else
                        '該当するデータが存在しない場合、ブランク出力
                        strEntryFuncText = String.Empty
                    End If

                    'メッセージ
                    strMessageText = objDataRow.Item("message").ToString
                    ' 職員名:コード名称[メッセージ]
                    strMsg = strSyokuinName + ":" + strEntryFuncText + "[" + strMessageText + "]"

                    ' The first message starts the text and later ones follow a newline. For
                    ' example, two rows give "A:X[m1]" + newline + "B:Y[m2]".
                    If (intCnt = 0) Then
                        strMsgUkeOkuriHojin = strMsg
                    Else
                        strMsgUkeOkuriHojin += vbNewLine
                        strMsgUkeOkuriHojin += strMsg
                    End If

                    intCnt = intCnt + 1
                End If
            Next

            m_strMsgHojin = strMsgUkeOkuriHojin

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' Closes the connection opened for the two lookups, whether the loop ended normally or
            ' threw.
            objSyori.Close()
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 国交代行端末からのメッセージ設定
    ''' </summary>
    Private Sub setCountryUke(ByVal dtUkeokuri As DataTable)
        ' Keeps only the first mousiuke row with message_kind 1; any later kind 1 rows are
        ' ignored.
        Dim lngMessage As Long = 0
        m_strMsgKuni = String.Empty
        Try
            log4.Info("開始")
            For Each drUkeokuri As DataRow In dtUkeokuri.Rows()
                Try
                    ' A value that does not parse becomes 0 and cannot match 1, so the row is
                    ' skipped.
                    lngMessage = Long.Parse(drUkeokuri.Item("message_kind").ToString())
                Catch ex As Exception
                    log4.Warn("エクセプション", ex)
                    ' エラーの場合、０を設定する
                    lngMessage = 0
                End Try
                If (lngMessage = 1) Then
                    m_strMsgKuni = drUkeokuri.Item("message").ToString

                    ' Exit Sub inside the Try still runs the Finally block, so 終了 is logged.
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' メッセージの警告理由
    ''' </summary>
    Private Sub createMessageReason()
        ' 変数宣言
        Dim objSyori As New DBAccess(m_strConnection)

        ' Turns the reason code in the first flagged-vehicle row into display text.
        ' JudgeFushinSharyo must already have filled m_dtFushinSharyo with a row; otherwise
        ' Rows(0) fails and the exception is thrown again.
        Try
            Dim objCode As New TblMCode
            Dim lngRtn As Long = 0

            log4.Info("開始")

            objSyori.Open()

            ' ------ １．コード名称取得 ------
            objCode.Group_id = "C013"
            objCode.List_code = m_dtFushinSharyo.Rows(0).Item("REASON").ToString
            ' SelectItemList fills List_text on objCode from code group C013 and the REASON value.
            lngRtn = objCode.SelectItemList(objSyori)

            ' コード名称の設定
            m_strReason = cstMESSAGE_REASON + objCode.List_text

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            objSyori.Close()
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' メッセージの作成（照会条件）
    ''' </summary>
    Private Sub createMessageCondition()
        ' Lengths are measured in bytes under code page 932, so a character that encodes to two
        ' bytes takes two positions of each fixed width below.
        Dim objEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        Dim strShadaiNo As String = m_strShadaiNo
        Dim strSerialNo As String = m_strSerialNo
        Dim strNoPlateShikyoku As String = m_strNoPlateShikyoku
        Dim strNoPlateBunrui As String = m_strNoPlateBunrui
        Dim strNoPlateKana As String = m_strNoPlateKana
        Dim strNoPlateBango As String = m_strNoPlateBango
        Try
            log4.Info("開始")
            ' ------ １．条件を生成 ------
            strShadaiNo = m_strDakoku_1 + m_strShadaiNo + m_strDakoku_2
            ' ------ 生成メッセージの初期設定 ------
            m_strCondition = "照会条件: "

            ' 車台番号－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
            ' 車台番号
            Do Until (objEnc.GetByteCount(strShadaiNo) >= 23)
                strShadaiNo = strShadaiNo + " "
            Loop
            ' シリアル番号
            Do Until (objEnc.GetByteCount(strSerialNo) >= 23)
                strSerialNo = strSerialNo + " "
            Loop
            ' 登録番号（士郷）
            Do Until (objEnc.GetByteCount(strNoPlateShikyoku) >= 8)
                strNoPlateShikyoku = strNoPlateShikyoku + " "
            Loop
            ' 登録番号（分類）
            Do Until (objEnc.GetByteCount(strNoPlateBunrui) >= 3)
                strNoPlateBunrui = strNoPlateBunrui + " "
            Loop
            ' 登録番号（かな）
            Do Until (objEnc.GetByteCount(strNoPlateKana) >= 2)
                strNoPlateKana = strNoPlateKana + " "
            Loop
            ' 登録番号（一連指定番号）
            Do Until (objEnc.GetByteCount(strNoPlateBango) >= 4)
                strNoPlateBango = " " + strNoPlateBango
            Loop

            ' メッセージに条件を追加
            m_strCondition = m_strCondition + _
                                       cstMESSAGE_SHADAI + strShadaiNo + _
                                       " シリアル番号:" + strSerialNo + _
                                       " 登録番号:" + strNoPlateShikyoku + _
                                       " " + strNoPlateBunrui + _
                                       " " + strNoPlateKana + _
                                       " " + strNoPlateBango
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub
#End Region

#Region "公開メソッド"
    ''' <summary>
    ''' 照会結果XMLファイルを読み込み、照会情報を設定する
    ''' </summary>
    ''' <param name="strCode">照会用のメッセージコード</param>
    ''' <returns>True：読込成功　False：対象データなし</returns>
    Public Function ReadXmlFile(ByVal strCode As String) As Boolean
        ' Loads the result XML and filters out records whose HANTEI is empty. The table whose
        ' filtered count is checked depends on ShokaiShinsaBunrui. Returns False after showing a
        ' message when nothing is left. On success it refreshes the appearance and review tables
        ' from the check_* tables.
        Dim dsXml As New DataSet
        ' strCode is used only to build the caption for the no-data message, and that caption's
        ' first four characters are logged as the screen ID.
        Dim strFormCaption As String = strCode + cstFORM_TITLE_RESULT
        ' Connection used only by Utility.ChangeMCode for the C025 position lookups below; the
        ' Finally block closes it.
        Dim objDba As New DBAccess(m_strConnection)

        Try
            Dim dtClipnut As DataTable
            Dim dtDimensionWeight As DataTable
            Dim dtJwlMark As DataTable
            Dim dtKaitentoshutsu As DataTable
            Dim dtKashikosen As DataTable
            Dim dtKinso As DataTable
            Dim dtSaiteichijoko As DataTable
            Dim dtShikidokei As DataTable
            Dim dtShinsa As DataTable
            Dim intCount As Integer
            Dim intIdx As Integer
            Dim intOptionNo As Integer
            Dim dblValue As Double
            Dim dblX1 As Double
            Dim dblY1 As Double
            Dim dblX2 As Double
            Dim dblY2 As Double
            Dim dblFront As Double
            Dim dblLeft As Double
            Dim dblRight As Double
            Dim drSrc As DataRow
            Dim drNew As DataRow

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strCode"), "{1}", strCode))

            ' XMLファイル読込（外部エンティティは解決しない）
            Dim objSettings As New System.Xml.XmlReaderSettings
            objSettings.DtdProcessing = System.Xml.DtdProcessing.Ignore
            objSettings.XmlResolver = Nothing
            ' The Using block disposes of the reader before any table is processed.
            Using objReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(m_strXmlFile, objSettings)
                dsXml.ReadXml(objReader)
            End Using

            intCount = 0
            ' On this path the file must contain hoan_shinsa and the six other *_shinsa tables,
            ' aligned row for row, because one index deletes the matching row in all seven.
            If (m_intShokaiShinsaBunrui = 1) Then
                ' 判定が未設定の保安審査データを削除
                intIdx = dsXml.Tables("hoan_shinsa").Rows.Count - 1
                ' Walks from the last row to the first, so deleting a row does not move the rows
                ' still to be checked.
                Do While intIdx >= 0
                    If Utility.IsNull(dsXml.Tables("hoan_shinsa").Rows(intIdx).Item("HANTEI").ToString) Then
                        dsXml.Tables("hoan_shinsa").Rows(intIdx).Delete()
                        dsXml.Tables("wa_shinsa").Rows(intIdx).Delete()
                        dsXml.Tables("br_shinsa").Rows(intIdx).Delete()
                        dsXml.Tables("sp_shinsa").Rows(intIdx).Delete()
                        dsXml.Tables("hl_shinsa").Rows(intIdx).Delete()
                        dsXml.Tables("pmds_shinsa").Rows(intIdx).Delete()
                        dsXml.Tables("xt_shinsa").Rows(intIdx).Delete()
                    End If
                    intIdx = intIdx - 1
                Loop
                intCount = dsXml.Tables("hoan_shinsa").Rows.Count
                ' With every hoan_shinsa row filtered out, shows message E011 and returns False;
                ' no internal state changes on this path.
                If (intCount = 0) Then
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strFormCaption.Substring(0, 4)))
                    FormC903.Show(strFormCaption, cstDISP_TITLE, cstC500_E011, Nothing, False, False, 0)
                    log4.Debug(Replace("戻り値={0}", "{0}", "False"))
                    ReadXmlFile = False
                    Exit Function
                End If
            Else
                ' 判定が未設定の計測履歴データを削除
                intIdx = dsXml.Tables(cstXML_TABLE_NAME_RIREKI).Rows.Count - 1
                ' Only the rireki table is filtered here. shaken, offset and mousiuke rows are
                ' kept as loaded.
                Do While intIdx >= 0
                    If Utility.IsNull(dsXml.Tables(cstXML_TABLE_NAME_RIREKI).Rows(intIdx).Item("HANTEI").ToString) Then
                        dsXml.Tables(cstXML_TABLE_NAME_RIREKI).Rows(intIdx).Delete()
                    End If
                    intIdx = intIdx - 1
                Loop
                intCount = dsXml.Tables(cstXML_TABLE_NAME_RIREKI).Rows.Count
                ' With no rireki row left, shows message E012 and returns False before any state
                ' changes.
                If (intCount = 0) Then
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strFormCaption.Substring(0, 4)))
                    FormC903.Show(strFormCaption, cstDISP_TITLE, cstC500_E012, Nothing, False, False, 0)
                    log4.Debug(Replace("戻り値={0}", "{0}", "False"))
                    ReadXmlFile = False
                    Exit Function
                End If
            End If

            If (m_intShokaiShinsaBunrui = 1) Then
                ' This path keeps only the DataSet. History, offsets, messages and remarks keep
                ' the values from any earlier read.
                m_dsXmlData = dsXml.Copy()
            Else
                ' The order matters: setBikoInfo reads the slots that setKeisokuRireki has just
                ' filled or set to Nothing.
                setKeisokuRireki(dsXml.Tables(cstXML_TABLE_NAME_SHAKEN), dsXml.Tables(cstXML_TABLE_NAME_RIREKI))
                setKeisokuOffset(dsXml.Tables(cstXML_TABLE_NAME_OFFSET))
                setHojinUkeList(dsXml.Tables(cstXML_TABLE_NAME_MOUSIUKE))
                ' Both message builders read the same mousiuke table and split it by message_kind,
                ' 2 and 1.
                setCountryUke(dsXml.Tables(cstXML_TABLE_NAME_MOUSIUKE))
                setBikoInfo(dsXml.Tables("bikoran"))
                m_dsXmlData = dsXml.Copy()
            End If

            ' ------ 外観情報：前回の読込分を消す ------
            For intIdx = 0 To m_dtGaikanJyoho.Length - 1
                ' Clearing keeps the columns and removes the rows, so the six tables can be
                ' refilled without being rebuilt.
                m_dtGaikanJyoho(intIdx).Clear()
            Next

            ' ------ 外観情報：最低地上高 ------
            dtSaiteichijoko = dsXml.Tables("check_saiteichijoko")
            For Each drSrc In dtSaiteichijoko.Rows
                ' A row whose OPTION_NO does not parse is skipped. A parsed value outside 1 to 6
                ' indexes outside the six-table array, which throws and fails the whole read.
                If Integer.TryParse(drSrc("OPTION_NO").ToString, intOptionNo) Then
                    drNew = m_dtGaikanJyoho(intOptionNo - 1).NewRow()
                    drNew("Gaikanmei") = "最低地上高"
                    drNew("EntryDate") = drSrc("ENTRY_DATE")
                    ' Each GetSyokuinMei call runs its own query, so every appearance row adds two
                    ' database queries.
                    drNew("EntryShokuninmei") = GetSyokuinMei(drSrc("ENTRY_SHOKUIN_ID").ToString)
                    drNew("KakuninDate") = drSrc("CHECKDATE")
                    drNew("KakuninShokuninmei") = GetSyokuinMei(drSrc("SHOKUIN_ID").ToString)
                    ' GaikanShubetsuCode records which check produced the row, numbered 1 to 8 in
                    ' the order of the blocks in this method.
                    drNew("GaikanShubetsuCode") = 1
                    ' If TryParse fails it sets dblValue to 0, so an empty or unparsable
                    ' MEASURE_VALUE is shown as "0". This also keeps a value left from an earlier
                    ' row from carrying over.
                    Double.TryParse(drSrc("MEASURE_VALUE").ToString, dblValue)
                    drNew("Hyojichi1") = dblValue.ToString
                    drNew("Hyojichi2") = String.Empty
                    drNew("Hyojichi3") = String.Empty
                    drNew("Hyojichi4") = String.Empty
                    drNew("Hyojichi5") = String.Empty
                    drNew("Hyojichi6") = String.Empty
                    m_dtGaikanJyoho(intOptionNo - 1).Rows.Add(drNew)
                    ' Called after each added row, so all rows in these tables stay in the
                    ' Unchanged state.
                    m_dtGaikanJyoho(intOptionNo - 1).AcceptChanges()
                End If
            Next

            ' ------ 外観情報：回転部分突出 ------
            dtKaitentoshutsu = dsXml.Tables("check_kaitentoshutsu")
            For Each drSrc In dtKaitentoshutsu.Rows
                If Integer.TryParse(drSrc("OPTION_NO").ToString, intOptionNo) Then
                    drNew = m_dtGaikanJyoho(intOptionNo - 1).NewRow()
                    drNew("Gaikanmei") = "回転部分突出"
                    drNew("EntryDate") = drSrc("ENTRY_DATE")
                    drNew("EntryShokuninmei") = GetSyokuinMei(drSrc("ENTRY_SHOKUIN_ID").ToString)
                    drNew("KakuninDate") = drSrc("CHECKDATE")
                    drNew("KakuninShokuninmei") = GetSyokuinMei(drSrc("SHOKUIN_ID").ToString)
                    drNew("GaikanShubetsuCode") = 2
                    ' These corner values are copied as stored, without number conversion, unlike
                    ' the parsed fields of the other checks.
                    drNew("Hyojichi1") = drSrc("FRONT_LEFT")
                    drNew("Hyojichi2") = drSrc("FRONT_RIGHT")
                    drNew("Hyojichi3") = drSrc("REAR_RIGHT")
                    drNew("Hyojichi4") = drSrc("REAR_LEFT")
                    drNew("Hyojichi5") = String.Empty
                    drNew("Hyojichi6") = String.Empty
                    m_dtGaikanJyoho(intOptionNo - 1).Rows.Add(drNew)
                    m_dtGaikanJyoho(intOptionNo - 1).AcceptChanges()
                End If
            Next

            ' ------ 外観情報：近接排気騒音 ------
            dtKinso = dsXml.Tables("check_kinso")
            For Each drSrc In dtKinso.Rows
                If Integer.TryParse(drSrc("OPTION_NO").ToString, intOptionNo) Then
                    drNew = m_dtGaikanJyoho(intOptionNo - 1).NewRow()
                    drNew("Gaikanmei") = "近接排気騒音"
                    drNew("EntryDate") = drSrc("ENTRY_DATE")
                    drNew("EntryShokuninmei") = GetSyokuinMei(drSrc("ENTRY_SHOKUIN_ID").ToString)
                    drNew("KakuninDate") = drSrc("CHECKDATE")
                    drNew("KakuninShokuninmei") = GetSyokuinMei(drSrc("SHOKUIN_ID").ToString)
                    drNew("GaikanShubetsuCode") = 3
                    drNew("Hyojichi1") = drSrc("MEASURE_VALUE1")
                    drNew("Hyojichi2") = drSrc("MEASURE_VALUE2")
                    ' Only the average is parsed, so it shows "0" when unparsable; the two
                    ' measurements and the count are copied as stored.
                    Double.TryParse(drSrc("AVERAGE_VALUE").ToString, dblValue)
                    drNew("Hyojichi3") = dblValue.ToString
                    drNew("Hyojichi4") = drSrc("REV_COUNT")
                    drNew("Hyojichi5") = String.Empty
                    drNew("Hyojichi6") = String.Empty
                    m_dtGaikanJyoho(intOptionNo - 1).Rows.Add(drNew)
                    m_dtGaikanJyoho(intOptionNo - 1).AcceptChanges()
                End If
            Next

            ' ------ 外観情報：色度計 ------
            dtShikidokei = dsXml.Tables("check_shikidokei")
            For Each drSrc In dtShikidokei.Rows
                If Integer.TryParse(drSrc("OPTION_NO").ToString, intOptionNo) Then
                    drNew = m_dtGaikanJyoho(intOptionNo - 1).NewRow()
                    drNew("Gaikanmei") = "色度計"
                    drNew("EntryDate") = drSrc("ENTRY_DATE")
                    drNew("EntryShokuninmei") = GetSyokuinMei(drSrc("ENTRY_SHOKUIN_ID").ToString)
                    drNew("KakuninDate") = drSrc("CHECKDATE")
                    drNew("KakuninShokuninmei") = GetSyokuinMei(drSrc("SHOKUIN_ID").ToString)
                    drNew("GaikanShubetsuCode") = 4
                    ' The two measurement positions are turned into display text through code
                    ' group C025; the four coordinates are parsed, with 0 on failure.
                    drNew("Hyojichi1") = Utility.ChangeMCode(objDba, "C025", drSrc("MEASURE_POSITION1").ToString, 0)
                    Double.TryParse(drSrc("MEASURE_VALUE_X1").ToString, dblX1)
                    drNew("Hyojichi2") = dblX1.ToString
                    Double.TryParse(drSrc("MEASURE_VALUE_Y1").ToString, dblY1)
                    drNew("Hyojichi3") = dblY1.ToString
                    drNew("Hyojichi4") = Utility.ChangeMCode(objDba, "C025", drSrc("MEASURE_POSITION2").ToString, 0)
                    Double.TryParse(drSrc("MEASURE_VALUE_X2").ToString, dblX2)
                    drNew("Hyojichi5") = dblX2.ToString
                    Double.TryParse(drSrc("MEASURE_VALUE_Y2").ToString, dblY2)
                    drNew("Hyojichi6") = dblY2.ToString
                    m_dtGaikanJyoho(intOptionNo - 1).Rows.Add(drNew)
                    m_dtGaikanJyoho(intOptionNo - 1).AcceptChanges()
                End If
            Next

            ' ------ 外観情報：可視光線透過率 ------
            dtKashikosen = dsXml.Tables("check_kashikosen")
            For Each drSrc In dtKashikosen.Rows
                If Integer.TryParse(drSrc("OPTION_NO").ToString, intOptionNo) Then
                    drNew = m_dtGaikanJyoho(intOptionNo - 1).NewRow()
                    drNew("Gaikanmei") = "可視光線透過率"
                    drNew("EntryDate") = drSrc("ENTRY_DATE")
                    drNew("EntryShokuninmei") = GetSyokuinMei(drSrc("ENTRY_SHOKUIN_ID").ToString)
                    drNew("KakuninDate") = drSrc("CHECKDATE")
                    drNew("KakuninShokuninmei") = GetSyokuinMei(drSrc("SHOKUIN_ID").ToString)
                    drNew("GaikanShubetsuCode") = 5
                    ' Each side is parsed into its own variable, so a failed parse shows "0"
                    ' rather than another side's value.
                    Double.TryParse(drSrc("FRONT_SIDE").ToString, dblFront)
                    drNew("Hyojichi1") = dblFront.ToString
                    Double.TryParse(drSrc("LEFT_SIDE").ToString, dblLeft)
                    drNew("Hyojichi2") = dblLeft.ToString
                    Double.TryParse(drSrc("RIGHT_SIDE").ToString, dblRight)
                    drNew("Hyojichi3") = dblRight.ToString
                    drNew("Hyojichi4") = String.Empty
                    drNew("Hyojichi5") = String.Empty
                    drNew("Hyojichi6") = String.Empty
                    m_dtGaikanJyoho(intOptionNo - 1).Rows.Add(drNew)
                    m_dtGaikanJyoho(intOptionNo - 1).AcceptChanges()
                End If
            Next

            ' ------ 外観情報：JWLマーク ------
            dtJwlMark = dsXml.Tables("check_jwl_mark")
            For Each drSrc In dtJwlMark.Rows
                If Integer.TryParse(drSrc("OPTION_NO").ToString, intOptionNo) Then
                    drNew = m_dtGaikanJyoho(intOptionNo - 1).NewRow()
                    drNew("Gaikanmei") = "JWLマーク"
                    drNew("EntryDate") = drSrc("ENTRY_DATE")
                    drNew("EntryShokuninmei") = GetSyokuinMei(drSrc("ENTRY_SHOKUIN_ID").ToString)
                    drNew("KakuninDate") = drSrc("CHECKDATE")
                    drNew("KakuninShokuninmei") = GetSyokuinMei(drSrc("SHOKUIN_ID").ToString)
                    drNew("GaikanShubetsuCode") = 6
                    drNew("Hyojichi1") = drSrc("FRONT_LEFT")
                    drNew("Hyojichi2") = drSrc("FRONT_RIGHT")
                    ' Column order here is front-left, front-right, rear-left, rear-right; the
                    ' kaitentoshutsu block above puts rear-right before rear-left.
                    drNew("Hyojichi3") = drSrc("REAR_LEFT")
                    drNew("Hyojichi4") = drSrc("REAR_RIGHT")
                    drNew("Hyojichi5") = String.Empty
                    drNew("Hyojichi6") = String.Empty
                    m_dtGaikanJyoho(intOptionNo - 1).Rows.Add(drNew)
                    m_dtGaikanJyoho(intOptionNo - 1).AcceptChanges()
                End If
            Next

            ' ------ 外観情報：クリップナット ------
            dtClipnut = dsXml.Tables("check_clipnut")
            For Each drSrc In dtClipnut.Rows
                If Integer.TryParse(drSrc("OPTION_NO").ToString, intOptionNo) Then
                    drNew = m_dtGaikanJyoho(intOptionNo - 1).NewRow()
                    drNew("Gaikanmei") = "クリップナット"
                    drNew("EntryDate") = drSrc("ENTRY_DATE")
                    drNew("EntryShokuninmei") = GetSyokuinMei(drSrc("ENTRY_SHOKUIN_ID").ToString)
                    drNew("KakuninDate") = drSrc("CHECKDATE")
                    drNew("KakuninShokuninmei") = GetSyokuinMei(drSrc("SHOKUIN_ID").ToString)
                    drNew("GaikanShubetsuCode") = 7
                    drNew("Hyojichi1") = drSrc("FRONT_LEFT")
                    drNew("Hyojichi2") = drSrc("FRONT_RIGHT")
                    drNew("Hyojichi3") = drSrc("REAR_LEFT")
                    drNew("Hyojichi4") = drSrc("REAR_RIGHT")
                    drNew("Hyojichi5") = String.Empty
                    drNew("Hyojichi6") = String.Empty
                    m_dtGaikanJyoho(intOptionNo - 1).Rows.Add(drNew)
                    m_dtGaikanJyoho(intOptionNo - 1).AcceptChanges()
                End If
            Next

            ' ------ 外観情報：寸法重量等調査 ------
            dtDimensionWeight = dsXml.Tables("check_dimension_weight")
            For Each drSrc In dtDimensionWeight.Rows
                If Integer.TryParse(drSrc("OPTION_NO").ToString, intOptionNo) Then
                    drNew = m_dtGaikanJyoho(intOptionNo - 1).NewRow()
                    drNew("Gaikanmei") = "寸法重量等調査"
                    drNew("EntryDate") = drSrc("ENTRY_DATE")
                    drNew("EntryShokuninmei") = GetSyokuinMei(drSrc("ENTRY_SHOKUIN_ID").ToString)
                    drNew("KakuninDate") = drSrc("CHECKDATE")
                    drNew("KakuninShokuninmei") = GetSyokuinMei(drSrc("SHOKUIN_ID").ToString)
                    drNew("GaikanShubetsuCode") = 8
                    ' The five dimension and weight values are copied as stored. The sixth column
                    ' stays empty.
                    drNew("Hyojichi1") = drSrc("LENGTH")
                    drNew("Hyojichi2") = drSrc("WIDTH")
                    drNew("Hyojichi3") = drSrc("HEIGHT")
                    drNew("Hyojichi4") = drSrc("WEIGHT")
                    drNew("Hyojichi5") = drSrc("TOKUDANE_YOKEN")
                    drNew("Hyojichi6") = String.Empty
                    m_dtGaikanJyoho(intOptionNo - 1).Rows.Add(drNew)
                    m_dtGaikanJyoho(intOptionNo - 1).AcceptChanges()
                End If
            Next

            ' ------ 審査情報 ------
            dtShinsa = dsXml.Tables("check_shinsa")
            For intIdx = 0 To m_dtShinsaJyoho.Length - 1
                ' Each slot gets an empty table with check_shinsa's schema, so ImportRow below
                ' copies rows column for column.
                m_dtShinsaJyoho(intIdx) = dtShinsa.Clone()
            Next
            For Each drSrc In dtShinsa.Rows
                If Integer.TryParse(drSrc("OPTION_NO").ToString, intOptionNo) Then
                    ' ImportRow keeps the source row's values and state. AcceptChanges then marks
                    ' the imported rows unchanged.
                    m_dtShinsaJyoho(intOptionNo - 1).ImportRow(drSrc)
                    m_dtShinsaJyoho(intOptionNo - 1).AcceptChanges()
                End If
            Next

            log4.Debug(Replace("戻り値={0}", "{0}", "True"))
            ReadXmlFile = True
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' Closes the lookup connection even when the method leaves early or throws.
            If Not IsNothing(objDba) Then
                objDba.Close()
            End If
            log4.Info("終了")
        End Try
    End Function

    ''' <param name="strHanteiCode">判定用の画面コード</param>
    ''' <param name="strShokaiCode">照会用の画面コード</param>
    ''' <param name="strMessageCode">照会用のメッセージコード</param>
    ''' <remarks>
    ''' 【処理内容】
    ''' ・処理開始
    ''' ・判定証読取画面を呼び出す。
    ''' ・検査データ照会画面を呼び出す。
    ''' ・終了処理
    ''' </remarks>
    Public Function StartShokai(ByVal strHanteiCode As String, _
                                ByVal strShokaiCode As String, _
                                ByVal strMessageCode As String) As Long

        ' Runs the plain lookup: checks the input keys, shows the judgment-card reader (FormC200),
        ' then the lookup form (FormC400), and reads the XML that form returns. Every cancel or
        ' validation failure returns CANCEL. The hoan_shinsa path opens FormC800 without waiting
        ' and also returns CANCEL; only the other path returns OK.
        Dim objDba As DBAccess
        Dim objForm200 As FormC200
        Dim objForm400 As FormC400
        Dim strFormCaption As String = String.Empty
        Dim strDispTitle As String = String.Empty
        Dim isNotInput As Boolean
        Dim strSyokuinID As String = String.Empty

        ' This connection is shared by FormC200 and FormC400 and closed in Finally, after both
        ' dialogs have closed.
        objDba = New DBAccess(m_strConnection)
        isNotInput = True

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strHanteiCode"), "{1}", strHanteiCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShokaiCode"), "{1}", strShokaiCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strMessageCode"), "{1}", strMessageCode))
            m_ShokaiBunrui = 2
            objDba.Open()
            ' ------ 2. 判定証読取画面を呼び出し ------
            objForm200 = New FormC200(objDba, m_lngPortNo)
            ' --- 検査データ照会画面生成 ---
            objForm400 = New FormC400(objDba, strShokaiCode, strMessageCode)
            objForm400.Shubetsu = m_lngShubetsu
            objForm400.LogTrace = m_strLogTrace

            ' プロパティの設定をする為生成する
            Dim objConfManager As ConfigFileManager = New ConfigFileManager
            ' The configuration file must be readable here; its ResultData path, with "shinsa\"
            ' appended, becomes the folder FormC400 works in.
            objConfManager.ReadConfigFile()

            ' XmlFilePath : The path of data file
            Dim objResultData As String
            objResultData = objConfManager.ResultData

            '訂正対応に伴う変更
            Dim strFilePath As String = objResultData & "shinsa\"
            objForm400.FilePath = strFilePath
            ' --- フォームキャプションを設定 ---
            If (m_lngShubetsu = 1) Then
                strFormCaption = cstFORM_TITLE_H984
            Else
                strFormCaption = cstFORM_TITLE_K984
            End If
            strDispTitle = cstDISP_TITLE_RULE


            ' 登録番号チェック
            If ((Utility.IsNull(m_strNoPlateShikyoku)) And _
                    (Utility.IsNull(m_strNoPlateBunrui)) And _
                    (Utility.IsNull(m_strNoPlateKana)) And _
                    (Utility.IsNull(m_strNoPlateBango))) Then
                ' すべて入力されていない場合
                isNotInput = True
            Else
                ' 一部入力されていない場合
                ' 士郷、かな、一連指定番号のみチェックする
                If ((Utility.IsNull(m_strNoPlateShikyoku)) Or _
                        (Utility.IsNull(m_strNoPlateKana)) Or _
                        (Utility.IsNull(m_strNoPlateBango))) Then
                    ' 警告メッセージを表示する
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strFormCaption.Substring(0, 4)))
                    FormC903.Show(strFormCaption, "警告", cstC500_E001, Nothing, False, False, 0)

                    StartShokai = CommonConst.Result.CANCEL
                    log4.Debug(Replace("戻り値={0}", "{0}", StartShokai.ToString))
                    Exit Function
                End If
                ' 分類はチェックしない
                isNotInput = False
            End If

            ' 車台番号・シリアル番号が入力されていない場合のチェック
            If ((Utility.IsNull(m_strDakoku_1 + m_strShadaiNo + m_strDakoku_2)) And _
                    (Utility.IsNull(m_strSerialNo))) Then
                ' 登録番号もすべて入力されていない場合
                If (isNotInput) Then
                    ' 警告メッセージを表示する
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strFormCaption.Substring(0, 4)))
                    FormC903.Show(strFormCaption, "警告", cstC500_E001, Nothing, False, False, 0)

                    StartShokai = CommonConst.Result.CANCEL
                    log4.Debug(Replace("戻り値={0}", "{0}", StartShokai.ToString))
                    Exit Function
                End If
            End If

            objForm200.FormCaption = strHanteiCode + "：判定証読取"
            ' FormC200 is given a fixed judgment code rather than one from the caller.
            objForm200.HanteiCode = "102"

            ' FORM C002 引数; A003: HanteiCode
            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strHanteiCode))
            objForm200.ShowDialog()
            ' Cancelling the reader dialog ends the lookup before FormC400 is shown.
            If objForm200.DialogResult = System.Windows.Forms.DialogResult.Cancel Then
                StartShokai = CommonConst.Result.CANCEL
                log4.Debug(Replace("戻り値={0}", "{0}", StartShokai.ToString))
                Exit Function
            End If

            ' The staff ID from the reader dialog is passed on to FormC400.
            strSyokuinID = objForm200.SyokuinId
            ' =============================================================

            '訂正対応に伴う変更
            objForm400.ShadaiNo() = m_strShadaiNo
            ' The original-number slot of FormC400 receives the same chassis value as ShadaiNo.
            objForm400.ShadaiNoOriginal = m_strShadaiNo
            objForm400.SerialNo() = m_strSerialNo
            objForm400.GendokiKatashiki() = m_strGendokiKatashiki
            objForm400.NoPlateShikyoku() = m_strNoPlateShikyoku
            objForm400.NoPlateBunrui() = m_strNoPlateBunrui
            objForm400.NoPlateKana() = m_strNoPlateKana
            objForm400.NoPlateBango() = m_strNoPlateBango
            objForm400.ShokaiBunrui = 2
            objForm400.ShokuinId = strSyokuinID
            objForm400.Dakoku_1 = m_strDakoku_1
            objForm400.Dakoku_2 = m_strDakoku_2

            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strShokaiCode))
            objForm400.ShowDialog()
            ' Cancelling the lookup form returns CANCEL, and the previous XML path and read
            ' results stay in place.
            If objForm400.DialogResult = System.Windows.Forms.DialogResult.Cancel Then
                StartShokai = CommonConst.Result.CANCEL
                log4.Debug(Replace("戻り値={0}", "{0}", StartShokai.ToString))
                Exit Function
            End If

            'データファイルパスの取得
            m_strXmlFile = objForm400.XmlFile
            ' Built before reading, so the condition text reflects the keys used for this lookup.
            createMessageCondition()

            Dim blnRet As Boolean = False
            blnRet = ReadXmlFile(strMessageCode)
            If Not blnRet Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString))
                StartShokai = CommonConst.Result.CANCEL
                Exit Function
            End If

            If (m_intShokaiShinsaBunrui = 1) Then
                ' This path never calls createMessageReason, so Reason passes whatever the field
                ' holds, which is empty unless an earlier flagged-vehicle lookup set it.
                Dim objForm800 As New FormC800(m_strConnection)
                objForm800.WorkType = 10
                objForm800.Reason = m_strReason
                objForm800.Condition = m_strCondition
                objForm800.setShokaiData = Me.m_dsXmlData
                objForm800.GaikanJyoho = Me.m_dtGaikanJyoho
                objForm800.KikisinsaJoho = Me.m_dtShinsaJyoho

                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "H500"))
                ' Show does not wait for the form to close, so the method returns CANCEL while
                ' FormC800 is still open and using the shared tables.
                objForm800.Show()
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString))
                StartShokai = CommonConst.Result.CANCEL
                Exit Function
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
            StartShokai = CommonConst.Result.OK
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            If Not IsNothing(objDba) Then
                objDba.Close()
            End If
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' 振分車両(テスト有)か否か判定を行う。
    ''' </summary>
    ''' <remarks>
    ''' <para>【返り値】
    ''' 1：　申請中車両（要救済）
    ''' 2：　申請中車両ではない
    ''' </para>
    ''' </remarks>
    Public Function JudgeFushinSharyo() As Long

        ' Finds whether the current keys match a flagged vehicle. When a shaken ID above 1 is set,
        ' it first replaces the key fields with the stored record. Returns YES when the query
        ' yields rows and NO when it yields none, returns Nothing, or throws; exceptions are
        ' logged, not thrown again.
        Dim objDBAccess As DBAccess
        Dim objShaken As TblTShaken
        Dim objFushinSharyo As TblTFushinSharyoList
        Dim lngRtn As Long

        objDBAccess = New DBAccess(m_strConnection)
        objShaken = New TblTShaken
        objFushinSharyo = New TblTFushinSharyoList
        lngRtn = 0

        Try
            log4.Info("開始")
            objDBAccess.Open()
            ' ------ 1. 引数に車検IDがあるか確認 ------ 
            ' 車検IDがある場合
            If (1 < m_lngShakenId And Not (Utility.IsNull(CStr(m_lngShakenId)))) Then
                ' ------ 2. 車検情報取得 ------ 
                objShaken.Jimusho_code = m_strJimushoCode
                objShaken.Shaken_id = m_lngShakenId
                ' After this lookup the chassis, original, serial and stamp fields come from the
                ' shaken record, replacing the caller's values for every later step.
                lngRtn = objShaken.SelectShaken(objDBAccess)
                m_strShadaiNo = objShaken.Shadai_no
                m_strShadaiNo2 = objShaken.Shadai_no_original
                m_strSerialNo = objShaken.Serial_no
                m_strDakoku_1 = objShaken.Shadai_no_dakoku_1
                m_strDakoku_2 = objShaken.Shadai_no_dakoku_2
            End If

            ' ------ 3. 車台番号がある場合で、申請中車両ではない場合 ------ 
            m_dtFushinSharyo = objFushinSharyo.SelectFushinSharyoList _
                          (objDBAccess, _
                           m_strDakoku_1 + m_strShadaiNo + m_strDakoku_2, _
                           m_strShadaiNo2, _
                           m_strSerialNo, _
                           m_strJimushoCode, _
                           m_lngShubetsu)

            ' Both review-type flags are copied whatever the outcome, so they reflect the last
            ' query even when NO is returned.
            m_IsKeisokuShinsa = objFushinSharyo.IsKeisokuShinsa
            m_IsHoanShinsa = objFushinSharyo.IsHoanShinsa

            If Not IsNothing(m_dtFushinSharyo) Then
                ' 取得できた場合
                If (m_dtFushinSharyo.Rows.Count > 0) Then
                    ' ○判定結果(OK)
                    log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.YES.ToString))
                    JudgeFushinSharyo = CommonConst.Result.YES
                    Exit Function
                Else
                    ' ○判定結果(NG)
                    log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NO.ToString))
                    JudgeFushinSharyo = CommonConst.Result.NO
                    Exit Function
                End If
            Else
                ' ○判定結果(NG)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NO.ToString))
                JudgeFushinSharyo = CommonConst.Result.NO
                Exit Function
            End If

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NO.ToString))
            ' A database error is reported as NO, so callers cannot tell it apart from a vehicle
            ' that is not flagged.
            JudgeFushinSharyo = CommonConst.Result.NO
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NO.ToString))
            JudgeFushinSharyo = CommonConst.Result.NO
        Finally
            If Not IsNothing(objDBAccess) Then
                objDBAccess.Close()
            End If
            log4.Info("終了")
        End Try

    End Function

    ''' <summary>
    ''' 振分車両（テスト有）の照会を行う。
    ''' </summary>
    ''' <remarks>
    ''' <para>【返り値】
    ''' 0：　判定OK
    ''' -1：　判定NG
    ''' 2：　処理終了
    ''' </para>
    ''' </remarks>
    Public Function StartFushinSharyoShokai(ByVal strC300Code As String, _
                                            ByVal strC400Code As String, _
                                            ByVal strMessageCode As String) As Long

        ' 変数宣言
        Dim objForm300 As New FormC300(strC300Code, strC400Code, strMessageCode)
        ' Runs the flagged-vehicle lookup: JudgeFushinSharyo decides whether to go on, FormC300 is
        ' filled from the first match and shown, then the reason, condition and XML are built in
        ' order. Errors are logged and returned as NG rather than thrown.
        Dim lngRtn As Long = 0

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strC300Code"), "{1}", strC300Code))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strC400Code"), "{1}", strC400Code))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strMessageCode"), "{1}", strMessageCode))
            ' The flag is cleared before the check, so an early NO leaves IsFushinSha False even
            ' after an earlier flagged lookup.
            m_ShokaiBunrui = 1

            objForm300.LogTrace = m_strLogTrace

            m_isFushinSha = False

            ' 判定処理
            lngRtn = JudgeFushinSharyo()

            ' 返り値１（申請中車両（要救済）、申請中車両ではない）（ -- NaviMain_G4 ）
            ' - 申請中車両の場合、照会実行画面（Form C210）前処理を実行し、処理を終了する(JudgeFushinSharyo)
            If lngRtn = CommonConst.Result.NO Then
                ' 申請中車両ではない
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NO.ToString))
                ' NO is returned unchanged, so a database error inside JudgeFushinSharyo also ends
                ' here as NO.
                StartFushinSharyoShokai = CommonConst.Result.NO
                Exit Function
            End If

            ' 申請中車両の場合
            m_isFushinSha = True

            ' 戻り値１（申請中車両（要救済）、申請中車両ではない）（ -- ）
            ' - 申請中車両の場合、検索を行い、照会実行画面（Form C210）の画面項目を設定し、画面表示する
            ' == ここから設定 == 

            Dim row As DataRow = m_dtFushinSharyo.Rows(0)

            With objForm300
                ' 車台番号
                .ShadaiNo = row("SHADAI_NO").ToString
                ' The stamps, original number and engine-stamp fields come from the flagged
                ' record, not from the properties the caller set.
                .Dakoku_1 = row("SHADAI_NO_DAKOKU_1").ToString
                .Dakoku_2 = row("SHADAI_NO_DAKOKU_2").ToString
                .GenDakoku_1 = row("GENDOKI_KATASHIKI_DAKOKU_1").ToString
                .GenDakoku_2 = row("GENDOKI_KATASHIKI_DAKOKU_2").ToString
                ' 車台番号（原番）
                .ShadaiNoOriginal = row("SHADAI_NO_ORIGINAL").ToString
                ' シリアル番号
                .SerialNo = row("SERIAL_NO").ToString
                ' 原動機型式
                .GendokiKatashiki = row("GENDOKI_KATASHIKI").ToString
                ' 登録番号
                .NoPlateShikyoku = row("TOUROKU_SIKYOKUMEI").ToString
                ' 登録番号(分類番号)
                .NoPlateBunrui = row("TOUROKU_BUNRUINO").ToString
                ' 登録番号(かな)
                .NoPlateKana = row("TOUROKU_KANA").ToString
                ' 登録番号(一連指定番号)
                .NoPlateBango = row("TOUROKU_BANGOU").ToString
                ' 事務所コード
                .JimushoCode = row("JIMUSHO_CODE").ToString
                ' 受付日付
                .UketsukeDate = Utility.SetPropValueDate(row("UKETSUKE_DATE").ToString())
                ' 警告理由
                .Reason = Utility.SetPropValueLong(row("REASON").ToString())
            End With
            ' 汎用検査種別の設定
            objForm300.Shubetsu = m_lngShubetsu
            ' コネクション
            objForm300.Connection = m_strConnection
            ' Passes on the review-type flags that JudgeFushinSharyo copied, so FormC300 can offer
            ' the matching lookup kinds.
            objForm300.IsKeisokuShinsa = m_IsKeisokuShinsa
            objForm300.IsHoanShinsa = m_IsHoanShinsa
            ' == ここまで設定 ==

            ' 照会実行画面（Form C210）呼出
            '１－２７．フォーム遷移（共通）-２０１０／０３／０４現在

            log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strC300Code))
            ' A modal dialog. Its XmlFile and ShokaiShinsaBunrui are read only after it closes
            ' without cancel.
            objForm300.ShowDialog()
            'アクセスフィルタのキーエラーから来たメッセージは、ここでキャンセルに戻す
            If (objForm300.DialogResult = System.Windows.Forms.DialogResult.Cancel) Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString))
                StartFushinSharyoShokai = CommonConst.Result.CANCEL
                Exit Function
            End If
            '訂正対応に伴う変更
            m_strXmlFile = objForm300.XmlFile
            ' == ここから設定 == 

            ' ===================================================
            m_intShokaiShinsaBunrui = objForm300.ShokaiShinsaBunrui
            ' The order matters: the reason needs m_dtFushinSharyo from JudgeFushinSharyo, and
            ' ReadXmlFile needs the path and the lookup type taken from FormC300 just above.
            createMessageReason()
            createMessageCondition()
            Dim blnRet As Boolean = False
            blnRet = ReadXmlFile(strMessageCode)
            If Not blnRet Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString))
                StartFushinSharyoShokai = CommonConst.Result.CANCEL
                Exit Function
            End If

            If (m_intShokaiShinsaBunrui = 1) Then
                Dim objForm800 As New FormC800(m_strConnection)
                objForm800.WorkType = 20
                objForm800.Reason = m_strReason
                objForm800.Condition = m_strCondition
                objForm800.setShokaiData = Me.m_dsXmlData
                objForm800.GaikanJyoho = Me.m_dtGaikanJyoho
                objForm800.KikisinsaJoho = Me.m_dtShinsaJyoho


                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "H500"))
                ' Unlike StartShokai, this path waits for FormC800 to close before returning
                ' CANCEL.
                objForm800.ShowDialog()
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString))
                StartFushinSharyoShokai = CommonConst.Result.CANCEL
                Exit Function
            End If
            ' ===================================================

            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
            StartFushinSharyoShokai = CommonConst.Result.OK
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
            ' Any exception after the check, including one from ReadXmlFile, ends as NG without
            ' being thrown again.
            StartFushinSharyoShokai = CommonConst.Result.NG
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
            StartFushinSharyoShokai = CommonConst.Result.NG
        Finally
            log4.Info("終了")
        End Try

    End Function
#End Region

    ''' <summary>
    ''' 職員名を返却する
    ''' </summary>
    ''' <param name="strSyokuinID">職員ID</param>
    Private Function GetSyokuinMei(ByVal strSyokuinID As String) As String

        ' 変数定義
        Dim objDba As DBAccess
        ' Returns the staff name for an ID, or the ID itself when no row matches. An empty ID
        ' returns empty without a query.
        Dim dtSyokuin As DataTable
        Dim lngRsCount As Long

        Try
            log4.Info("開始")

            'パラメータのチェック
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strSyokuinID"), "{1}", strSyokuinID))
            If strSyokuinID = String.Empty Then
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                GetSyokuinMei = String.Empty
                Exit Function
            End If

            objDba = New DBAccess(m_strConnection)

            '職員IDから職員情報取得
            'Select文作成
            Dim strSQL As System.Text.StringBuilder = New System.Text.StringBuilder
            strSQL.Append(" SELECT")
            ' NVL, an Oracle SQL function, returns the ID when the stored name is null, so a
            ' matched row always yields some text.
            strSQL.Append("  NVL(T.SHOKUIN_NAME, T.SHOKUIN_ID) AS SHOKUIN_NAME")
            strSQL.Append(" FROM")
            strSQL.Append("  M_SHOKUIN T")
            strSQL.Append(" WHERE ")
            ' The ID is quoted through Utility.AddSQuot and joined into the SQL text, since no
            ' query parameters are used.
            strSQL.Append("  T.SHOKUIN_ID = " + Utility.AddSQuot(strSyokuinID))

            'SQL実行
            dtSyokuin = objDba.ExecRTbl(strSQL.ToString)
            lngRsCount = dtSyokuin.Rows.Count

            ' 取得した件数が0件のとき
            If lngRsCount = 0 Then
                log4.Debug(Replace("戻り値={0}", "{0}", strSyokuinID))
                ' A missing staff row is shown as the raw ID, matching the fallback used in
                ' setHojinUkeList.
                GetSyokuinMei = strSyokuinID
                Exit Function
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", (dtSyokuin.Rows(0).Item("SHOKUIN_NAME")).ToString))
            GetSyokuinMei = dtSyokuin.Rows(0).Item("SHOKUIN_NAME").ToString

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Function

#Region "備考欄"

    ''' <summary>
    ''' 備考情報
    ''' </summary>
    ''' <param name="dtBiko"></param>
    Private Sub setBikoInfo(ByVal dtBiko As DataTable)

        ' Counts slots from 1 while walking m_TblKeisoku, so the counter equals the shogenid of
        ' the current slot, including slots that are skipped.
        Dim intShogenId As Integer = 1

        Try
            log4.Info("開始")

            '計測履歴が存在しない場合、処理は行わない
            Dim objTblTKeisokuRireki As TblTKeisokuRireki
            For Each objTblTKeisokuRireki In m_TblKeisoku
                ' A slot set to Nothing by setKeisokuRireki is skipped without resetting its list,
                ' so an earlier read's remarks for that slot remain visible.
                If IsNothing(objTblTKeisokuRireki) Then
                    intShogenId = intShogenId + 1
                    Continue For
                End If
                ' A fresh list per slot, so remarks from an earlier read are not mixed in for
                ' slots that have history now.
                Select Case intShogenId
                    Case 1
                        ' 初期化
                        m_TblBikoList1 = New ArrayList
                    Case 2
                        ' 初期化
                        m_TblBikoList2 = New ArrayList
                    Case 3
                        ' 初期化
                        m_TblBikoList3 = New ArrayList
                    Case 4
                        ' 初期化
                        m_TblBikoList4 = New ArrayList
                    Case 5
                        ' 初期化
                        m_TblBikoList5 = New ArrayList
                    Case 6
                        ' 初期化
                        m_TblBikoList6 = New ArrayList
                End Select
                ' 備考情報の設定
                Dim dtrow As DataRow
                Dim objTBLTBikoList As TBLTBikoList
                ' Selects the remark rows for this slot only. The rows are handled in the order
                ' the table returns them.
                For Each dtrow In dtBiko.Select("shogenid = " & intShogenId)
                    ' 事務所コードが空の場合、処理を終了
                    If (String.Empty).Equals(dtrow("JIMUSHO_CODE").ToString.Trim) Then
                        ' An empty office code ends the handling of this slot's rows; any rows
                        ' after it for the same slot are not added.
                        Exit For
                    End If
                    ' 初期化
                    objTBLTBikoList = New TBLTBikoList
                    ' 事務所コード
                    objTBLTBikoList.Jimusho_code = dtrow("JIMUSHO_CODE").ToString
                    ' 車検登録ID
                    If Not (String.Empty).Equals(dtrow("SHAKEN_ID").ToString.Trim) Then
                        ' Empty numeric fields are skipped and keep the default value of
                        ' TBLTBikoList. Non-empty text that is not a number makes CLng or CInt
                        ' throw, which fails the whole read.
                        objTBLTBikoList.Shaken_id = CLng(dtrow("SHAKEN_ID").ToString)
                    End If
                    ' 通算回数
                    If Not (String.Empty).Equals(dtrow("TSUSAN_COUNT").ToString.Trim) Then
                        objTBLTBikoList.Tsusan_count = CLng(dtrow("TSUSAN_COUNT").ToString)
                    End If
                    ' リスト数
                    If Not (String.Empty).Equals(dtrow("LIST_COUNT").ToString.Trim) Then
                        objTBLTBikoList.List_count = CLng(dtrow("LIST_COUNT").ToString)
                    End If
                    ' 行連番
                    If (String.Empty).Equals(dtrow("PRE_OPTION_NO").ToString.Trim) Then
                        ' An empty PRE_OPTION_NO is stored as 0; this is the only field given an
                        ' explicit default.
                        objTBLTBikoList.Pre_option_no = 0
                    Else
                        objTBLTBikoList.Pre_option_no = CInt(dtrow("PRE_OPTION_NO").ToString)
                    End If
                    ' 有効フラグ
                    If Not (String.Empty).Equals(dtrow("IS_YUKO").ToString.Trim) Then
                        objTBLTBikoList.Is_yuko = CInt(dtrow("IS_YUKO").ToString)
                    End If
                    ' 親ID
                    If Not (String.Empty).Equals(dtrow("PARENT_ID").ToString.Trim) Then
                        objTBLTBikoList.Parent_id = CInt(dtrow("PARENT_ID").ToString)
                    End If
                    ' 対象リストID
                    If Not (String.Empty).Equals(dtrow("LIST_ID").ToString.Trim) Then
                        objTBLTBikoList.List_id = CInt(dtrow("LIST_ID").ToString)
                    End If
                    ' ３桁コード
                    objTBLTBikoList.Motas_code = dtrow("MOTAS_CODE").ToString
                    ' 表示するテキスト
                    objTBLTBikoList.Hyoji_text = dtrow("EDIT_CHARACTER").ToString
                    ' 文字数
                    If Not (String.Empty).Equals(dtrow("CHARACTER_COUNT").ToString.Trim) Then
                        objTBLTBikoList.Character_count = CInt(dtrow("CHARACTER_COUNT").ToString)
                    End If

                    ' Adds to the list created for the same slot above; the two Select Case blocks
                    ' must keep the same slot numbers.
                    Select Case intShogenId
                        Case 1
                            m_TblBikoList1.Add(objTBLTBikoList)
                        Case 2
                            m_TblBikoList2.Add(objTBLTBikoList)
                        Case 3
                            m_TblBikoList3.Add(objTBLTBikoList)
                        Case 4
                            m_TblBikoList4.Add(objTBLTBikoList)
                        Case 5
                            m_TblBikoList5.Add(objTBLTBikoList)
                        Case 6
                            m_TblBikoList6.Add(objTBLTBikoList)
                    End Select
                Next
                ' Increments for handled slots; skipped slots increment before Continue For, so
                ' the counter stays in step with the array index.
                intShogenId = intShogenId + 1
            Next
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub

#End Region

End Class
