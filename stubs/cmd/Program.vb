' Windows のコマンドインタプリタ（%ComSpec%、cmd.exe）の代わり。
' 「cmd /c コマンド 引数…」で、コマンドを自分のフォルダと PATH から探し（拡張子なし、.exe の順）、
' 引数を付けて実行し、標準出力・標準エラーをそのまま流して、その終了コードで終わる。
Module Program

    Function Main(ByVal args() As String) As Integer
        If args.Length < 2 OrElse Not args(0).Equals("/c", StringComparison.OrdinalIgnoreCase) Then
            Console.Error.WriteLine("使い方: cmd /c コマンド [引数…]")
            Return 1
        End If

        Dim program As String = FindCommand(args(1))
        If program Is Nothing Then
            Console.Error.WriteLine("'" & args(1) & "' は、内部コマンドまたは外部コマンド、" & vbCrLf & "操作可能なプログラムまたはバッチ ファイルとして認識されていません。")
            Return 9009
        End If

        Dim p As New Process()
        p.StartInfo.FileName = program
        p.StartInfo.Arguments = String.Join(" ", args, 2, args.Length - 2)
        p.StartInfo.UseShellExecute = False
        p.Start()
        p.WaitForExit()
        Return p.ExitCode
    End Function

    Private Function FindCommand(ByVal name As String) As String
        If name.Contains("/") Then
            Return If(File.Exists(name), name, Nothing)
        End If
        ' Searches the stub's folder then PATH, bare name and .exe only; cmd.exe searches the
        ' current directory first and tries PATHEXT extensions.
        Dim dirs As New List(Of String) From {AppDomain.CurrentDomain.BaseDirectory}
        dirs.AddRange(Environment.GetEnvironmentVariable("PATH").Split(Path.PathSeparator))
        For Each dir As String In dirs
            For Each ext As String In {"", ".exe"}
                Dim candidate As String = Path.Combine(dir, name & ext)
                If File.Exists(candidate) Then Return candidate
            Next
        Next
        Return Nothing
    End Function

End Module
