' Shows a modal frmShokenScan dialog owned by a given form and passes back the messages left in
' its list. Show creates the dialog with the title, an empty message list and the DBAccess object,
' then waits for it to close. It then copies the list into the caller's array, and the Finally
' block disposes the dialog whether or not an exception occurred.
Option Explicit On
Option Strict On

Public NotInheritable Class ShokenDamon

    ''' <summary>
    ''' Log4Netのロガーを取得します。
    ''' </summary>
    Private Shared ReadOnly log4 As log4net.ILog = _
        log4net.LogManager.GetLogger(Reflection.MethodBase.GetCurrentMethod.DeclaringType)

    Public Shared ReadOnly BOTTON_1_BACKCOLOR As Color = Color.LightCoral

    '"インスタンスを生成しないこと" 
    Private Sub New()
        log4.Info("開始")

        log4.Info("終了")
    End Sub

    Public Shared Function Show( _
        ByRef ownForm As Form, _
        ByVal strTitle As String, _
        ByRef strMessage As String(), _
        ByRef objDbc As DBAccess _
    ) As DialogResult

        log4.Info("開始")
        log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strTitle"), "{1}", strTitle))

        ' With no owner form, the dialog is never created and DialogResult.None is returned.
        If ownForm Is Nothing Then
            log4.Info("終了")
            Return DialogResult.None
        End If

        Dim dialog As frmShokenScan = Nothing
        Dim lstMessage As New List(Of String)

        Try
            dialog = New frmShokenScan(strTitle, lstMessage, objDbc)
            Dim ret As DialogResult = dialog.ShowDialog(ownForm)

            If 0 < lstMessage.Count Then
                ' ReDim Preserve sizes the caller's array to exactly the message count, so three
                ' messages give indices 0 to 2. An empty list leaves the array as it was passed
                ' in.
                ReDim Preserve strMessage(lstMessage.Count - 1)
                For i As Integer = 0 To lstMessage.Count - 1 Step 1
                    strMessage(i) = lstMessage(i)
                Next
            End If
            Return ret

        Catch e As Exception
            log4.Fatal("エクセプション", e)
            Throw
        Finally
            If dialog IsNot Nothing Then
                dialog.Dispose()
            End If
            log4.Info("終了")
        End Try
    End Function

End Class
