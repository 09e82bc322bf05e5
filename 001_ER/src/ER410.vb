' Loads a Shift_JIS interface file, in which each line holds one data item ending in a comma, into
' one DataRow of the work table, and logs any problems. ReadInterfaceFile drives the flow:
' ReadToDataRow checks the item count and comma endings, then ER411 checks the values in the
' filled row. Each failure is written through OutputErrors to the log path, replacing that file,
' and then raised as a FormatException. ReadToDataRow passes a wrong line count to the caller
' through fileColumnsLength, and the accepted row is kept in csvRowData.
Imports System.IO
Imports System.Text

Public Class ER410
    ' インポート処理
    Private Shared ReadOnly _columnSeparator As String = ControlChars.Tab ' 項目間の区分文字（タブ）
    ''' <summary>
    ''' Each line of the file is one item, so these counts are compared directly with the number of
    ''' lines read.
    ''' </summary>
    Private Shared ReadOnly _columnCountV200 As Integer = 111 'データ項目数定数V2.00,V2.01
    Private Shared ReadOnly _columnCountV201 As Integer = 112 'データ項目数定数V2.01

    ''' <summary>
    ''' インターフェース用のファイルを読み込む
    ''' </summary>
    ''' <param name="filePath">読み込むファイルのパス</param>
    ''' <returns>取得した情報のDataRow</returns>
    ''' <remarks></remarks>
    Public Function ReadInterfaceFile(filePath As String, ByVal csvErrLogPath As String) As DataRow
        'エラーのリスト
        Dim errList As List(Of String) = New List(Of String)
        'エラーログのリスト
        Dim errLogList As List(Of String) = New List(Of String)
        ' 1行から情報を取得する
        Dim newDr = ReadToDataRow(filePath, errList)
        ' Nothing means the line count was wrong, and the message reports the count stored in
        ' fileColumnsLength. A non-empty errList means the count was right but some lines lacked
        ' their comma.
        If newDr Is Nothing Then
            errList.Clear()
            errList.Add(MessageManager.GetMessage("W601L", fileColumnsLength))
            Call OutputErrors(errList, csvErrLogPath)
            Throw New FormatException
        ElseIf errList.Count <> 0 Then
            ' The header already ends in CrLf, so OutputErrors leaves a blank line between it and
            ' the first error.
            errLogList.Add(MessageManager.GetMessage("W602L", Array.Empty(Of String)) + ControlChars.CrLf)
            For index = 0 To errList.Count - 1
                errLogList.Add(errList(index))
            Next
            Call OutputErrors(errLogList, csvErrLogPath)
            Throw New FormatException
        End If

        Dim clsIF401Check As ER411 = New ER411
        ' 入力チェックを行う
        errList = clsIF401Check.CheckInput(newDr)
        If errList.Count <> 0 Then
            errLogList.Add(MessageManager.GetMessage("W602L", Array.Empty(Of String)) + ControlChars.CrLf)
            For index = 0 To errList.Count - 1
                errLogList.Add(errList(index))
            Next
            Call OutputErrors(errLogList, csvErrLogPath)
            Throw New FormatException
        End If
        ' Set only after every check has passed.
        csvRowData = newDr

        Return newDr
    End Function

    ''' <summary>
    ''' ご利用者情報を1行のDataRowに取り出す。
    ''' </summary>
    ''' <param name="filePath">読み込むファイルのパス</param>
    ''' <returns>取得した情報のDataRow</returns>
    ''' <remarks></remarks>
    Public Function ReadToDataRow(filePath As String, ByVal errors As List(Of String)) As DataRow
        Try
            Dim lines As List(Of String) = New List(Of String)
            ' ファイルから情報を読み込む
            Using reader As StreamReader = New StreamReader(filePath, System.Text.Encoding.GetEncoding("Shift_JIS"))

                Do While (reader.EndOfStream = False)
                    lines.Add(reader.ReadLine())
                Loop
            End Using
            'データが最後カンマで終わった場合カンマごとにsplitするので空文字列を設定
            If lines.Count > 0 AndAlso lines(lines.Count - 1).EndsWith(",") Then
                lines.Add(String.Empty)
            End If
            '項目数確認
            If lines.Count = _columnCountV201 + 1 OrElse lines.Count = _columnCountV200 + 1 Then
                ' A 112-line file whose real last line is empty also loses that line here, which
                ' leaves 111 lines.
                If lines(lines.Count - 1) = String.Empty Then
                    lines.RemoveAt(lines.Count - 1)
                End If
            End If
            ' Both counts are rejected before any row is built, so the caller gets Nothing instead
            ' of a row.
            If _columnCountV200 <> lines.Count AndAlso _columnCountV201 <> lines.Count Then
                fileColumnsLength = lines.Count.ToString()
                Return Nothing
            End If

            '該当行の最後のデータがカンマ区切とならないデータがある場合はエラー
            For index = 0 To lines.Count - 1
                'V2.00項目一覧番号、V2.01項目一覧に該当項目がない場合
                If Not lines(index).EndsWith(",") AndAlso index < lines.Count - 1 Then
                    Dim msgItem As String = MsgTextCsv(index)
                    Dim columnNumber As String = (index + 1).ToString
                    Dim errorMessage As String = MessageManager.GetMessage("W607L", columnNumber)
                    errors.Add(clsCommon.ErrStrConcat(columnNumber, msgItem, errorMessage, lines(index)))
                End If
            Next

            Dim newDr As DataRow = ER130.GetWorkDataTable().NewRow()
            ' Returns a blank row instead of Nothing, so the caller can tell comma errors apart
            ' from a wrong count.
            If errors.Count <> 0 Then
                Return newDr
            End If
            ' 列の最後のカンマをトリムしてColumnに設定する
            For index = 0 To lines.Count - 1
                ' Columns are filled by position, so line i goes into column i. TrimEnd removes
                ' every trailing comma, so "abc,," becomes "abc".
                newDr(index) = lines(index).TrimEnd(","c)
            Next
            Return newDr
        Catch ex As Exception
            Throw
        End Try
    End Function

    Private Sub OutputErrors(errors As List(Of String), logFilePath As String)
        '区切文字
        Dim preStr As String = String.Empty
        'エラー取得
        For index = 0 To errors.Count - 1
            ' Each error ends in CrLf, so the log gets one error per line.
            preStr += errors(index).ToString() + ControlChars.CrLf
        Next
        '出力
        CsvErrorWriteFile(preStr, logFilePath)
    End Sub

    ''' <summary>
    ''' CsvError出力
    ''' </summary>
    ''' <param name="writeText"></param>
    ''' <param name="outPath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function CsvErrorWriteFile(ByVal writeText As String, ByVal outPath As String) As Boolean
        ' CSVファイル
        CsvErrorWriteFile = False

        ' 文字コードを指定する
        Dim enc As System.Text.Encoding
        enc = System.Text.Encoding.GetEncoding("Shift_JIS")
        ' False means any existing log at outPath is overwritten. A write failure throws instead
        ' of returning False.
        Using writer As StreamWriter = New StreamWriter(outPath, False, enc)
            writer.Write(writeText)
            CsvErrorWriteFile = True
        End Using
    End Function

End Class
