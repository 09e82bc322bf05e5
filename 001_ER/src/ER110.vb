''' <summary>
''' Runs the application's startup checks while showing progress text, then reports the outcome
''' through DialogResult. The Shown handler drives a fixed sequence: log the machine's system
''' information, read the data folder from settings and check that it exists, initialise the two
''' master tables, then load every file in that folder into dtInitPreEntry. strFolder is filled by
''' GetMySettings and read by GetTodokedesyo, so settings must be read first. Any failed step or
''' exception sets Abort and stops. The result is OK only when every step finishes.
''' </summary>
Public Class ER110

    Private Const FormName As String = "起動処理"
    ''' <summary>
    ''' Data folder path. It stays empty until GetMySettings runs.
    ''' </summary>
    Private strFolder As String = String.Empty

    Private Sub ER110_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblMsg.Text = String.Empty
    End Sub

    Private Sub ER110_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Repaints so the form is drawn before the blocking work in the Shown handler starts.
        Refresh()
    End Sub

    Private Sub ER110_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Dim Message As String = String.Empty
        Dim MySettingsMessage() As String = Nothing
        Dim Cnt As Integer = 0

        Try

            'Cursorをビジー状態にする
            Cursor = Cursors.WaitCursor

            '処理開始
            clsLog.logger.Info("起動開始")

            lblMsg.Text = MessageManager.GetMessage("I106D")
            ' Blocks until the systeminfo command finishes, so startup waits on it.
            clsLog.logger.Info(getSystemConfig())

            lblMsg.Text = MessageManager.GetMessage("I101D")

            'アプリケーション設定を取得する
            If Not GetMySettings(MySettingsMessage) AndAlso MySettingsMessage IsNot Nothing Then
                For Cnt = 0 To MySettingsMessage.Length - 1
                    clsLog.logger.Error(MySettingsMessage(Cnt))
                    MessageManager.DispMessagetext(MySettingsMessage(Cnt), MessageBoxIcon.Hand)
                Next

                'NGなら例外終了
                DialogResult = System.Windows.Forms.DialogResult.Abort
                Exit Sub
            End If

            lblMsg.Text = MessageManager.GetMessage("I102D")

            '車両マスタ情報を取得する
            If Not InitPreEntryMaster.Initialize(Message) Then
                clsLog.logger.Error(MessageManager.GetMessage(Message))
                MessageManager.DispMessage(Message, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                DialogResult = System.Windows.Forms.DialogResult.Abort
                Exit Sub
            End If

            '届出サイズマスタ情報を取得する
            If Not InitPreEntryTireSizeMaster.Initialize(Message) Then
                clsLog.logger.Error(MessageManager.GetMessage(Message))
                MessageManager.DispMessage(Message, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                DialogResult = System.Windows.Forms.DialogResult.Abort
                Exit Sub
            End If

            lblMsg.Text = MessageManager.GetMessage("I103D")

            '新規検査等届出書取得
            GetTodokedesyo()

            lblMsg.Text = MessageManager.GetMessage("I104D")

            'Cursorををビジー状態から元に戻す
            Cursor = Cursors.Default
            '閉じる
            DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Every unexpected exception from any step ends up here, and startup aborts after the
            ' message and stack trace are logged.
            clsLog.logger.Fatal(ex.Message)
            clsLog.logger.Fatal(ex.StackTrace)
            'Cursorををビジー状態から元に戻す
            Cursor = Cursors.Default
            DialogResult = System.Windows.Forms.DialogResult.Abort
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' Forces a repaint on every status change, so progress stays visible while the UI thread is
    ''' busy.
    ''' </summary>
    Private Sub lblMsg_TextChanged(sender As Object, e As EventArgs) Handles lblMsg.TextChanged
        Refresh()
    End Sub

    ''' <summary>
    ''' アプリケーション設定から設定を取得する
    ''' </summary>
    ''' <param name="Message">例外発生時のメッセージ</param>
    ''' <returns>True:設定取得OK False:設定取得NG</returns>
    Private Function GetMySettings(ByRef Message() As String) As Boolean

        GetMySettings = False
        ' Starts at -1 so the first error lands at index 0, and each ReDim Preserve grows the
        ' array by one.
        Dim Cnt As Integer = -1

        Try

            'データ格納先フォルダ取得
            strFolder = My.Settings.DataFolder

            'データ格納先フォルダの存在チェック
            If Not IO.Directory.Exists(strFolder) Then
                Cnt = Cnt + 1
                ReDim Preserve Message(Cnt)
                Message(Cnt) = MessageManager.GetMessage("E101D", strFolder)
            End If

            'いずれのエラーも存在しない場合、設定を読み込めたとする
            If Message Is Nothing Then
                GetMySettings = True
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 新規検査届出書取得
    ''' </summary>
    Private Sub GetTodokedesyo()

        '新規検作等届出書ディレクトリ
        Dim diInfo As New IO.DirectoryInfo(strFolder)
        ' The expected number of tab-separated fields per file is the count of dtRowItem names
        ' minus one. For example, 10 names means files must have 9 fields.
        Dim InitPreEntryColumn As Integer = 0

        Try

            dtInitPreEntry = New DataTable

            '列数取得
            InitPreEntryColumn = [Enum].GetNames(GetType(EnumItem.dtRowItem)).Length - 1

            'テーブル構成を取得
            dtInitPreEntry = clsCommon.SetTable(InitPreEntryColumn)

            ' If the folder has disappeared since the check, GetFiles throws, and the outer
            ' handler rethrows it to the Shown handler.
            For Each fiInfo As IO.FileInfo In diInfo.GetFiles()

                'データを一覧する
                Try

                    Dim FilePath As String = IO.Path.GetFullPath(IO.Path.Combine(strFolder, fiInfo.Name))

                    ' The whole file is read as code page 932 and split only on tabs, so each file
                    ' yields exactly one row.
                    Using file As New System.IO.StreamReader(FilePath, System.Text.Encoding.GetEncoding(932))
                    Dim StrAry() As String = CType(file.ReadToEnd, String).Split(ControlChars.Tab)
                    Dim ColumnCount As Integer = StrAry.Length


                    '指定された項目に分割できない場合、一覧には表示しない
                    If ColumnCount.Equals(InitPreEntryColumn) Then
                        ReDim Preserve StrAry(ColumnCount)
                        StrAry(ColumnCount) = FilePath
                        dtInitPreEntry.Rows.Add(StrAry)
                    Else
                        '警告ログ出力（W105L）
                        clsLog.logger.Warn(MessageManager.GetMessage("W105L", "新規検査等届出書", FilePath))
                    End If

                    file.Close()
                    file.Dispose()
                    End Using

                Catch ex As System.IO.FileNotFoundException
                End Try

            Next

        Catch ex As Exception
            ' Other I/O errors propagate out of this method.
            Throw ex
        End Try
    End Sub

    Private Function getSystemConfig() As String
        Try

            Dim p As New System.Diagnostics.Process()
            ' ComSpec supplies the command interpreter path, and /c makes it exit after running
            ' systeminfo.
            p.StartInfo.FileName = Environment.GetEnvironmentVariable("ComSpec")
            p.StartInfo.UseShellExecute = False
            p.StartInfo.RedirectStandardOutput = True
            p.StartInfo.RedirectStandardInput = False
            p.StartInfo.CreateNoWindow = True
            p.StartInfo.Arguments = "/c systeminfo"

            p.Start()

            ' Reading stdout to the end before WaitForExit keeps a full output pipe from stalling
            ' the child process.
            Dim outStr As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            p.Close()
            Return outStr

        Catch ex As Exception
            Throw
        End Try
    End Function

End Class
