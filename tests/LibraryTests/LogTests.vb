Imports System.Net

''' <summary>Log, LogManager and FtpManager: the library's log files and their upload to the office FTP account (.ci/services).</summary>
Public Class LogTests

    Private Const FtpRoot As String = "/tmp/navi-ftp/"

    <Fact>
    Public Sub SendLogFilesUploadsWorkLogsAsOfficeAndMachineThenKeepsTodays()
        Dim ips = Dns.GetHostEntry(Dns.GetHostName()).AddressList.Select(Function(ip) "'" & ip.ToString() & "'")
        TestDb.Exec("DELETE FROM M_SHISETSU WHERE IP_ADDRESS IN (" & String.Join(", ", ips) & ")",
                    "DELETE FROM M_JIMUSHO WHERE JIMUSHO_CODE = 'T01'",
                    "INSERT INTO M_JIMUSHO (JIMUSHO_CODE, JIMUSHO_NAME, FTP_HOST, FTP_USER, FTP_PASSWORD) VALUES ('T01', '試験事務所', '127.0.0.1:2121', 'navi', 'navi')")
        For Each ip In ips
            TestDb.Exec("INSERT INTO M_SHISETSU (JIMUSHO_CODE, IP_ADDRESS, MACHINE_ID) VALUES ('T01', " & ip & ", 'M01')")
        Next
        Dim yday = "AB_" & Now.AddDays(-1).ToString("yyyyMMdd") & ".txt", todays = "AB_" & Now.ToString("yyyyMMdd") & ".txt"
        Dim log = Path.Combine(LibDir, "log"), work = Path.Combine(LibDir, "logwork")
        For Each d In {log, work, FtpRoot & "navi-lt"}
            If Directory.Exists(d) Then Directory.Delete(d, True)
            Directory.CreateDirectory(d)
        Next
        IO.File.WriteAllText(Path.Combine(work, yday), "yesterday")
        IO.File.WriteAllText(Path.Combine(work, "notes.txt"), "not a log")
        IO.File.WriteAllText(Path.Combine(log, todays), "today")
        AsCaller(AddressOf SendLogs)
        Assert.Equal("yesterday", IO.File.ReadAllText(FtpRoot & "navi-lt/T01_M01_" & yday))
        Assert.Equal({todays, "notes.txt"}, Directory.GetFiles(work).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n))
        Assert.True(IO.File.Exists(Path.Combine(log, yday)))
        ' A second send the same day keeps the lines written to today's log since the first.
        IO.File.WriteAllText(Path.Combine(log, todays), "today and later")
        AsCaller(AddressOf SendLogs)
        Assert.Equal("today and later", IO.File.ReadAllText(Path.Combine(log, todays)))
    End Sub

    Private Shared Sub SendLogs()
        Dim dba As New DBAccess(TestDb.ConnectionString)
        LogManager.SendLogFiles(dba, "log", "logwork", "navi-lt", 10000, True)
    End Sub

    <Fact>
    Public Sub OldLogsAreRotatedAndTraceLogsWritten()
        Dim dir = Path.Combine(Path.GetTempPath(), "navi-rotate")
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        Dim old = "HT_" & Today.AddDays(-63).ToString("yyyyMMdd") & ".txt.1", kept = "HT_" & Today.AddDays(-62).ToString("yyyyMMdd") & ".txt"
        For Each n In {old, kept, "HT_old.txt"}
            IO.File.WriteAllText(Path.Combine(dir, n), "")
        Next
        LogManager.RotateLogFiles(dir, 62)
        Assert.Equal({kept, "HT_old.txt"}, Directory.GetFiles(dir).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n))

        Dim logDir = Path.Combine(LibDir, "log")
        Directory.CreateDirectory(logDir)
        Dim weekdayFile = Path.Combine(logDir, Weekday(Now) & "_" & Now.ToString("ddd", Globalization.CultureInfo.InvariantCulture).ToUpper() & ".log")
        Dim exFile = Path.Combine(logDir, Now.ToString("yyyy-MMdd") & ".log")
        For Each f In {weekdayFile, exFile} : IO.File.Delete(f) : Next
        Log.Write(1, "LogTests", "Run", "NO", "not traced")
        Log.Write(4, "LogTests", "Run", "YES", "traced")
        Log.Write(11, "LogTests", "Run", "NO", "failed")
        Assert.Equal(2, IO.File.ReadAllLines(weekdayFile).Length)
        Assert.Contains("【EX-ERR】", IO.File.ReadAllText(exFile))
        Dim tomorrow = Path.Combine(logDir, Weekday(Now.AddDays(1)) & "_" & Now.AddDays(1).ToString("ddd", Globalization.CultureInfo.InvariantCulture).ToUpper() & ".log")
        IO.File.WriteAllText(tomorrow, "last week")
        Log.DeleteTraceLog()
        Assert.False(IO.File.Exists(tomorrow))
    End Sub

    <Fact>
    Public Sub FtpFolderThatCannotBeMadeIsReportedAsSuch()
        Using ftp As New FtpManager("127.0.0.1:2121", "navi", "navi", 10000, True)
            ftp.Connect()
            ftp.ChangeRemoteDirectory("made")
            Assert.EndsWith("/made/", ftp.CurrentUri.ToString())
            Dim ex = Assert.Throws(Of ApplicationException)(Sub() ftp.ChangeRemoteDirectory("held"))
            Assert.Contains("held", ex.Message)
            ' Any other failed listing is passed on and the folder stays as it was.
            Assert.Throws(Of Net.WebException)(Sub() ftp.ChangeRemoteDirectory("busy"))
            Assert.EndsWith("/made/", ftp.CurrentUri.ToString())
        End Using
    End Sub

    ''' <summary>A folder whose listing is larger than the socket buffers: the NLST of Disconnect must be complete (226), not aborted (426).</summary>
    <Fact>
    Public Sub DisconnectFromAFolderWithALongListingEndsTheSession()
        Dim dir = FtpRoot & "navi-long"
        Directory.CreateDirectory(dir)
        For i = 1 To 3000 : IO.File.WriteAllText(dir & "/T01_M01_AB_" & i & ".txt", "") : Next
        Dim ftp As New FtpManager("127.0.0.1:2121", "navi", "navi", 10000, True)
        ftp.Connect()
        ftp.ChangeRemoteDirectory("navi-long")
        ftp.Disconnect()
        Assert.Null(ftp.CurrentUri)
    End Sub
End Class
