''' <summary>
''' Copies an Excel template from the configured template folder to a target path, overwriting any
''' file there, and releases COM objects. CopyTemplate returns True only when the copy finishes. Any
''' exception gives False, and nothing is logged.
''' </summary>
Public Class FileManager

    ''' <summary>テンプレートファイルのコピー機能</summary>
    Public Function CopyTemplate(filePath As String, fileTitle As String) As Boolean

        Dim conflict As Boolean = False
        'テンプレファイル名
        Dim fName As String = String.Empty

        Try
            'テンプレファイル名
            fName = fileTitle & ".xlsx"
            'ファイルコピー
            System.IO.File.Copy(My.Settings.ExcelTemplateFolder & "\" & fName, filePath, True)
            conflict = True
        Catch ex As Exception

        End Try

        Return conflict

    End Function

    ''' <summary>エクセル起動解除機能</summary>
    Public Sub ReleaseOBJ(releaseObj As Object)
        ' Nothing is ignored. Otherwise ReleaseComObject lowers the reference count of the
        ' object's COM wrapper.
        If (Not releaseObj Is Nothing) Then
            '終了する
            System.Runtime.InteropServices.Marshal.ReleaseComObject(releaseObj)
        End If
    End Sub

End Class
