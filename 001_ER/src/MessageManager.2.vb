Partial Public Class MessageManager

    ''' <summary>
    ''' MessageBox表示（OKボタンのみ、埋込パラメータなし）
    ''' </summary>
    ''' <param name="strMsgId">メッセージID</param>
    ''' <returns>ボタンの種類</returns>
    Public Shared Function DispMessage(ByVal strMsgId As String) As System.Windows.Forms.DialogResult
        Return DispMessage(strMsgId, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
    End Function

End Class
