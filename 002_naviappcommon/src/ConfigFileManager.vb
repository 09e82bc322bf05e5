' Loads a settings XML file that sits beside the executing assembly into one XmlDocument and
' copies values from named sections into private fields, which the properties expose.
' ReadConfigFile resets the fields through initProperties and then walks the sections in a fixed
' order. It returns NG_FILE when the file cannot be loaded, and NG_DETAIL, after another reset,
' when a required section or child is absent or out of range. SaveConfigFile copies the current
' HoanFlash, KeisokuFlash and DigiCameFolder values into that same document and saves it over the
' file it came from. It refuses when no read has run or the last read failed, so the expected
' order is construct, ReadConfigFile, set any writable properties, then SaveConfigFile.
Imports System.Xml

Public Class ConfigFileManager

    ''' <summary>
    ''' One log4net logger, shared by every instance and named after this class. The constructor and
    ''' each method log 開始 on entry, and the two public methods also log their return value at
    ''' Debug.
    ''' </summary>
    Private Shared ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    ''' <summary>
    ''' xmlドキュメント
    ''' </summary>
    ''' <remarks></remarks>
    Private m_xmlDoc As New XmlDocument
    ''' <summary>
    ''' XMLロード判断
    ''' </summary>
    ''' <remarks></remarks>
    Private m_bolLoad As Boolean = False

    ''' <summary>
    ''' xmlファイル名
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strXmlFileName As String
    ''' <summary>
    ''' DB接続情報
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strDbConnInfo As String
    ''' <summary>
    ''' リザルトデータ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strResultData As String
    ''' <summary>
    ''' 画像保存
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strImageSave As String
    ''' <summary>
    ''' コムポートNo.
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strComPortNo As String
    ''' <summary>
    ''' 初期化値
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strInitCount As String
    ''' <summary>
    ''' MIN値
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strMinCount As String
    ''' <summary>
    ''' 判定画面点滅
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strHoanFlash As String
    ''' <summary>
    ''' 計測画面点滅
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strKeisokuFlash As String
    ''' <summary>
    ''' 点滅間隔
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strFlashInterval As String
    ''' <summary>
    ''' 更新間隔
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strUpdateInterval As String
    ''' <summary>
    ''' デジカメフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strDigiCameFolder As String
    ''' <summary>
    ''' ログ出力フォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_LogFolder As String
    ''' <summary>
    ''' ログコンソール出力
    ''' </summary>
    ''' <remarks></remarks>
    Private m_LogTraceOut As String
    ''' <summary>
    ''' DVDローカルフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strDVDLocalFolder As String
    ''' <summary>
    ''' DVD審査フォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strDVDShinsaFolder As String
    ''' <summary>
    ''' DVDイメージフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strDVDImageFolder As String
    ''' <summary>
    ''' DVD審査バックアップフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strDVDShinsaBkupFolder As String
    ''' <summary>
    ''' DVDイメージバックアップフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_strDVDImageBkupFolder As String
    ''' <summary>
    ''' 判定_再判定モード
    ''' </summary>
    ''' <remarks></remarks>
    Private m_HoanSaiHanteiBackColor As String
    ''' <summary>
    ''' 計測_再判定モード
    ''' </summary>
    ''' <remarks></remarks>
    Private m_KeisokuSaiHanteiBackColor As String
    ''' <summary>
    ''' 判定データ画面開設時モード
    ''' <para>0: 空（通常モード)</para>
    ''' <para>1: 結果画面モード</para>
    ''' </summary>
    ''' <remarks></remarks>
    Private m_HoanFormMode As String
    ''' <summary>
    ''' 成績書非表示フラグ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_ReportHiddenFlg As String

    ''' <summary>
    ''' ファンクションキーリスト
    ''' </summary>
    ''' <remarks></remarks>
    Private m_functionKeyList As Dictionary(Of String, Dictionary(Of Keys, String))
    ''' <summary>
    ''' 登録可能制限用量
    ''' </summary>
    ''' <remarks></remarks>
    Private m_torokuKanoSeigenYoryo As Integer
    ''' <summary>
    ''' 　検索条件制限用量
    ''' </summary>
    ''' <remarks></remarks>
    Private m_kensakuJokenSeigenYoryo As Integer

    ''' <summary>
    ''' ワークフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_logWorkFolder As String
    ''' <summary>
    ''' ローテーション間隔
    ''' </summary>
    ''' <remarks></remarks>
    Private m_rotationInterval As Integer

    ''' <summary>
    ''' フォルダ先進の出力フォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_advanceFolder As String
    ''' <summary>
    ''' フォルダ先進の入力ファイル名
    ''' </summary>
    ''' <remarks></remarks>
    Private m_advanceInFile As String
    ''' <summary>
    ''' フォルダ先進の出力ファイル名
    ''' </summary>
    ''' <remarks></remarks>
    Private m_advanceOutFile As String
    ''' <summary>
    ''' フォルダ先進の状態管理ファイル名
    ''' </summary>
    ''' <remarks></remarks>
    Private m_advanceStateFile As String
    ''' <summary>
    ''' フォルダ先進対象フォルダパス
    ''' </summary>
    ''' <remarks></remarks>
    Private m_advancePath As String
    ''' <summary>
    ''' フォルダ先進のバックアップフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Private m_advanceBackupFolder As String

    ''' <summary>
    ''' DB
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_DB As String = "DB"
    ''' <summary>
    ''' ネットワークフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_NETWORK_FOLDER As String = "NetworkFolder"
    ''' <summary>
    ''' ハンディスキャナ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_HANDY_SCANNER As String = "HandyScanner"
    ''' <summary>
    ''' パスワード
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_PASSWORD As String = "PassWord"
    ''' <summary>
    ''' オーバーマネー
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_OVER_MONEY As String = "OverMoney"
    ''' <summary>
    ''' フラッシュ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_SHOW_FLASH As String = "ShowFlash"
    ''' <summary>
    ''' ローカルフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_LOCAL_FOLDER As String = "LocalFolder"

    ''' <summary>
    ''' ログ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_LOG As String = "Log"

    ''' <summary>
    ''' DVD
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_DVD_FOLDER As String = "DVDFolder"
    ''' <summary>
    ''' 接続文字列
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_CONNECTION As String = "Connection"
    ''' <summary>
    ''' リザルトデータ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_RESULT_DATA As String = "ResultData"
    ''' <summary>
    ''' イメージセーブ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_IMAGE_SAVE As String = "ImageSave"
    ''' <summary>
    ''' コムポートNo.
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_COM_PORT_NO As String = "COMPortNo"
    ''' <summary>
    ''' 初期化値
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_INIT_COUNT As String = "InitCount"
    ''' <summary>
    ''' MIN値
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_MIN_COUNT As String = "MinCount"
    ''' <summary>
    ''' 判定画面
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_HOAN_FLUSH As String = "HoanFlash"
    ''' <summary>
    ''' 計測画面
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_KEISOKU_FLUSH As String = "KeisokuFlash"
    ''' <summary>
    ''' 点滅間隔
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_FLUSH_INTERVAL As String = "FlashInterval"
    ''' <summary>
    ''' 更新間隔
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_UPDATE_INTERVAL As String = "UpdateInterval"
    ''' <summary>
    ''' デジカメフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_DIGICAME_FOLDER = "DigiCameFolder"
    ''' <summary>
    ''' ログフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_LOG_FOLDER As String = "SaveFolder"
    ''' <summary>
    ''' ログコンソール出力
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_LOG_TRACE_OUT As String = "TraceOut"
    ''' <summary>
    ''' DVDローカルフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_DVD_LOCAL_FOLDER As String = "DVDLocalFolder"
    ''' <summary>
    ''' DVD審査フォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_DVD_SHINSA_FOLDER As String = "DVDShinsaFolder"
    ''' <summary>
    ''' DVDイメージフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_DVD_IMAGE_FOLDER As String = "DVDImageFolder"
    ''' <summary>
    ''' DVD審査バックアップフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_DVD_SHINSA_BKUP_FOLDER As String = "DVDShinsaBkupFolder"
    ''' <summary>
    ''' DVDイメージバックアップフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_DVD_IMAGE_BKUP_FOLDER As String = "DVDImageBkupFolder"
    ''' <summary>
    ''' フォームタグ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_FORM As String = "Form"
    ''' <summary>
    ''' ボタンタグ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_BUTTON As String = "Button"
    ''' <summary>
    ''' 名称
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_NAME As String = "Name"

    ''' <summary>
    ''' 登録可能制限用量
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_TOROKU_KANO_SEIGEN_YORYO As String = "TorokuKanoSeigenYoryo"
    ''' <summary>
    ''' 　検索条件制限用量
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_KENSAKU_JOKEN_SEIGEN_YORYO As String = "KensakuJokenSeigenYoryo"

    ''' <summary>
    ''' ワークフォルダ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_LOG_WORK_FOLDER As String = "WorkFolder"
    ''' <summary>
    ''' ローテーション間隔
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_ROTATION_INTERVAL As String = "RotationInterval"

    ''' <summary>
    ''' フォルダ先進タグ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_ADVANCE As String = "Advance"
    ''' <summary>
    ''' フォルダ先進の出力フォルダタグ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_ADVANCE_FOLDER As String = "AdvanceFolder"
    ''' <summary>
    ''' フォルダ先進の入力ファイルタグ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_ADVANCE_IN_FILE As String = "InFile"
    ''' <summary>
    ''' フォルダ先進の出力ファイルタグ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_ADVANCE_OUT_FILE As String = "OutFile"
    ''' <summary>
    ''' フォルダ先進の状態管理ファイルタグ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_ADVANCE_STATE_FILE As String = "StateFile"
    ''' <summary>
    ''' フォルダ先進のパスタグ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_ADVANCE_PATH As String = "AdvancePath"
    ''' <summary>
    ''' フォルダ先進のバックアップフォルダタグ
    ''' </summary>
    ''' <remarks></remarks>
    Const cstXML_ADVANCE_BACKUP_FOLDER As String = "BackupFolder"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        log4.Info("開始")

        ' Replaces the document made by the field initializer with a new empty one. Nothing is
        ' read from disk here, so until ReadConfigFile runs every String property returns Nothing,
        ' the Integer ones return 0, and FunctionKeyList returns Nothing.
        m_xmlDoc = New XmlDocument

        log4.Info("終了")
    End Sub

    ''' <summary>
    ''' DB接続情報
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DbConnInfo() As String
        Get
            ' Text of the first Connection child of the first DB element. The DB section is
            ' required, so after an OK read this always holds a value, though it may be an empty
            ' string. After a failed read it is String.Empty.
            Return m_strDbConnInfo
        End Get
    End Property

    ''' <summary>
    ''' リザルトデータ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ResultData() As String
        Get
            ' Text of the ResultData child of the first NetworkFolder element. That section needs
            ' two matched children before the read can succeed.
            Return m_strResultData
        End Get
    End Property
    ''' <summary>
    ''' 画像保存
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ImageSave() As String
        Get
            ' Text of the ImageSave child of NetworkFolder. It can stay empty even after an OK
            ' read when the section holds two ResultData children and no ImageSave, because the
            ' loop counts matches rather than distinct names.
            Return m_strImageSave
        End Get
    End Property
    ''' <summary>
    ''' コムポートNo.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ComPortNo() As String
        Get
            ' Raw text of COMPortNo under HandyScanner. It is returned as a string and is never
            ' parsed or range-checked here.
            Return m_strComPortNo
        End Get
    End Property
    ''' <summary>
    ''' 初期化値
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property InitCount() As String
        Get
            ' Raw text of InitCount under the PassWord element. It is not converted to a number,
            ' so callers must parse it themselves.
            Return m_strInitCount
        End Get
    End Property
    ''' <summary>
    ''' MIN値
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property MinCount() As String
        Get
            ' Raw text of MinCount under PassWord. Both this and InitCount must be present for the
            ' read to return OK.
            Return m_strMinCount
        End Get
    End Property
    ''' <summary>
    ''' 判定画面点滅
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property HoanFlash() As String
        Get
            ' Read from HoanFlash under ShowFlash. That section has no count check after its loop,
            ' so this can be empty even when ReadConfigFile returns OK.
            Return m_strHoanFlash
        End Get
        Set(ByVal value As String)
            ' Changes only the in-memory value. SaveConfigFile copies it into the HoanFlash
            ' element and writes the file, and a later ReadConfigFile discards it if it has not
            ' been saved.
            m_strHoanFlash = value
        End Set
    End Property
    ''' <summary>
    ''' 計測画面点滅
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property KeisokuFlash() As String
        Get
            ' Read from KeisokuFlash under ShowFlash. Like HoanFlash, it can remain empty after an
            ' OK read when that child is missing.
            Return m_strKeisokuFlash
        End Get
        Set(ByVal value As String)
            ' Persisted by SaveConfigFile together with HoanFlash, and both elements must exist in
            ' the loaded document for the save to succeed.
            m_strKeisokuFlash = value
        End Set
    End Property
    ''' <summary>
    ''' 点滅間隔
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FlashInterval() As String
        Get
            ' Read from FlashInterval under ShowFlash as text, with no numeric check.
            Return m_strFlashInterval
        End Get
        Set(ByVal value As String)
            ' SaveConfigFile does not write this value back, so a change made here lasts only
            ' until the next ReadConfigFile.
            m_strFlashInterval = value
        End Set
    End Property
    ''' <summary>
    ''' 更新間隔
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UpdateInterval() As String
        Get
            ' Read from UpdateInterval under ShowFlash as unparsed text.
            Return m_strUpdateInterval
        End Get
        Set(ByVal value As String)
            ' Like FlashInterval, this setter is never persisted. SaveConfigFile touches only the
            ' HoanFlash, KeisokuFlash and DigiCameFolder elements.
            m_strUpdateInterval = value
        End Set
    End Property
    ''' <summary>
    ''' デジカメフォルダ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DigiCameFolder() As String
        Get
            ' Read from the required DigiCameFolder child of LocalFolder. A read that lacks it
            ' ends in NG_DETAIL.
            Return m_strDigiCameFolder
        End Get
        Set(ByVal value As String)
            ' Saved back into the DigiCameFolder element by SaveConfigFile once the flash values
            ' have been written.
            m_strDigiCameFolder = value
        End Set
    End Property
    ''' <summary>
    ''' ログ出力フォルダ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LogFolder() As String
        Get
            ' Read from the SaveFolder child of the optional Log section. When that section or
            ' child is absent, it keeps the default "log" set by initProperties.
            Return m_LogFolder
        End Get
    End Property
    ''' <summary>
    ''' ログコンソール出力
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LogTraceOut() As String
        Get
            ' Read from TraceOut under Log, defaulting to "NO". The text is passed through
            ' unchanged, with no check against any fixed set of values.
            Return m_LogTraceOut
        End Get
    End Property
    ''' <summary>
    ''' DVDローカルフォルダ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DVDLocalFolder() As String
        Get
            ' One of five required children under DVDFolder. All five must be matched before the
            ' read can succeed.
            Return m_strDVDLocalFolder
        End Get
    End Property
    ''' <summary>
    ''' DVD審査フォルダ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DVDShinsaFolder() As String
        Get
            ' Required DVDShinsaFolder child of DVDFolder, counted toward the five.
            Return m_strDVDShinsaFolder
        End Get
    End Property
    ''' <summary>
    ''' DVDイメージフォルダ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DVDImageFolder() As String
        Get
            ' Required DVDImageFolder child of DVDFolder.
            Return m_strDVDImageFolder
        End Get
    End Property
    ''' <summary>
    ''' DVD審査バックアップフォルダ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DVDShinsaBkupFolder() As String
        Get
            ' Required DVDShinsaBkupFolder child of DVDFolder.
            Return m_strDVDShinsaBkupFolder
        End Get
    End Property
    ''' <summary>
    ''' DVDイメージバックアップフォルダ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property DVDImageBkupFolder() As String
        Get
            ' Required DVDImageBkupFolder child of DVDFolder. A duplicated DVD child can fill the
            ' count of five in place of this one and leave it empty.
            Return m_strDVDImageBkupFolder
        End Get
    End Property

    ''' <summary>
    ''' 判定_再判定モード
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property HoanSaiHanteiBackColor() As String
        Get
            ' From the first SaiHanteiBackColor child of the first hoan element. If that is
            ' absent, the default string from initProperties remains, and the text is never
            ' validated.
            Return m_HoanSaiHanteiBackColor
        End Get
    End Property

    ''' <summary>
    ''' 計測_再判定モード
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KeisokuSaiHanteiBackColor() As String
        Get
            ' Same as the hoan value, but taken from the first keisoku element.
            Return m_KeisokuSaiHanteiBackColor
        End Get
    End Property

    ''' <summary>
    ''' 判定データ画面開設時モード
    ''' <para>0: 空（通常モード)</para>
    ''' <para>1: 結果画面モード</para>
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property HoanFormMode() As String
        Get
            ' FormMode text under the first hoan element, or empty when absent. The value is not
            ' checked against the modes listed in the summary.
            Return m_HoanFormMode
        End Get
    End Property

    ''' <summary>
    ''' 成績書非表示フラグ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ReportHiddenFlg() As String
        Get
            ' HiddenFlg text under the first report element, or empty when that element or child
            ' is absent.
            Return m_ReportHiddenFlg
        End Get
    End Property

    ''' <summary>
    ''' ファンクションキーリスト
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property FunctionKeyList() As Dictionary(Of String, Dictionary(Of Keys, String))
        Get
            ' Returns the field's own dictionary, so callers share it. The outer key is a Form
            ' Name attribute and each inner entry maps a key code to a Button Name. Every read
            ' replaces it with a new instance, so a reference fetched earlier keeps the old
            ' contents.
            Return m_functionKeyList
        End Get
    End Property

    ''' <summary>
    ''' 登録可能制限用量
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property TorokuKanoSeigenYoryo() As Integer
        Get
            ' After an OK read this lies between 1 and 999999. It is 0 before a read and after a
            ' failed one, which lets callers tell the two cases apart.
            Return m_torokuKanoSeigenYoryo
        End Get
    End Property

    ''' <summary>
    ''' 　検索条件制限用量
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property KensakuJokenSeigenYoryo() As Integer
        Get
            ' After an OK read this lies between 1 and 10000 and is a multiple of 100, for example
            ' 2500. Otherwise it is 0.
            Return m_kensakuJokenSeigenYoryo
        End Get
    End Property

    ''' <summary>
    ''' ワークフォルダ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property LogWorkFolder() As String
        Get
            ' WorkFolder text under Log, defaulting to "logwork" when absent.
            Return m_logWorkFolder
        End Get
    End Property
    ''' <summary>
    ''' ローテーション間隔
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property RotationInterval() As Integer
        Get
            ' Parsed from RotationInterval under Log. It stays at the default 62 when that element
            ' is absent or not an integer. Negative integers are accepted because no range is
            ' checked.
            Return m_rotationInterval
        End Get
    End Property

    ''' <summary>
    ''' フォルダ先進の出力フォルダ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property AdvanceFolder() As String
        Get
            ' AdvanceFolder text from the optional Advance section, or empty. None of the six
            ' Advance values affects the result of ReadConfigFile.
            Return m_advanceFolder
        End Get
    End Property

    ''' <summary>
    ''' フォルダ先進の入力ファイル名
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property AdvanceInFile() As String
        Get
            ' InFile text under Advance, or empty.
            Return m_advanceInFile
        End Get
    End Property

    ''' <summary>
    ''' フォルダ先進の出力ファイル名
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property AdvanceOutFile() As String
        Get
            ' OutFile text under Advance, or empty.
            Return m_advanceOutFile
        End Get
    End Property

    ''' <summary>
    ''' フォルダ先進の状態管理ファイル名
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property AdvanceStateFile() As String
        Get
            ' StateFile text under Advance, or empty.
            Return m_advanceStateFile
        End Get
    End Property

    ''' <summary>
    ''' フォルダ先進対象フォルダパス
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property AdvancePath() As String
        Get
            ' AdvancePath text under Advance, or empty.
            Return m_advancePath
        End Get
    End Property

    ''' <summary>
    ''' フォルダ先進のバックアップフォルダ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property AdvanceBackupFolder() As String
        Get
            ' BackupFolder text under Advance, or empty.
            Return m_advanceBackupFolder
        End Get
    End Property

    ''' <summary>
    ''' configファイル読込
    ''' </summary>
    ''' <returns>0:OK,負数:エラー</returns>
    ''' <remarks></remarks>
    Public Function ReadConfigFile() As Long

        ' プロパティ情報の初期化
        Try

            log4.Info("開始")
            'DLLのカレントディレクトリを取得する
            Dim codeBase As String =
                   System.Reflection.Assembly.GetExecutingAssembly().CodeBase
            Dim uri As New System.Uri(codeBase)
            Dim appPath As String = System.IO.Path.GetDirectoryName(uri.LocalPath)
            ' The file name is fixed and joined with a backslash, so the settings file must sit in
            ' that same folder.
            Dim xmlFileName As String = appPath & "\VenusSetting.xml"

            ' Clears every value from an earlier call first, so nothing stale can survive a
            ' partial read, and FunctionKeyList starts again as a new empty dictionary.
            initProperties()

            ' ファイルが存在しない場合は終了
            ' XML ファイル読み込み
            Try
                ' A missing file and malformed XML both land in the Catch and return NG_FILE.
                ' initProperties above cleared m_bolLoad, so SaveConfigFile refuses to run.
                m_xmlDoc.Load(xmlFileName)

            Catch ex As Exception
                ' Load failures are logged at Warn and reported through the return value, unlike
                ' exceptions raised later in this method, which the outer Catch logs and rethrows.
                log4.Warn("エクセプション", ex)

                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_FILE.ToString))
                Return CommonConst.Result.NG_FILE
            End Try

            ' This flag is set as soon as the file parses. The NG_DETAIL returns below clear it
            ' again through initProperties, so SaveConfigFile writes only after a full read.
            m_bolLoad = True

            Dim i As Integer
            Dim cntItem As Integer
            Dim xmlNode As XmlNode
            Dim xmlList As XmlNodeList

            ' Every section lookup starts from the root. GetElementsByTagName searches all
            ' descendants, so a section may sit at any depth, and only the first match in document
            ' order, xmlList(0), is ever read.
            Dim xmlEle As XmlElement = m_xmlDoc.DocumentElement


            ' DB接続文字
            cntItem = 0
            xmlList = xmlEle.GetElementsByTagName(cstXML_DB)

            ' This is the pattern for a required section: a missing element, or a missing child
            ' after the scan, calls initProperties. That wipes values already taken from earlier
            ' sections, so a caller never sees a half-filled set.
            If xmlList.Count() = 0 Then
                ' エレメントの数が取れないのであれば問題あり
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If
            ' Only direct children of the first DB element are scanned. String.Compare is
            ' case-sensitive here, so a child named connection would not match Connection.
            For i = 0 To xmlList(0).ChildNodes.Count - 1
                xmlNode = xmlList(0).ChildNodes(i)
                If String.Compare(xmlNode.Name, cstXML_CONNECTION) = 0 Then
                    m_strDbConnInfo = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_CONNECTION), "{1}", m_strDbConnInfo))
                    cntItem += 1
                    ' Stops at the first match, so any later Connection child is ignored.
                    Exit For
                End If
            Next
            ' cntItem is still 0 when DB exists but has no Connection child, and that counts as a
            ' required value missing.
            If cntItem < 1 Then
                ' エレメントの数が取れないという事は、問題ある
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If

            ' ネットワークフォルダ
            cntItem = 0
            xmlList = xmlEle.GetElementsByTagName(cstXML_NETWORK_FOLDER)

            If xmlList.Count() = 0 Then
                ' エレメントの数が取れないのであれば問題あり
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If
            ' Both ResultData and ImageSave are expected here, and the loop stops as soon as two
            ' matches have been counted.
            For i = 0 To xmlList(0).ChildNodes.Count - 1
                xmlNode = xmlList(0).ChildNodes(i)
                If String.Compare(xmlNode.Name, cstXML_RESULT_DATA) = 0 Then
                    m_strResultData = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_RESULT_DATA), "{1}", m_strResultData))
                    cntItem += 1
                End If
                If String.Compare(xmlNode.Name, cstXML_IMAGE_SAVE) = 0 Then
                    m_strImageSave = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_IMAGE_SAVE), "{1}", m_strImageSave))
                    cntItem += 1
                End If
                ' Matches are counted, not distinct names. With two ResultData children and no
                ' ImageSave, the count reaches 2, the second ResultData overwrites the first, and
                ' the check below passes.
                If cntItem = 2 Then
                    Exit For
                End If
            Next
            If cntItem < 2 Then
                ' エレメントの数が取れないという事は、問題ある
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If

            ' ハンディスキャナ
            cntItem = 0
            xmlList = xmlEle.GetElementsByTagName(cstXML_HANDY_SCANNER)

            If xmlList.Count() = 0 Then
                ' エレメントの数が取れないのであれば問題あり
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If
            For i = 0 To xmlList(0).ChildNodes.Count - 1
                xmlNode = xmlList(0).ChildNodes(i)
                ' Stops at the first COMPortNo child, and later duplicates are ignored.
                If String.Compare(xmlNode.Name, cstXML_COM_PORT_NO) = 0 Then
                    m_strComPortNo = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_COM_PORT_NO), "{1}", m_strComPortNo))
                    cntItem += 1
                    Exit For
                End If
            Next
            If cntItem < 1 Then
                ' エレメントの数が取れないという事は、問題ある
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If

            ' パスワード
            cntItem = 0
            xmlList = xmlEle.GetElementsByTagName(cstXML_PASSWORD)

            If xmlList.Count() = 0 Then
                ' エレメントの数が取れないのであれば問題あり
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If
            For i = 0 To xmlList(0).ChildNodes.Count - 1
                xmlNode = xmlList(0).ChildNodes(i)
                ' The ElseIf chain means a single child can match at most one name. InitCount and
                ' MinCount together must bring the count to 2.
                If String.Compare(xmlNode.Name, cstXML_INIT_COUNT) = 0 Then
                    m_strInitCount = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_INIT_COUNT), "{1}", m_strInitCount))
                    cntItem += 1
                ElseIf String.Compare(xmlNode.Name, cstXML_MIN_COUNT) = 0 Then
                    m_strMinCount = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_MIN_COUNT), "{1}", m_strMinCount))
                    cntItem += 1
                End If
                If cntItem = 2 Then
                    Exit For
                End If
            Next
            If cntItem < 2 Then
                ' エレメントの数が取れないという事は、問題ある
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If

            ' フラッシュ
            cntItem = 0
            ' The ShowFlash element itself is required even though its children are not checked
            ' afterwards.
            xmlList = xmlEle.GetElementsByTagName(cstXML_SHOW_FLASH)

            If xmlList.Count() = 0 Then
                ' エレメントの数が取れないのであれば問題あり
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If
            ' Four children can be matched here. The loop exits once all four are counted, so
            ' duplicates after that point are ignored.
            For i = 0 To xmlList(0).ChildNodes.Count - 1
                xmlNode = xmlList(0).ChildNodes(i)
                If String.Compare(xmlNode.Name, cstXML_HOAN_FLUSH) = 0 Then
                    m_strHoanFlash = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_HOAN_FLUSH), "{1}", m_strHoanFlash))
                    cntItem += 1
                ElseIf String.Compare(xmlNode.Name, cstXML_KEISOKU_FLUSH) = 0 Then
                    m_strKeisokuFlash = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_KEISOKU_FLUSH), "{1}", m_strKeisokuFlash))
                    cntItem += 1
                ElseIf String.Compare(xmlNode.Name, cstXML_FLUSH_INTERVAL) = 0 Then
                    m_strFlashInterval = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_FLUSH_INTERVAL), "{1}", m_strFlashInterval))
                    cntItem += 1
                ElseIf String.Compare(xmlNode.Name, cstXML_UPDATE_INTERVAL) = 0 Then
                    m_strUpdateInterval = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_UPDATE_INTERVAL), "{1}", m_strUpdateInterval))
                    cntItem += 1
                End If
                ' No count check follows this loop. A ShowFlash element missing any of its four
                ' children still lets the read go on to OK, with those values left empty.
                If cntItem = 4 Then
                    Exit For
                End If
            Next

            ' ローカルフォルダ
            cntItem = 0
            xmlList = xmlEle.GetElementsByTagName(cstXML_LOCAL_FOLDER)

            If xmlList.Count() = 0 Then
                ' エレメントの数が取れないのであれば問題あり
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If
            For i = 0 To xmlList(0).ChildNodes.Count - 1
                xmlNode = xmlList(0).ChildNodes(i)
                ' Only DigiCameFolder is taken from LocalFolder, and the first match wins.
                If String.Compare(xmlNode.Name, cstXML_DIGICAME_FOLDER) = 0 Then
                    m_strDigiCameFolder = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_DIGICAME_FOLDER), "{1}", m_strDigiCameFolder))
                    cntItem += 1
                    Exit For
                End If
            Next
            If cntItem < 1 Then
                ' エレメントの数が取れないという事は、問題ある
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If

            ' ログセクションのプロパティ読み込み
            cntItem = 0
            xmlList = xmlEle.GetElementsByTagName(cstXML_LOG)
            ' Without a Log element, the defaults from initProperties stay in place: "log", "NO",
            ' "logwork" and 62.
            If xmlList.Count() > 0 Then
                For i = 0 To xmlList(0).ChildNodes.Count - 1
                    xmlNode = xmlList(0).ChildNodes(i)
                    If String.Compare(xmlNode.Name, cstXML_LOG_FOLDER) = 0 Then
                        m_LogFolder = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_LOG_FOLDER), "{1}", m_LogFolder))
                        cntItem += 1
                    ElseIf String.Compare(xmlNode.Name, cstXML_LOG_TRACE_OUT) = 0 Then
                        m_LogTraceOut = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_LOG_TRACE_OUT), "{1}", m_LogTraceOut))
                        cntItem += 1
                    ElseIf String.Compare(xmlNode.Name, cstXML_LOG_WORK_FOLDER) = 0 Then
                        m_logWorkFolder = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_LOG_WORK_FOLDER), "{1}", m_logWorkFolder))
                        cntItem += 1
                    ElseIf String.Compare(xmlNode.Name, cstXML_ROTATION_INTERVAL) = 0 Then
                        Dim ri As Integer
                        ' Integer.TryParse accepts surrounding whitespace and a sign, so " 30 "
                        ' gives 30 and "-5" gives -5. A non-integer such as "abc" exits the loop
                        ' at once, keeps 62, and leaves any later Log children unread, yet the
                        ' method still returns OK.
                        If Integer.TryParse(xmlNode.InnerText, ri) = False Then
                            Exit For
                        Else
                            m_rotationInterval = ri
                            log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_ROTATION_INTERVAL), "{1}", m_rotationInterval.ToString()))
                            cntItem += 1
                        End If
                    End If
                    ' All four Log values are found, so the rest of the section is skipped.
                    If cntItem = 4 Then
                        Exit For
                    End If
                Next
            End If

            ' 判定-再判定
            cntItem = 0
            ' The hoan section is optional here. When it is missing, the SaiHanteiBackColor
            ' default stays.
            xmlList = xmlEle.GetElementsByTagName("hoan")
            If xmlList.Count() > 0 Then
                For i = 0 To xmlList(0).ChildNodes.Count - 1
                    xmlNode = xmlList(0).ChildNodes(i)
                    If String.Compare(xmlNode.Name, "SaiHanteiBackColor") = 0 Then
                        m_HoanSaiHanteiBackColor = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", "SaiHanteiBackColor"), "{1}", m_HoanSaiHanteiBackColor))
                        Exit For
                    End If
                Next
            End If

            ' 計測-再判定
            cntItem = 0
            ' The keisoku element is optional for its SaiHanteiBackColor here, but it becomes
            ' required further on, where its absence returns NG_DETAIL.
            xmlList = xmlEle.GetElementsByTagName("keisoku")
            If xmlList.Count() > 0 Then
                For i = 0 To xmlList(0).ChildNodes.Count - 1
                    xmlNode = xmlList(0).ChildNodes(i)
                    If String.Compare(xmlNode.Name, "SaiHanteiBackColor") = 0 Then
                        m_KeisokuSaiHanteiBackColor = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", "SaiHanteiBackColor"), "{1}", m_KeisokuSaiHanteiBackColor))
                        Exit For
                    End If
                Next
            End If

            ' 判定データ画面開設時モード
            cntItem = 0
            ' The first hoan element is looked up again and rescanned separately for FormMode, so
            ' its position among the children does not matter.
            xmlList = xmlEle.GetElementsByTagName("hoan")
            If xmlList.Count() > 0 Then
                For i = 0 To xmlList(0).ChildNodes.Count - 1
                    xmlNode = xmlList(0).ChildNodes(i)
                    If String.Compare(xmlNode.Name, "FormMode") = 0 Then
                        m_HoanFormMode = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", "FormMode"), "{1}", m_HoanFormMode))
                        Exit For
                    End If
                Next
            End If

            ' 成績書非表示フラグ
            cntItem = 0
            ' The report section is optional, and HiddenFlg stays empty when it is missing.
            xmlList = xmlEle.GetElementsByTagName("report")
            If xmlList.Count() > 0 Then
                For i = 0 To xmlList(0).ChildNodes.Count - 1
                    xmlNode = xmlList(0).ChildNodes(i)
                    If String.Compare(xmlNode.Name, "HiddenFlg") = 0 Then
                        m_ReportHiddenFlg = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", "HiddenFlg"), "{1}", m_ReportHiddenFlg))
                        Exit For
                    End If
                Next
            End If

            ' DVDフォルダ
            cntItem = 0
            ' DVDFolder is required, and all five folder children must be matched.
            xmlList = xmlEle.GetElementsByTagName(cstXML_DVD_FOLDER)

            If xmlList.Count() = 0 Then
                ' エレメントの数が取れないのであれば問題あり
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If
            For i = 0 To xmlList(0).ChildNodes.Count - 1
                xmlNode = xmlList(0).ChildNodes(i)
                If String.Compare(xmlNode.Name, cstXML_DVD_LOCAL_FOLDER) = 0 Then
                    m_strDVDLocalFolder = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_DVD_LOCAL_FOLDER), "{1}", m_strDVDLocalFolder))
                    cntItem += 1
                ElseIf String.Compare(xmlNode.Name, cstXML_DVD_SHINSA_FOLDER) = 0 Then
                    m_strDVDShinsaFolder = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_DVD_SHINSA_FOLDER), "{1}", m_strDVDShinsaFolder))
                    cntItem += 1
                ElseIf String.Compare(xmlNode.Name, cstXML_DVD_IMAGE_FOLDER) = 0 Then
                    m_strDVDImageFolder = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_DVD_IMAGE_FOLDER), "{1}", m_strDVDImageFolder))
                    cntItem += 1
                ElseIf String.Compare(xmlNode.Name, cstXML_DVD_SHINSA_BKUP_FOLDER) = 0 Then
                    m_strDVDShinsaBkupFolder = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_DVD_SHINSA_BKUP_FOLDER), "{1}", m_strDVDShinsaBkupFolder))
                    cntItem += 1
                ElseIf String.Compare(xmlNode.Name, cstXML_DVD_IMAGE_BKUP_FOLDER) = 0 Then
                    m_strDVDImageBkupFolder = xmlNode.InnerText
                    log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_DVD_IMAGE_BKUP_FOLDER), "{1}", m_strDVDImageBkupFolder))
                    cntItem += 1
                End If
                If cntItem = 5 Then
                    Exit For
                End If
            Next
            ' Fewer than five matches, for example a DVDFolder with only four distinct children
            ' and no duplicates, resets everything and returns NG_DETAIL.
            If cntItem < 5 Then
                ' エレメントの数が取れないという事は、問題ある
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If

            cntItem = 0
            ' A third pass over the first hoan element builds the function-key map. This section
            ' is optional, so a missing hoan element simply leaves the dictionary empty.
            xmlList = xmlEle.GetElementsByTagName("hoan")
            If xmlList.Count() > 0 Then
                For i = 0 To xmlList(0).ChildNodes.Count - 1
                    xmlNode = xmlList(0).ChildNodes(i)
                    If String.Compare(xmlNode.Name, cstXML_FORM) = 0 Then
                        ' Each Form child needs a Name attribute. Without one, Attributes returns
                        ' Nothing, reading Value throws, and the outer Catch logs and rethrows the
                        ' exception.
                        Dim formName As String = xmlNode.Attributes(cstXML_NAME).Value
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", "Form Name"), "{1}", formName))
                        ' Dictionary.Add throws ArgumentException when two Form elements share a
                        ' Name, so form names must be unique within this hoan element. Names from
                        ' earlier reads cannot collide, because initProperties replaced the
                        ' dictionary.
                        m_functionKeyList.Add(formName, New Dictionary(Of Keys, String))
                        ' Only direct children of the Form element are examined, and any child
                        ' that is not a Button is ignored.
                        For j = 0 To xmlNode.ChildNodes.Count - 1
                            Dim valueNode As XmlNode = xmlNode.ChildNodes(j)
                            Dim keyValue As Integer

                            ' AndAlso means TryParse runs only for Button elements. Button text
                            ' that is not an integer is skipped without error. The parsed number
                            ' is used as a Keys value, so the text 112 becomes Keys.F1.
                            If String.Compare(valueNode.Name, cstXML_BUTTON) = 0 AndAlso _
                                Integer.TryParse(valueNode.InnerText, keyValue) Then
                                ' The Button's Name attribute becomes the mapped string. A key
                                ' code repeated within one form throws on Add, and so does a
                                ' Button lacking Name, and both exceptions leave through the outer
                                ' Catch.
                                m_functionKeyList(formName).Add(keyValue, valueNode.Attributes(cstXML_NAME).Value)
                                ' The logged name is read back from the dictionary, which confirms
                                ' what was stored under that key.
                                log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", "Button Name"), "{1}", m_functionKeyList(formName)(keyValue)))
                                log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_BUTTON), "{1}", keyValue.ToString()))

                            End If
                        Next
                    End If
                Next
            End If

            cntItem = 0
            xmlList = xmlEle.GetElementsByTagName("keisoku")
            ' The keisoku element is required from this point, because the two limit values below
            ' live in it.
            If xmlList.Count() = 0 Then
                ' エレメントの数が取れないのであれば問題あり
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If
            For i = 0 To xmlList(0).ChildNodes.Count - 1
                xmlNode = xmlList(0).ChildNodes(i)
                If String.Compare(xmlNode.Name, cstXML_TOROKU_KANO_SEIGEN_YORYO) = 0 Then
                    Dim yoryo As Integer
                    ' TorokuKanoSeigenYoryo must parse and lie between 1 and 999999. Values such
                    ' as 0, 1000000 or "x" exit the loop before the count reaches 2.
                    If Integer.TryParse(xmlNode.InnerText, yoryo) = False Then
                        Exit For
                    ElseIf yoryo < 1 OrElse 999999 < yoryo Then
                        Exit For
                    Else
                        m_torokuKanoSeigenYoryo = yoryo
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_TOROKU_KANO_SEIGEN_YORYO), "{1}", m_torokuKanoSeigenYoryo.ToString()))
                        cntItem += 1
                    End If
                ElseIf String.Compare(xmlNode.Name, cstXML_KENSAKU_JOKEN_SEIGEN_YORYO) = 0 Then
                    Dim kensakuJyokenSeigenYoryo As Integer
                    ' KensakuJokenSeigenYoryo must parse, lie between 1 and 10000, and be a
                    ' multiple of 100. 300 passes, 250 fails with remainder 50, and 10100 fails as
                    ' too large.
                    If Integer.TryParse(xmlNode.InnerText, kensakuJyokenSeigenYoryo) = False Then
                        Exit For
                    ElseIf kensakuJyokenSeigenYoryo < 1 OrElse 10000 < kensakuJyokenSeigenYoryo OrElse _
                        kensakuJyokenSeigenYoryo Mod 100 <> 0 Then
                        Exit For
                    Else
                        m_kensakuJokenSeigenYoryo = kensakuJyokenSeigenYoryo
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_KENSAKU_JOKEN_SEIGEN_YORYO), "{1}", m_kensakuJokenSeigenYoryo.ToString()))
                        cntItem += 1
                    End If
                End If
                If cntItem = 2 Then
                    Exit For
                End If
            Next
            ' Both limits are required, so a keisoku element without either one fails the whole
            ' read.
            If cntItem < 2 Then
                ' エレメントの数が取れないという事は、問題ある
                initProperties()
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If

            ' フォルダ先進
            cntItem = 0
            xmlList = xmlEle.GetElementsByTagName(cstXML_ADVANCE)
            ' Advance is optional, and up to six children are counted. With no count check
            ' afterwards, any missing ones stay empty and the read still returns OK.
            If xmlList.Count() > 0 Then
                For i = 0 To xmlList(0).ChildNodes.Count - 1
                    xmlNode = xmlList(0).ChildNodes(i)
                    If String.Compare(xmlNode.Name, cstXML_ADVANCE_FOLDER) = 0 Then
                        m_advanceFolder = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_ADVANCE_FOLDER), "{1}", m_advanceFolder))
                        cntItem += 1
                    ElseIf String.Compare(xmlNode.Name, cstXML_ADVANCE_IN_FILE) = 0 Then
                        m_advanceInFile = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_ADVANCE_IN_FILE), "{1}", m_advanceInFile))
                        cntItem += 1
                    ElseIf String.Compare(xmlNode.Name, cstXML_ADVANCE_OUT_FILE) = 0 Then
                        m_advanceOutFile = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_ADVANCE_OUT_FILE), "{1}", m_advanceOutFile))
                        cntItem += 1
                    ElseIf String.Compare(xmlNode.Name, cstXML_ADVANCE_STATE_FILE) = 0 Then
                        m_advanceStateFile = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_ADVANCE_STATE_FILE), "{1}", m_advanceStateFile))
                        cntItem += 1
                    ElseIf String.Compare(xmlNode.Name, cstXML_ADVANCE_PATH) = 0 Then
                        m_advancePath = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_ADVANCE_PATH), "{1}", m_advancePath))
                        cntItem += 1
                    ElseIf String.Compare(xmlNode.Name, cstXML_ADVANCE_BACKUP_FOLDER) = 0 Then
                        m_advanceBackupFolder = xmlNode.InnerText
                        log4.Info(Replace(Replace("XMLファイルの内容 {0}={1}", "{0}", cstXML_ADVANCE_BACKUP_FOLDER), "{1}", m_advanceBackupFolder))
                        cntItem += 1
                    End If
                    If cntItem = 6 Then
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            ' Only unexpected exceptions reach this handler, such as those from the function-key
            ' section. They are logged at Fatal and rethrown, and the early Return paths above
            ' never pass through it.
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

        log4.Info("終了")
        log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
        ' Reached only when every required section passed. Optional sections never make the read
        ' fail.
        Return CommonConst.Result.OK

    End Function

    ''' <summary>
    ''' 保存処理
    ''' </summary>
    ''' <returns>0:OK,負数:エラー</returns>
    ''' <remarks></remarks>
    Public Function SaveConfigFile() As Long

        Try

            log4.Info("開始")
            ' ファイルが存在しない場合は終了
            If m_bolLoad = False Then
                '未ロード状態（読込が失敗している）
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_FILE.ToString))
                ' The same NG_FILE is returned whether no read has run, the file failed to load,
                ' or a section check failed.
                Return CommonConst.Result.NG_FILE
            End If

            Dim i As Integer
            Dim cntItem As Integer
            Dim xmlNode As XmlNode
            Dim xmlList As XmlNodeList

            ' Edits go into the document kept from ReadConfigFile, so elements and attributes not
            ' changed below are written back as loaded.
            Dim xmlEle As XmlElement = m_xmlDoc.DocumentElement

            ' フラッシュ
            cntItem = 0
            xmlList = xmlEle.GetElementsByTagName(cstXML_SHOW_FLASH)

            If xmlList.Count() = 0 Then
                ' エレメントの数が取れないのであれば問題あり
                Return CommonConst.Result.NG_DETAIL
            End If
            ' Of the four ShowFlash children, only HoanFlash and KeisokuFlash are written back,
            ' and both must exist in the document.
            For i = 0 To xmlList(0).ChildNodes.Count - 1
                xmlNode = xmlList(0).ChildNodes(i)
                If String.Compare(xmlNode.Name, cstXML_HOAN_FLUSH) = 0 Then
                    ' Setting InnerText on an element replaces all of its children with a single
                    ' text node that holds the property value, and an empty string leaves the
                    ' element empty.
                    xmlNode.InnerText = m_strHoanFlash
                    cntItem += 1
                ElseIf String.Compare(xmlNode.Name, cstXML_KEISOKU_FLUSH) = 0 Then
                    xmlNode.InnerText = m_strKeisokuFlash
                    cntItem += 1
                End If
                If cntItem = 2 Then
                    Exit For
                End If
            Next
            ' When only one of the two elements is found, that one has already been changed in the
            ' in-memory document when this returns, even though the file is not written.
            If cntItem < 2 Then
                ' エレメントの数が取れないという事は、問題ある
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If


            ' ローカルフォルダ
            cntItem = 0
            xmlList = xmlEle.GetElementsByTagName(cstXML_LOCAL_FOLDER)

            If xmlList.Count() = 0 Then
                ' エレメントの数が取れないのであれば問題あり
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If
            For i = 0 To xmlList(0).ChildNodes.Count - 1
                xmlNode = xmlList(0).ChildNodes(i)
                If String.Compare(xmlNode.Name, cstXML_DIGICAME_FOLDER) = 0 Then
                    ' DigiCameFolder is the only LocalFolder child written. The first match is
                    ' updated and the loop stops.
                    xmlNode.InnerText = m_strDigiCameFolder
                    cntItem += 1
                    Exit For
                End If
            Next
            ' Once both sections are updated, the document is saved to the path taken from
            ' BaseURI, which Load set to the URI of the file it read. The save therefore
            ' overwrites that same settings file.
            If cntItem < 1 Then
                ' エレメントの数が取れないという事は、問題ある
                log4.Info("終了")
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_DETAIL.ToString))
                Return CommonConst.Result.NG_DETAIL
            End If

            'XMLファイル書込
            m_xmlDoc.Save(New System.Uri(m_xmlDoc.BaseURI).LocalPath)

        Catch ex As Exception
            ' Errors from Save, such as a read-only file, are logged and rethrown rather than
            ' returned as a result code.
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

        log4.Info("終了")
        log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
        ' OK means both sections were updated and the file was written.
        Return CommonConst.Result.OK

    End Function

    ''' <summary>
    ''' プロパティ情報の初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initProperties()
        ' Runs at the start of every ReadConfigFile and on each of its NG_DETAIL exits. It brings
        ' all values back to the state a caller should treat as "not loaded".
        log4.Info("開始")

        ' プロパティ情報初期化
        m_bolLoad = False
        ' m_strXmlFileName is reset here, but the path actually used for loading and saving comes
        ' from the assembly folder and from BaseURI.
        m_strXmlFileName = String.Empty
        m_strDbConnInfo = String.Empty
        m_strResultData = String.Empty
        m_strImageSave = String.Empty
        m_strComPortNo = String.Empty
        m_strInitCount = String.Empty
        m_strMinCount = String.Empty
        m_strHoanFlash = String.Empty
        m_strKeisokuFlash = String.Empty
        m_strFlashInterval = String.Empty
        m_strUpdateInterval = String.Empty
        m_strDigiCameFolder = String.Empty
        ' Values from the optional Log, hoan and keisoku entries get non-empty defaults, so they
        ' stay usable when those entries are absent. Most values from required sections get empty
        ' strings, since an OK read overwrites them.
        m_LogFolder = "log"
        m_LogTraceOut = "NO"
        ' These defaults remain when the hoan or keisoku element has no SaiHanteiBackColor child.
        m_HoanSaiHanteiBackColor = "FFFFFFFF"
        m_KeisokuSaiHanteiBackColor = "FFFFFFFF"
        m_HoanFormMode = String.Empty
        m_ReportHiddenFlg = String.Empty
        ' A new dictionary is created rather than the old one cleared, so a reference handed out
        ' earlier through FunctionKeyList keeps its old entries.
        m_functionKeyList = New Dictionary(Of String, Dictionary(Of Keys, String))
        ' 0 lies outside both accepted ranges (1 to 999999, and 1 to 10000), so 0 here shows that
        ' no read succeeded.
        m_torokuKanoSeigenYoryo = 0
        m_kensakuJokenSeigenYoryo = 0
        m_logWorkFolder = "logwork"
        ' 62 is kept whenever the Log section is absent, has no RotationInterval, or holds text
        ' that does not parse as an integer.
        m_rotationInterval = 62
        m_advanceFolder = String.Empty
        m_advanceInFile = String.Empty
        m_advanceOutFile = String.Empty
        m_advanceStateFile = String.Empty
        m_advancePath = String.Empty
        m_advanceBackupFolder = String.Empty

        log4.Info("終了")
    End Sub

End Class
