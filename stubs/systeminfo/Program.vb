' Windows の systeminfo コマンドの代わり。このマシンの情報（ホスト名、OS、プロセッサ、メモリ、
' 起動時刻、タイムゾーン、ロケール）を /etc/os-release と /proc から読んで、systeminfo と同じ
' 「項目名: 値」の形で標準出力に書く。
Module Program

    Sub Main()
        Dim osRelease As Dictionary(Of String, String) = ReadKeyValues("/etc/os-release", "="c)
        Dim memInfo As Dictionary(Of String, String) = ReadKeyValues("/proc/meminfo", ":"c)
        Dim processors As String() = File.ReadAllLines("/proc/cpuinfo").Where(Function(l) l.StartsWith("model name")).Select(Function(l) l.Split(":"c)(1).Trim()).ToArray()
        Dim uptime As Double = Double.Parse(File.ReadAllText("/proc/uptime").Split(" "c)(0), Globalization.CultureInfo.InvariantCulture)

        ' Writes only these items; Windows systeminfo also lists others, such as hotfixes, network
        ' cards and BIOS version.
        WriteItem("ホスト名", Environment.MachineName)
        WriteItem("OS 名", If(osRelease.ContainsKey("PRETTY_NAME"), osRelease("PRETTY_NAME").Trim(""""c), Environment.OSVersion.Platform.ToString()))
        WriteItem("OS バージョン", File.ReadAllText("/proc/sys/kernel/osrelease").Trim() & " (" & Environment.OSVersion.VersionString & ")")
        WriteItem("システム起動時間", Now.AddSeconds(-uptime).ToString("yyyy/MM/dd, H:mm:ss"))
        WriteItem("システムの種類", If(Environment.Is64BitOperatingSystem, "x64-based PC", "x86-based PC"))
        WriteItem("プロセッサ", processors.Length & " プロセッサインストール済みです。")
        For i As Integer = 0 To processors.Length - 1
            Console.WriteLine(New String(" "c, 27) & "[" & (i + 1).ToString("00") & "]: " & processors(i))
        Next
        WriteItem("システム ロケール", Globalization.CultureInfo.CurrentCulture.Name)
        WriteItem("タイム ゾーン", TimeZoneInfo.Local.DisplayName)
        WriteItem("物理メモリの合計", ToMB(memInfo("MemTotal")))
        WriteItem("利用できる物理メモリ", ToMB(memInfo("MemAvailable")))
    End Sub

    Private Sub WriteItem(ByVal name As String, ByVal value As String)
        Console.WriteLine((name & ":").PadRight(27) & value)
    End Sub

    Private Function ToMB(ByVal kb As String) As String
        Return (Long.Parse(kb.Replace("kB", "").Trim()) \ 1024).ToString("#,0") & " MB"
    End Function

    Private Function ReadKeyValues(ByVal filePath As String, ByVal separator As Char) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each line As String In File.ReadAllLines(filePath)
            Dim pos As Integer = line.IndexOf(separator)
            If pos > 0 Then result(line.Substring(0, pos).Trim()) = line.Substring(pos + 1).Trim()
        Next
        Return result
    End Function

End Module
