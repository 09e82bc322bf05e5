Imports System.Data
Imports System.Windows.Forms
Imports log4net
Imports System.IO
Imports System.Xml

''' <summary>
''' The only field is the logger, so the public methods share no other state and can be called in
''' any order.
''' </summary>
Public Class InitCheck
    ' -------------------------------------------------------------------------------
    ' ログ出力用
    ' -------------------------------------------------------------------------------
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger( _
    System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private Const cstXML_TOP As String = "/AppVersion/"
    ''' <summary>
    ''' Table and column names that getVersionFromFile looks up in the DataSet built from
    ''' version.xml: the AppVersion table with its Version column holds the shared version, and each
    ''' terminal table (hoan, keisoku or jimusho) holds PgVersion and FileVersion.
    ''' </summary>
    Private Const cstXML_VERSION As String = "Version"
    Private Const cstXML_APP_VERSION As String = "AppVersion"
    Private Const cstXML_HOAN As String = "hoan"
    Private Const cstXML_KEISOKU As String = "keisoku"
    Private Const cstXML_JIMUSHO As String = "jimusho"
    Private Const cstXML_PG_VERSION As String = "PgVersion"
    Private Const cstXML_FILE_VERSION As String = "FileVersion"

    ' -------------------------------------------------------------------------------
    ' メソッド名：StartInit
    ' 機能：起動時の初期チェック
    '
    ' 返り値：0=OK
    '        <> 0=エラー
    '
    ' -------------------------------------------------------------------------------
    Public Function StartInit(Optional ByVal intApKind As Long = 1) As Long

        ' Checks run in a fixed order: config file, database, result folder, then image folder for
        ' kind 2. The first failure shows its screen and returns NG, so later checks are skipped
        ' and only one error is ever shown.
        log4.Info("開始")
        log4.Debug(Replace("パラメータ {0}={1}", "{0}", "intApKind").Replace("{1}", intApKind.ToString))

        Dim strTermList() As String
        Dim lngRes As Long
        Dim strConnStr As String
        Dim strResultFolder As String
        Dim strImageFolder As String
        Dim aryBuff() As String
        Dim adb As DBAccess

        ' A kind of 1 gives the list 保安. Any other value, including 2 and values outside 1 and 2,
        ' gives 計測. This single-element array is passed to every error screen below.
        If intApKind = 1 Then
            ReDim aryBuff(0)
            aryBuff(0) = "保安"
            strTermList = aryBuff
        Else
            ReDim aryBuff(0)
            aryBuff(0) = "計測"
            strTermList = aryBuff
        End If

        Try
            Dim clsCfgMgr As New ConfigFileManager
            '画面遷移に失敗する場合（CONFIGファイル(イメージ保存パス)設定なし）、メッセージを再表示し、C010-E001_SA発生
            lngRes = clsCfgMgr.ReadConfigFile    'ConfigFileの読み込み
            ' ReadConfigFile returning -2 maps to error C010-E001 and returning -3 maps to
            ' C010-E002. Any other return value falls through to the database check.
            If lngRes = -2 Then
                ' For kinds other than 1 and 2, no screen is shown, but the method still returns
                ' NG.
                If intApKind = 1 Then
                    ' Substring(0, 4) takes the screen ID from the title for the log line, for
                    ' example "H001：起動時のエラー" gives "H001".
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "H001：起動時のエラー".Substring(0, 4)))
                    Call FormC903.Show("H001：起動時のエラー", "起動時のエラー", "C010-E001", _
                                         strTermList, False, False, 1)   '戻り先なし(HT初期導入)

                ElseIf intApKind = 2 Then
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "K001：起動時のエラー".Substring(0, 4)))
                    Call FormC903.Show("K001：起動時のエラー", "起動時のエラー", "C010-E001", _
                                         strTermList, False, False, 1)   '戻り先なし(KT初期導入)
                End If

                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If
            If lngRes = -3 Then
                If intApKind = 1 Then
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "H002：起動時のエラー".Substring(0, 4)))
                    Call FormC903.Show("H002：起動時のエラー", "起動時のエラー", "C010-E002", _
                                         strTermList, False, False, 1)   '戻り先なし(HT初期導入)

                ElseIf intApKind = 2 Then
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "K002：起動時のエラー".Substring(0, 4)))
                    Call FormC903.Show("K002：起動時のエラー", "起動時のエラー", "C010-E002", _
                                         strTermList, False, False, 1)   '戻り先なし(KT初期導入)
                End If
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If

            ' These values are read only after ReadConfigFile has passed both error checks.
            strConnStr = clsCfgMgr.DbConnInfo
            strResultFolder = clsCfgMgr.ResultData
            strImageFolder = clsCfgMgr.ImageSave

            'DB接続チェック
            Try
                ' An exception from either the constructor or Open is handled here and becomes
                ' error C010-E003 with an NG result. It is logged at Warn level and not rethrown
                ' to the caller.
                adb = New DBAccess(strConnStr)
                adb.Open()
            Catch ex As Exception
                log4.Warn("エクセプション", ex)
                If intApKind = 1 Then
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "H003：起動時のエラー".Substring(0, 4)))
                    Call FormC903.Show("H003：起動時のエラー", "起動時のエラー", "C010-E003", _
                                   strTermList, False, False, 1)   '戻り先なし(HT初期導入)

                ElseIf intApKind = 2 Then
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "K003：起動時のエラー".Substring(0, 4)))
                    Call FormC903.Show("K003：起動時のエラー", "起動時のエラー", "C010-E003", _
                                   strTermList, False, False, 1)   '戻り先なし(KT初期導入)
                End If

                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End Try
            ' The connection is opened only to prove the database can be reached. It is closed
            ' straight away, and this line runs only when Open succeeded.
            adb.Close()

            'パスへのアクセス可否チェック(結果格納フォルダ)
            If Directory.Exists(strResultFolder) = False Then
                ' A missing result folder gives C010-E004 for both kinds. Directory.Exists also
                ' returns False for an empty path or one the process cannot access.
                If intApKind = 1 Then
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "H004：起動時のエラー".Substring(0, 4)))
                    Call FormC903.Show("H004：起動時のエラー", "起動時のエラー", "C010-E004", _
                                   strTermList, False, False, 1)   '戻り先なし(HT初期導入)

                ElseIf intApKind = 2 Then
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "K004：起動時のエラー".Substring(0, 4)))
                    Call FormC903.Show("K004：起動時のエラー", "起動時のエラー", "C010-E004", _
                                   strTermList, False, False, 1)   '戻り先なし(KT初期導入)
                End If

                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If

            ' The image folder is checked only for kind 2, so kind 1 never needs the image path
            ' from the config file.
            If intApKind = 2 Then
                ' A missing image folder reuses C010-E004, the same code as a missing result
                ' folder, so the screen alone does not tell the two apart.
                If Directory.Exists(strImageFolder) = False Then
                    If intApKind = 1 Then
                        log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "H004：起動時のエラー".Substring(0, 4)))
                        Call FormC901.Show("H004：起動時のエラー", "起動時のエラー", "C010-E004", _
                                       strTermList, False, False)   '戻り先なし(HT初期導入)

                    ElseIf intApKind = 2 Then
                        log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "K004：起動時のエラー".Substring(0, 4)))
                        Call FormC903.Show("K004：起動時のエラー", "起動時のエラー", "C010-E004", _
                                       strTermList, False, False, 1)   '戻り先なし(KT初期導入)
                    End If

                    log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                    Return CommonConst.Result.NG
                End If

                'パスへのアクセス可否チェック(画像保存フォルダ)
                If (GetAttr(strImageFolder) And vbReadOnly) = vbReadOnly Then
                    ' GetAttr returns the attribute bits and the And keeps only the read-only bit.
                    ' For example, a folder with Directory (16) plus ReadOnly (1) gives 17, 17 And
                    ' 1 = 1, so error C010-E005 is raised.
                    If intApKind = 1 Then
                        log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "H005：起動時のエラー".Substring(0, 4)))
                        Call FormC901.Show("H005：起動時のエラー", "起動時のエラー", "C010-E005", _
                                       strTermList, False, False)   '戻り先なし(HT初期導入)

                    ElseIf intApKind = 2 Then
                        log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "K005：起動時のエラー".Substring(0, 4)))
                        Call FormC903.Show("K005：起動時のエラー", "起動時のエラー", "C010-E005", _
                                       strTermList, False, False, 1)   '戻り先なし(KT初期導入)
                    End If

                    log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                    Return CommonConst.Result.NG
                End If
            End If

            ' Reached only when every check above has passed.
            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))

            Return CommonConst.Result.OK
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

    ' -------------------------------------------------------------------------------
    ' メソッド名：ConfVersion
    ' 機能：バージョンファイルの読込・整合性チェック
    '
    ' 返り値：0=OK
    '        <> 0=エラー
    '
    ' -------------------------------------------------------------------------------
    Public Function ConfVersion(ByRef typDba As DBAccess, _
                                Optional ByVal intApKind As Long = 1) As Long
        ' Checks only that version.xml can be read and has a non-empty Version value. A file that
        ' fails gets error C020-E002 and an NG result, while unexpected failures outside the file
        ' read are rethrown.
        Try
            log4.Info("開始")
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "intApKind").Replace("{1}", intApKind.ToString))

            ' A Nothing argument throws ArgumentNullException, which the outer Catch logs as Fatal
            ' and rethrows to the caller.
            If typDba Is Nothing Then
                Throw New ArgumentNullException()
            End If

            Dim strTermList() As String
            Dim aryBuff() As String
            ' Unlike StartInit, a kind other than 1 or 2 gets an empty terminal name rather than
            ' 計測.
            If intApKind = 1 Then
                ReDim aryBuff(0)
                aryBuff(0) = "保安"
                strTermList = aryBuff
            ElseIf intApKind = 2 Then
                ReDim aryBuff(0)
                aryBuff(0) = "計測"
                strTermList = aryBuff
            Else
                ReDim aryBuff(0)
                aryBuff(0) = ""
                strTermList = aryBuff
            End If

            'バージョンファイル読み込み
            Try
                Dim versionPath As String
                ' CodeBase is a file URI, so it is parsed with Uri and turned back into a local
                ' path. This means version.xml is looked for in the folder of the assembly holding
                ' this class.
                Dim versionDir As New Uri(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
                Dim strTempPath As String = System.IO.Path.GetDirectoryName(versionDir.LocalPath)
                versionPath = strTempPath & "\version.xml"

                'ファイルが読込できない場合はC020-E002_SA発生
                'XPathを使用（XmlDocumentの場合、エンコーディングを自動で読込んでくれない）
                Dim xpathNodes As XPath.XPathNodeIterator = Nothing
                ' XPathDocument reads the file's declared encoding itself. A missing or malformed
                ' file throws here and is handled by the Catch below as C020-E002.
                Dim myDoc As New XPath.XPathDocument(versionPath)
                Dim myNavi As XPath.XPathNavigator = myDoc.CreateNavigator
                xpathNodes = myNavi.Select("/AppVersion/Version")

                ' MoveNext returning False means no /AppVersion/Version element exists, which is
                ' treated the same as an unreadable file.
                If xpathNodes.MoveNext() = False Then
                    'ファイル読込できない
                    If intApKind = 1 Then
                        log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "H008：起動時のエラー".Substring(0, 4)))
                        Call FormC903.Show("H008：起動時のエラー", "起動時のエラー", "C020-E002", _
                                       strTermList, False, False, 1)    '戻り先なし(HT初期導入)

                    ElseIf intApKind = 2 Then
                        log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "K008：起動時のエラー".Substring(0, 4)))
                        Call FormC903.Show("K008：起動時のエラー", "起動時のエラー", "C020-E002", _
                                       strTermList, False, False, 1)    '戻り先なし(KT初期導入)
                    End If

                    log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                    Return CommonConst.Result.NG
                End If

                Dim strFileVersion As String
                ' Trim makes a whitespace-only Version count as empty, so it fails the same way as
                ' a missing node.
                strFileVersion = xpathNodes.Current.Value.Trim
                If strFileVersion = String.Empty Then
                    'バージョンノードないのはエラー
                    If intApKind = 1 Then
                        log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "H008：起動時のエラー".Substring(0, 4)))
                        Call FormC903.Show("H008：起動時のエラー", "起動時のエラー", "C020-E002", _
                                       strTermList, False, False, 1)    '戻り先なし(HT初期導入)

                    ElseIf intApKind = 2 Then
                        log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "K008：起動時のエラー".Substring(0, 4)))
                        Call FormC903.Show("K008：起動時のエラー", "起動時のエラー", "C020-E002", _
                                       strTermList, False, False, 1)     '戻り先なし(KT初期導入)
                    End If

                    log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                    Return CommonConst.Result.NG
                End If
            Catch ex As Exception
                log4.Warn("エクセプション", ex)
                If intApKind = 1 Then
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "H008：起動時のエラー".Substring(0, 4)))
                    Call FormC903.Show("H008：起動時のエラー", "起動時のエラー", "C020-E002", _
                                       strTermList, False, False, 1)    '戻り先なし(HT初期導入)

                ElseIf intApKind = 2 Then
                    log4.Info(Replace("画面遷移 画面ID={0}", "{0}", "K008：起動時のエラー".Substring(0, 4)))
                    Call FormC903.Show("K008：起動時のエラー", "起動時のエラー", "C020-E002", _
                                       strTermList, False, False, 1)    '戻り先なし(KT初期導入)
                End If

                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End Try

            ' Only the Version node is checked here. The per-terminal version entries are read
            ' separately by getVersionFromFile.
            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))

            Return CommonConst.Result.OK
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

    ''' <summary>
    ''' 保安用アプリケーションバージョン取得
    ''' </summary>
    ''' <param name="version"></param>
    ''' <param name="pgVersion"></param>
    ''' <param name="fileVersion"></param>
    ''' <returns>CommonConst.Result</returns>
    ''' <remarks></remarks>
    Public Function GetVersion_HT(ByRef version As String _
                                  , ByRef pgVersion As String _
                                  , ByRef fileVersion As String) As CommonConst.Result

        ' Fetches the hoan versions. The ByRef outputs are assigned only after getVersionFromFile
        ' returns OK, so on NG the caller's variables keep their previous values.
        Try
            log4.Info("開始")
            Dim strTermName1 As String
            Dim strPgVersion As String
            Dim strFileVersion As String
            strTermName1 = Nothing
            strPgVersion = Nothing
            strFileVersion = Nothing
            If getVersionFromFile(cstXML_HOAN _
                                  , strTermName1 _
                                  , strPgVersion _
                                  , strFileVersion) = CommonConst.Result.NG Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If
            ' Copying from locals here, after the success check, keeps a partial read from
            ' reaching the caller.
            version = strTermName1
            pgVersion = strPgVersion
            fileVersion = strFileVersion
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "version").Replace("{1}", version))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "pgVersion").Replace("{1}", pgVersion))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "fileVersion").Replace("{1}", fileVersion))

            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
            Return CommonConst.Result.OK
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            ' The bare Throw passes the caught exception on to the caller after it has been
            ' logged.
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' 計測用アプリケーションバージョン取得
    ''' </summary>
    ''' <param name="version"></param>
    ''' <param name="pgVersion"></param>
    ''' <param name="fileVersion"></param>
    ''' <returns>CommonConst.Result</returns>
    ''' <remarks></remarks>
    Public Function GetVersion_KT(ByRef version As String _
                                  , ByRef pgVersion As String _
                                  , ByRef fileVersion As String) As CommonConst.Result
        ' Same flow as GetVersion_HT, reading the keisoku table instead.
        Try
            log4.Info("開始")
            Dim strTermName1 As String
            Dim strPgVersion As String
            Dim strFileVersion As String
            strTermName1 = Nothing
            strPgVersion = Nothing
            strFileVersion = Nothing
            If getVersionFromFile(cstXML_KEISOKU _
                                  , strTermName1 _
                                  , strPgVersion _
                                  , strFileVersion) = CommonConst.Result.NG Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If
            version = strTermName1
            pgVersion = strPgVersion
            fileVersion = strFileVersion
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "version").Replace("{1}", version))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "pgVersion").Replace("{1}", pgVersion))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "fileVersion").Replace("{1}", fileVersion))

            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
            Return CommonConst.Result.OK
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' 事業所用アプリケーションバージョン取得
    ''' </summary>
    ''' <param name="version"></param>
    ''' <param name="pgVersion"></param>
    ''' <param name="fileVersion"></param>
    ''' <returns>CommonConst.Result</returns>
    ''' <remarks></remarks>
    Public Function GetVersion_JT(ByRef version As String _
                                  , ByRef pgVersion As String _
                                  , ByRef fileVersion As String) As CommonConst.Result
        ' Same flow as GetVersion_HT, reading the jimusho table instead.
        Try
            log4.Info("開始")
            Dim strTermName1 As String
            Dim strPgVersion As String
            Dim strFileVersion As String
            strTermName1 = Nothing
            strPgVersion = Nothing
            strFileVersion = Nothing
            If getVersionFromFile(cstXML_JIMUSHO _
                                  , strTermName1 _
                                  , strPgVersion _
                                  , strFileVersion) = CommonConst.Result.NG Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If
            version = strTermName1
            pgVersion = strPgVersion
            fileVersion = strFileVersion
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "version").Replace("{1}", version))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "pgVersion").Replace("{1}", pgVersion))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "fileVersion").Replace("{1}", fileVersion))

            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
            Return CommonConst.Result.OK
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' バーションファイルからアプリケーションバージョンを取得する
    ''' </summary>
    ''' <param name="tanmatsuName"></param>
    ''' <param name="version"></param>
    ''' <param name="pgVersion"></param>
    ''' <param name="fileVersion"></param>
    ''' <returns>CommonConst.Result</returns>
    ''' <remarks></remarks>
    Private Function getVersionFromFile(ByVal tanmatsuName As String _
                                        , ByRef version As String _
                                        , ByRef pgVersion As String _
                                        , ByRef fileVersion As String) As CommonConst.Result
        ' Loads version.xml into a DataSet and takes the first row of the AppVersion table and of
        ' the named terminal table. Every missing table, column or row, or an unreadable file,
        ' returns NG without touching the outputs.
        Try
            log4.Info("開始")
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "tanmatsuName").Replace("{1}", tanmatsuName))
            Dim dtVersion1 As DataTable
            Dim strVersion1 As String
            Dim strVersion2 As String
            Dim strVersion3 As String

            'アプリケーションパスを取得
            Dim strAppPath As String
            ' This uses the folder of the process's entry executable. ConfVersion uses the folder
            ' of this class's assembly, so the two read the same file only when both assemblies
            ' sit in the same folder.
            Dim strVersionDir As String = Reflection.Assembly.GetEntryAssembly.Location
            strAppPath = Path.GetDirectoryName(strVersionDir)

            'バージョンファイル読込
            Dim strVersionPath As String = IO.Path.Combine(strAppPath, "version.xml")
            Dim ds As New DataSet()
            Try
                ' A missing or invalid file returns NG here rather than throwing, so callers see
                ' the same result as for a file with missing entries.
                ds.ReadXml(strVersionPath)
            Catch ex As Exception
                log4.Warn("エクセプション", ex)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End Try

            'アプリケーションバージョンテーブル
            If Not ds.Tables.Contains(cstXML_APP_VERSION) Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If
            dtVersion1 = ds.Tables(cstXML_APP_VERSION)
            ' The table needs a Version column and at least one row. Only row 0 is used, so any
            ' further rows are ignored. A null cell converts through ToString to an empty string
            ' and is not rejected.
            If Not dtVersion1.Columns.Contains(cstXML_VERSION) OrElse dtVersion1.Rows.Count <= 0 Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If

            'ファイルバージョン取得
            strVersion1 = dtVersion1.Rows(0)(cstXML_VERSION).ToString

            '各端末バージョンテーブル
            If Not ds.Tables.Contains(tanmatsuName) Then
                ' tanmatsuName picks the terminal table, for example hoan from GetVersion_HT. An
                ' unknown name simply fails this Contains check.
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If
            Dim dtVersion2 As DataTable
            dtVersion2 = ds.Tables(tanmatsuName)

            'PGバージョン取得
            If Not dtVersion2.Columns.Contains(cstXML_PG_VERSION) OrElse dtVersion2.Rows.Count <= 0 Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If
            ' Only the first row of the terminal table is read. The row count check on the next
            ' condition repeats the one above, so only the column check can fail there.
            strVersion2 = dtVersion2.Rows(0)(cstXML_PG_VERSION).ToString

            If Not dtVersion2.Columns.Contains(cstXML_FILE_VERSION) OrElse dtVersion2.Rows.Count <= 0 Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If
            strVersion3 = dtVersion2.Rows(0)(cstXML_FILE_VERSION).ToString

            ' Outputs are set together only after every lookup succeeded. For example, if
            ' AppVersion.Version is "2" and keisoku holds PgVersion "3" and FileVersion "4",
            ' GetVersion_KT returns OK with "2", "3" and "4".
            version = strVersion1
            pgVersion = strVersion2
            fileVersion = strVersion3
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "version").Replace("{1}", version))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "pgVersion").Replace("{1}", pgVersion))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "fileVersion").Replace("{1}", fileVersion))

            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
            Return CommonConst.Result.OK
        Catch ex As DBException
            ' Exceptions other than the file read handled above are logged as Fatal and rethrown.
            ' The Finally block still logs 終了 on every exit.
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Function
End Class
