' Runs at application startup: loads the message file, prunes old log files, then shows ER110 and
' cancels startup unless that dialog returns OK. The message load must come first, because both
' the failure path and the exception handler report through MessageManager. When blnMsgMakeFlg is
' unset, fixed text is shown instead of coded messages. Exceptions not handled later in the run go
' to clsCommon.DispSystemErrorMessage.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                MessageManager.Initialize()
                If Not MessageManager.blnMsgMakeFlg Then
                    MessageManager.DispMessagetext("メッセージファイルの取得に失敗しました。" & vbCrLf & "アプリケーションを終了します", MessageBoxIcon.Hand)
                    clsLog.logger.Error("メッセージファイルの取得に失敗しました。アプリケーションを終了します")
                    e.Cancel = True
                    Return
                End If

                DeleteOldLogFiles()

                Using frm As New ER110()
                    ' Any result other than OK, such as closing the form, cancels startup and the
                    ' application ends.
                    If Not frm.ShowDialog().Equals(DialogResult.OK) Then
                        e.Cancel = True
                    End If
                End Using
            Catch ex As Exception
                If MessageManager.blnMsgMakeFlg Then
                    clsLog.logger.Error(MessageManager.GetMessage("E999L"))
                    MessageManager.DispMessage("E999D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                Else
                    MessageManager.DispMessagetext("メッセージファイルの取得に失敗しました。" & vbCrLf & "アプリケーションを終了します", MessageBoxIcon.Hand)
                    clsLog.logger.Error("メッセージファイルの取得に失敗しました。アプリケーションを終了します")
                End If
                clsLog.logger.Error(ex.Message)
                clsLog.logger.Error(ex.StackTrace)
                e.Cancel = True
            End Try
        End Sub

        Private Sub DeleteOldLogFiles()
            Dim datePattern As String = My.Settings.LogFileDatePattern
            Dim maxBackupIndex As Integer = My.Settings.LogMaxBackupIndex
            Dim limitDate As String
            Dim targetDate As DateTime = Now
            ' With LogMaxBackupIndex 7, the cutoff is the moment seven days before now, formatted
            ' with datePattern.
            targetDate = targetDate.AddDays(-maxBackupIndex)
            limitDate = targetDate.ToString(datePattern)

            Dim files As String() = System.IO.Directory.GetFiles(My.Settings.LogFilePath)
            For Each fileName As String In files
                Try
                    Dim parseFormat As String = My.Settings.LogFileParseFormat
                    ' GetFiles returns full paths, so LogFileParseFormat must match the whole
                    ' path; names that do not match throw FormatException and are skipped.
                    targetDate = DateTime.ParseExact(fileName, parseFormat, Nothing)
                    ' This is a string comparison, so it follows date order only when datePattern
                    ' puts larger units first, as in yyyyMMdd.
                    If targetDate.ToString(datePattern) < limitDate Then
                        System.IO.File.Delete(fileName)
                    End If
                Catch ex As FormatException
                End Try
            Next
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            clsCommon.DispSystemErrorMessage(e.Exception)
        End Sub

    End Class

End Namespace
