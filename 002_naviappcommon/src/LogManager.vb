' Manages date-named text log files in a folder in two ways: it deletes files older than a given
' number of days, and it uploads them over FTP under names prefixed with an office code and a
' machine id read from the database. Every file-level step recognises a log only through
' getDateFromLogName, which returns DateTime.MinValue for any other file. SendLogFiles runs a
' fixed order of steps. It resolves relative folders against the executable's folder, looks up the
' connection row, copies work-folder files back into the log folder without overwriting, uploads
' the dated files in the work folder, and then refreshes the work folder with today's logs. The
' log folder and the work folder carry state from one call to the next, and only the work folder
' is uploaded. Public entry points log failures at Fatal and rethrow them, while the per-file copy
' loops and the date parser swallow errors.
Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Net



''' <summary>
''' Declared MustInherit and holding only Shared members, so callers use it through the class name;
''' it cannot be created with New itself.
''' </summary>
Public MustInherit Class LogManager
    ' Log出力
    Private Shared ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod.DeclaringType)

    ''' <summary>
    ''' Matches a bare file name of two uppercase letters, an underscore, eight digits and ".txt",
    ''' optionally followed by a dot and a number; only the eight digits are captured.
    ''' </summary>
    Private Const cstRegExLogName As String = "^[A-Z]{2}_([0-9]{8})\.txt(\.[0-9]+)?$"
    ''' <summary>
    ''' Index of the capture group holding the eight-digit date; group 0 is the whole match.
    ''' </summary>
    Private Const cstDatePosition As Integer = 1

    ''' <summary>
    ''' Deletes dated logs whose file-name date is more than rotationInterval days before today;
    ''' files whose names do not parse as dated logs are left untouched.
    ''' </summary>
    Public Shared Sub RotateLogFiles(ByVal logFolderPath As String, _
                                     ByVal rotationInterval As Integer)

        Try

            log4.Info("開始")
            ' Parameter lines are built by two Replace calls on the template, first inserting the
            ' name, then the value.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "logFolderPath"), "{1}", logFolderPath))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "rotationInterval"), "{1}", rotationInterval.ToString))

            'Check argument.
            If logFolderPath Is Nothing Then
                ' Null is rejected before any path work; the outer Catch logs this exception at
                ' Fatal and rethrows it.
                Throw New NullReferenceException("Argument is null.")
            Else
                ' A relative folder is resolved against the folder of the entry assembly, not the
                ' process working directory, so the result does not depend on where the program
                ' was started from.
                If System.IO.Path.IsPathRooted(logFolderPath) = False Then
                    Dim strCurrentFilePath As String = System.Reflection.Assembly.GetEntryAssembly().Location()
                    Dim strCurrentPath As String = System.IO.Path.GetDirectoryName(strCurrentFilePath)
                    Dim strFilePath As String = System.IO.Path.Combine(strCurrentPath, logFolderPath)
                    logFolderPath = strFilePath
                End If
            End If
            ' Zero or negative intervals are refused; with 0 every file dated before today would
            ' be deleted.
            If rotationInterval < 1 Then
                Throw New ArgumentException("Argument value is invalid.")
            End If

            'Get all files in the folder.
            Dim fileArray() As String = Directory.GetFiles(logFolderPath)

            ' Reused for each file in the loop below.
            Dim fileDate As DateTime
            Dim fileSpan As TimeSpan
            For Each filePath As String In fileArray
                'Get file date.
                'If the date is indeterminate, move to next item.
                fileDate = getDateFromLogName(filePath)
                ' MinValue is the parser's marker for a name that is not a dated log, so such
                ' files are never deleted.
                If fileDate = DateTime.MinValue Then
                    Continue For
                End If
                'Get time span.
                fileSpan = DateTime.Today.Subtract(fileDate)
                'If time span is more than given rotation interval, delete the file.
                If fileSpan.TotalDays > rotationInterval Then
                    ' A file that cannot be deleted, for example because it is locked, throws out
                    ' of the loop; the remaining files are not processed and the exception is
                    ' logged and rethrown.
                    File.Delete(filePath)
                End If
            Next filePath

        Catch exDb As DBException

            'ログを出力
            log4.Fatal("エクセプション", exDb)
            ' A bare Throw rethrows the caught exception with its original stack trace.
            Throw

        Catch ex As Exception
            'ログを出力
            log4.Fatal("エクセプション", ex)
            Throw

        Finally

            log4.Info("終了")

        End Try

    End Sub

    ''' <summary>
    ''' Writes only a start marker, its two arguments and an end marker to the log; no folder is
    ''' read or changed.
    ''' </summary>
    Public Shared Sub RestoreLogFiles(ByVal logFolderPath As String, _
                                     ByVal logWorkFolderPath As String)

        log4.Info("開始")
        log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "logFolderPath"), "{1}", logFolderPath))
        log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "logWorkFolderPath"), "{1}", logWorkFolderPath))

        log4.Info("終了")
    End Sub


    Public Shared Sub SendLogFiles(ByRef dbAccess As DBAccess, _
                                   ByVal logFolderPath As String, _
                                   ByVal logWorkFolderPath As String, _
                                   ByVal ftpRemoteFolderPath As String, _
                                   ByVal ftpTimeout As Integer, _
                                   ByVal ftpPassiveMode As Boolean)

        ' Entry point for uploading. Every failure, including a missing database row, is logged at
        ' Fatal and rethrown to the caller.
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "dbAccess"), "{1}", Convert.ToString(dbAccess)))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "logFolderPath"), "{1}", logFolderPath))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "logWorkFolderPath"), "{1}", logWorkFolderPath))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "ftpRemoteFolderPath"), "{1}", ftpRemoteFolderPath))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "ftpTimeout"), "{1}", ftpTimeout.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "ftpPassiveMode"), "{1}", ftpPassiveMode.ToString))

            'Check argument.
            If dbAccess Is Nothing OrElse _
                logFolderPath Is Nothing OrElse _
                logWorkFolderPath Is Nothing OrElse _
                ftpRemoteFolderPath Is Nothing Then
                ' All four references are checked together, so the message does not say which one
                ' was null.
                Throw New NullReferenceException("Argument is null.")
            End If


            ''相対パス対応
            If System.IO.Path.IsPathRooted(logFolderPath) = False Then
                Dim strCurrentFilePath As String = System.Reflection.Assembly.GetEntryAssembly().Location()
                Dim strCurrentPath As String = System.IO.Path.GetDirectoryName(strCurrentFilePath)
                Dim strFilePath As String = System.IO.Path.Combine(strCurrentPath, logFolderPath)
                logFolderPath = strFilePath
            End If
            If System.IO.Path.IsPathRooted(logWorkFolderPath) = False Then
                Dim strCurrentFilePath As String = System.Reflection.Assembly.GetEntryAssembly().Location()
                Dim strCurrentPath As String = System.IO.Path.GetDirectoryName(strCurrentFilePath)
                Dim strFilePath As String = System.IO.Path.Combine(strCurrentPath, logWorkFolderPath)
                logWorkFolderPath = strFilePath
            End If


            'DBから事務所Ｃｄを取得
            ''NAVI仕様 2016/03/15
            Dim dtJimurio As DataTable = getJimushoInfo(dbAccess)
            ''Check result.
            If dtJimurio.Rows.Count <= 0 Then
                ' Zero rows means no M_SHISETSU row matched any address of this host, or the host
                ' has no address. The method stops here before any file is copied or sent.
                Throw New InvalidOperationException("Fail to get shisetsu data.")
            End If

            ''NAVI仕様 2016/03/15
            copyFiles(logWorkFolderPath, logFolderPath)

            ' Only the first row is used; the query has no ORDER BY, so if several offices match,
            ' which row comes first is not fixed. A database null becomes an empty string through
            ' ToString, so it passes sendByFtp's null checks.
            sendByFtp(dtJimurio.Rows(0)("FTP_HOST").ToString, dtJimurio.Rows(0)("FTP_USER").ToString, dtJimurio.Rows(0)("FTP_PASSWORD").ToString, logWorkFolderPath, ftpRemoteFolderPath, ftpTimeout, ftpPassiveMode, dtJimurio.Rows(0)("JIMUSHO_CODE").ToString, dtJimurio.Rows(0)("MACHINE_ID").ToString)


            ' Runs after the upload and overwrites any earlier copy of today's log in the work
            ' folder. Today's logs therefore reach the server only on a later call.
            copyLogFilesOfToday(logFolderPath, logWorkFolderPath)


        Catch exDb As DBException

            'ログを出力
            log4.Fatal("エクセプション", exDb)
            Throw

        Catch ex As Exception

            'ログを出力
            log4.Fatal("エクセプション", ex)
            Throw

        Finally

            log4.Info("終了")

        End Try

    End Sub

    '*******************************************************************************
    'DBから現設置の事務所Ｃｄ、FTP接続情報、MACHINE_IDを取る
    '*******************************************************************************
    'NAVI仕様 2016/03/16
    Private Shared Function getJimushoInfo(ByRef dbAccess As DBAccess) As DataTable

        ' Finds the row for this machine by listing the host's own addresses from DNS and matching
        ' them against M_SHISETSU.IP_ADDRESS. It returns the office code, the FTP host, user and
        ' password, and MACHINE_ID.
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "dbAccess"), "{1}", Convert.ToString(dbAccess)))

            'Check argument.
            If dbAccess Is Nothing Then
                Throw New NullReferenceException("Argument is null.")
            End If

            ' Resolving the machine's own host name yields its local addresses, which may include
            ' both IPv4 and IPv6 entries.
            Dim ipAddresses() As IPAddress = Dns.GetHostEntry(Dns.GetHostName()).AddressList

            Dim dtJimurio As DataTable = Nothing


            ' Guards the IN list, which would be syntactically invalid with no items.
            If ipAddresses.Length > 0 Then

                Dim sql As New StringBuilder
                sql.AppendLine("SELECT")
                sql.AppendLine("   M_JIMUSHO.JIMUSHO_CODE")
                sql.AppendLine(" , FTP_HOST")
                sql.AppendLine(" , FTP_USER")
                sql.AppendLine(" , FTP_PASSWORD")
                sql.AppendLine(" , MACHINE_ID")
                sql.AppendLine(" FROM")
                sql.AppendLine("   M_JIMUSHO")
                sql.AppendLine("  LEFT JOIN")
                sql.AppendLine("   M_SHISETSU")
                sql.AppendLine("   ON")
                sql.AppendLine("   M_JIMUSHO.JIMUSHO_CODE = M_SHISETSU.JIMUSHO_CODE")
                sql.AppendLine(" WHERE")
                sql.AppendLine("   M_SHISETSU.IP_ADDRESS IN (")
                ' Each address string is passed through Utility.AddSQuot and separated by ", ",
                ' with no comma after the last; two addresses give "x, y" between the parentheses.
                For index As Integer = 0 To ipAddresses.Length - 1
                    sql.Append(Utility.AddSQuot(ipAddresses(index).ToString))
                    If index < ipAddresses.Length - 1 Then
                        sql.Append(", ")
                    End If
                Next
                sql.AppendLine("   )")

                'Exection process.
                dtJimurio = dbAccess.ExecRTbl(sql.ToString)

            Else
                'IPアドレスがセットされていない場合はデータなし

                dtJimurio = New DataTable

                ' The empty table carries the same column names as the query, so it has the same
                ' shape as a real result; its Rows.Count of 0 makes SendLogFiles throw.
                dtJimurio.Columns.Add("JIMUSHO_CODE")
                dtJimurio.Columns.Add("FTP_HOST")
                dtJimurio.Columns.Add("FTP_USER")
                dtJimurio.Columns.Add("FTP_PASSWORD")
                dtJimurio.Columns.Add("MACHINE_ID")
            End If

            ''Return.
            Return dtJimurio

        Catch exDb As DBException

            'ログを出力
            log4.Fatal("エクセプション", exDb)
            Throw

        Catch ex As Exception

            'ログを出力
            log4.Fatal("エクセプション", ex)
            Throw

        Finally

            log4.Info("終了")
            ' The function's own name is read here as its implicit return variable.
            log4.Debug(Replace("戻り値={0}", "{0}", Convert.ToString(getJimushoInfo)))

        End Try
    End Function
    '*******************************************************************************
    'Send log files by FTP.
    'Arguments: Host name, User name, Password, Source folder path,
    '           Destination folder path, Timeout, Passive mode, Jimusho Code, machine identity
    'Relevant tables: NONE
    '*******************************************************************************
    Private Shared Sub sendByFtp(ByVal hostName As String, _
                                ByVal userName As String, _
                                ByVal password As String, _
                                ByVal srcFolderPath As String, _
                                ByVal dstFolderPath As String, _
                                ByVal timeout As Integer, _
                                ByVal usePassive As Boolean, _
                                ByVal jimushoCode As String, _
                                ByVal machineId As String)

        ' Uploads every dated log in srcFolderPath. Each remote name is the local file name
        ' prefixed with the office code and the machine id.
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "hostName"), "{1}", hostName))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "userName"), "{1}", userName))
            ' The password value is never written to the log; a fixed mask is logged instead.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "password"), "{1}", "********"))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "srcFolderPath"), "{1}", srcFolderPath))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "dstFolderPath"), "{1}", dstFolderPath))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "timeout"), "{1}", timeout.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "usePassive"), "{1}", usePassive.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "jimushoCode"), "{1}", jimushoCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "machineId"), "{1}", machineId))

            'Check argument.
            If hostName Is Nothing OrElse _
                userName Is Nothing OrElse _
                password Is Nothing OrElse _
                srcFolderPath Is Nothing OrElse _
                dstFolderPath Is Nothing OrElse _
                jimushoCode Is Nothing OrElse _
                machineId Is Nothing Then
                Throw New NullReferenceException("Argument is null.")
            End If

            ' Non-log files are removed while walking from the end, so RemoveAt does not shift
            ' entries not yet visited.
            Dim listFiles As New List(Of String)(Directory.GetFiles(srcFolderPath))
            For i As Integer = listFiles.Count - 1 To 0 Step -1
                Dim fileDate As DateTime = getDateFromLogName(listFiles(i))
                If fileDate = DateTime.MinValue Then
                    listFiles.RemoveAt(i)
                End If
            Next
            Dim fileNames() As String = listFiles.ToArray

            'Check files length.
            If fileNames.Length <= 0 Then
                ' With no dated logs the method returns before any FTP connection is opened.
                Return
            End If

            ' srcFileNames is parallel to fileNames: index i holds the remote name for local path
            ' i.
            Dim srcFileNames(fileNames.Length - 1) As String

            For i As Integer = 0 To fileNames.Length - 1
                ' The remote name is made only from the file name and the two identifiers, so the
                ' local folder structure is not sent.
                srcFileNames(i) = getJimushoLogName(fileNames(i), jimushoCode, machineId)
            Next

            'Exection process.
            Using ftp As New FtpManager(hostName, userName, password, timeout, usePassive)
                ' Connect must come before the directory change, and the directory change before
                ' the upload, so the files land in dstFolderPath; Using disposes the FtpManager
                ' even when a step throws.
                ftp.Connect()
                ftp.ChangeRemoteDirectory(dstFolderPath)
                ftp.SendFiles(fileNames, _
                              srcFileNames, _
                              True)
            End Using


        Catch exDb As DBException

            'ログを出力
            log4.Fatal("エクセプション", exDb)
            Throw

        Catch ex As Exception
            'ログを出力
            log4.Fatal("エクセプション", ex)
            Throw

        Finally

            log4.Info("終了")

        End Try

    End Sub

    '*******************************************************************************
    'get date from log name
    'Arguments: Log name
    'Relevant tables: NONE
    '*******************************************************************************
    Private Shared Function getDateFromLogName(ByVal logName As String) As DateTime

        ' Extracts the date from a log file name and returns it at midnight. For any name that
        ' does not fit the pattern, or whose eight digits are not a real calendar date, it returns
        ' DateTime.MinValue; callers use that value to skip the file.
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "logName"), "{1}", logName))

            'Check argument.
            If logName Is Nothing Then
                Throw New NullReferenceException("Argument is null.")
            End If

            ' Only the file name part is matched, so digits or letters in the folder path cannot
            ' affect the result.
            Dim regExMatch As Match = Regex.Match(System.IO.Path.GetFileName(logName), _
                                                  cstRegExLogName)

            If regExMatch.Groups.Count <= 1 Then
                Return DateTime.MinValue
            End If

            Dim logDate As DateTime
            ' With Nothing for the provider and the styles, the current culture and
            ' DateTimeStyles.None apply; an impossible value such as month 13 fails here and
            ' yields MinValue.
            If DateTime.TryParseExact(regExMatch.Groups(cstDatePosition).Value, _
                                      "yyyyMMdd", _
                                      Nothing, _
                                      Nothing, _
                                      logDate) = False Then
                Return DateTime.MinValue
            End If

            'Exection process.
            Return logDate.Date

        Catch exDb As DBException

            'ログを出力
            log4.Fatal("エクセプション", exDb)
            ' Unlike the other methods, failures here are logged and turned into MinValue instead
            ' of rethrown, so one bad name only makes that file count as a non-log.
            Return DateTime.MinValue

        Catch ex As Exception

            'ログを出力
            log4.Fatal("エクセプション", ex)
            Return DateTime.MinValue

        Finally

            log4.Info("終了")
            ' The return value is logged through the function's implicit return variable.
            log4.Debug(Replace("戻り値={0}", "{0}", getDateFromLogName.ToString))

        End Try

    End Function

    '*******************************************************************************
    'Get log name corresponding to jimusho.
    'Arguments: Source file path, Jimusho Code, machine identity
    'Relevant tables: NONE
    '*******************************************************************************
    Private Shared Function getJimushoLogName(ByVal srcFilePath As String, _
                                              ByVal jimushoCode As String, _
                                              ByVal machineId As String) As String

        ' Builds the remote upload name by joining the office code, the machine id and the bare
        ' file name with underscores.
        Try

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "srcFilePath"), "{1}", srcFilePath))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "jimushoCode"), "{1}", jimushoCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "machineId"), "{1}", machineId))
            ' For jimushoCode "J01", machineId "M2" and a path ending in "AB_nnnnnnnn.txt", the
            ' result is "J01_M2_AB_nnnnnnnn.txt".
            Return jimushoCode & "_" & machineId & "_" & System.IO.Path.GetFileName(srcFilePath)

        Catch exDb As DBException

            'ログを出力
            log4.Fatal("エクセプション", exDb)
            Throw

        Catch ex As Exception

            'ログを出力
            log4.Fatal("エクセプション", ex)
            Throw

        Finally

            log4.Info("終了")
            log4.Debug(Replace("戻り値={0}", "{0}", getJimushoLogName))

        End Try

    End Function

    '*******************************************************************************
    'Copy files in source folder to destination folder.
    'Arguments: Source folder path, Destination folder path
    'Relevant tables: NONE
    '*******************************************************************************
    Private Shared Sub copyFiles(ByVal srcFolderPath As String, _
                                 ByVal dstFolderPath As String)

        ' SendLogFiles calls this with the work folder as source and the log folder as
        ' destination. Overwrite is False, so a file that already exists in the destination is
        ' left as it is and the copy error is swallowed.
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "srcFolderPath"), "{1}", srcFolderPath))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "dstFolderPath"), "{1}", dstFolderPath))

            'Check argument.
            If srcFolderPath Is Nothing OrElse _
                dstFolderPath Is Nothing Then
                Throw New NullReferenceException("Argument is null.")
            End If

            Dim fileName As String
            For Each srcFilePath As String In System.IO.Directory.GetFiles(srcFolderPath)
                ' Errors are swallowed per file, so one locked file does not stop the rest. That
                ' file is then silently missing from the destination. Every file not already in
                ' the destination is copied, not only dated logs.
                Try
                    'Get file name.
                    fileName = System.IO.Path.GetFileName(srcFilePath)
                    'Copy file.
                    File.Copy(srcFilePath, _
                              Path.Combine(dstFolderPath, fileName), _
                              False)
                Catch ex As Exception
                    'Do nothing.
                End Try
            Next srcFilePath

        Catch exDb As DBException

            'ログを出力
            log4.Fatal("エクセプション", exDb)
            Throw

        Catch ex As Exception

            'ログを出力
            log4.Fatal("エクセプション", ex)
            Throw

        Finally

            log4.Info("終了")

        End Try

    End Sub

    '*******************************************************************************
    '当日のlogファイルをlogWorkにコピーする
    '*******************************************************************************
    Private Shared Sub copyLogFilesOfToday(ByVal srcFolderPath As String, _
                                           ByVal dstFolderPath As String)

        ' Copies the log files dated today into the work folder, overwriting earlier copies, so
        ' the work folder holds the latest content of each of today's files.
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "srcFolderPath"), "{1}", srcFolderPath))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "dstFolderPath"), "{1}", dstFolderPath))

            'Check argument.
            If srcFolderPath Is Nothing OrElse _
                dstFolderPath Is Nothing Then
                Throw New NullReferenceException("Argument is null.")
            End If

            Dim logDate As DateTime
            Dim fullName As String

            For Each logFilePath As String In System.IO.Directory.GetFiles(srcFolderPath)
                ' Non-log names give MinValue, which never equals today, so they are not copied.
                ' Rolled names such as "AB_nnnnnnnn.txt.1" carrying today's date are copied along
                ' with the main file.
                Try
                    fullName = System.IO.Path.GetFileName(logFilePath)

                    'ファイル名よりDateを取得します。
                    logDate = getDateFromLogName(logFilePath)
                    ''Copy file.
                    If logDate.Date = DateTime.Today.Date Then File.Copy(logFilePath, Path.Combine(dstFolderPath, fullName), True)

                Catch ex As Exception
                    'Do nothing.
                End Try
            Next logFilePath

        Catch exDb As DBException

            'ログを出力
            log4.Fatal("エクセプション", exDb)
            Throw

        Catch ex As Exception

            'ログを出力
            log4.Fatal("エクセプション", ex)
            ' Only errors outside the per-file loop, such as an unreadable source folder, reach
            ' this handler and are rethrown.
            Throw

        Finally

            log4.Info("終了")

        End Try

    End Sub

End Class
