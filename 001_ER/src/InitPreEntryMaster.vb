''' <summary>
''' Loads a comma-separated Shift_JIS master file into one DataTable per category code, kept in
''' shared dictionaries, and answers code and value lookups from them. Initialize must run first: it
''' checks that the file exists and builds the category-name map. It then reads each well-formed
''' line into one table, splits the rows by category in display order, and warns about known
''' categories with no rows. Until then the dictionary is empty, so lookups find nothing.
''' GetMasterTable hands out a copy, and the row searches and GetValue/GetCd wrappers all go through
''' it.
''' </summary>
Public Class InitPreEntryMaster

    ''' <summary>
    ''' マスタデータテーブル
    ''' </summary>
    Private Shared _masterDictionary As New Dictionary(Of String, InitPreEntryMasterDs.InitPreEntryMasterDataTable)

    ''' <summary>
    ''' Maps each category code to its display name, used only in warnings. It must be filled before
    ''' ReadMasterFile runs, because that method checks each line's category against it.
    ''' </summary>
    Private Shared _kbnDictionary As New Dictionary(Of String, String)

    ''' <summary>
    ''' マスタファイルパス
    ''' </summary>
    Private Shared ReadOnly _masterFilePath As String = My.Settings.MasterFile

    ''' <summary>
    ''' カラム区切り文字
    ''' </summary>
    Private Shared ReadOnly _columnSeparator As Char = ","c

    ''' <summary>
    ''' カラム数
    ''' </summary>
    Private Shared ReadOnly _columnCount As Integer = 6

    ''' <summary>
    ''' マスタファイルの列
    ''' </summary>
    Private Enum Column As Integer
        ''' <summary>
        ''' Positions 0–5 of the split line, in file order. _columnCount (6) must equal the number
        ''' of members here.
        ''' </summary>
        Kbn
        DisplayOrder
        Cd
        Value1
        Value2
        Value3
    End Enum

    ''' <summary>
    ''' マスタデータを初期化する
    ''' </summary>
    ''' <returns>初期化に成功した場合はTrue、ファイルが存在しない場合はFalseを返す</returns>
    Public Shared Function Initialize(Optional ByRef messageId As String = "") _
        As Boolean

        ' On a missing file neither dictionary is changed, so earlier data, or the initial empty
        ' dictionaries, stay in place. messageId tells the caller why.
        If Not IO.File.Exists(_masterFilePath) Then
            messageId = "E102D"
            clsLog.logger.Error(MessageManager.GetMessage(messageId))
            Return False
        End If

        ' Built before the file is read, because ReadMasterFile uses it to flag unknown
        ' categories.
        _kbnDictionary = CreateKbnDictionary()

        ' Both dictionaries are replaced as a whole, so calling Initialize again drops all earlier
        ' data.
        _masterDictionary = CreateMasterDictionary(ReadMasterFile())

        ' マスタファイルにない区分
        For Each kbn As String In _kbnDictionary.Keys
            ' Only a warning: lookups for such a category later return Nothing or an empty string.
            If Not _masterDictionary.ContainsKey(kbn) Then
                clsLog.logger.Warn(MessageManager.GetMessage("W101L",
                    _kbnDictionary(kbn), kbn))
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' 区分に対応するマスタデータテーブルを返す
    ''' </summary>
    ''' <param name="kbn">マスタ区分</param>
    ''' <returns>マスタデータテーブル</returns>
    Public Shared Function GetMasterTable(
                            kbn As String) _
                            As InitPreEntryMasterDs.InitPreEntryMasterDataTable

        Try
            ' Copy gives the caller a new table with the same rows in the same order, so edits do
            ' not reach the shared data. Each call copies the whole category, including each
            ' GetValue call. An unknown category raises KeyNotFoundException, which is turned into
            ' Nothing.
            Return CType(_masterDictionary.Item(kbn).Copy, InitPreEntryMasterDs.InitPreEntryMasterDataTable)
        Catch ex As KeyNotFoundException
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' 指定された区分とコードに一致するVALUE1を返す
    ''' </summary>
    ''' <param name="kbn">マスタ区分</param>
    ''' <param name="cd">コード</param>
    ''' <returns>VALUE1</returns>
    Public Shared Function GetValue1(
                            kbn As String,
                            cd As String) _
                            As String

        ' An unknown category and an unknown code both give String.Empty, so the caller cannot
        ' tell them apart.
        Dim row As InitPreEntryMasterDs.InitPreEntryMasterRow = GetRowByCd(kbn, cd)

        If row Is Nothing Then
            Return String.Empty
        Else
            Return row.Value1
        End If

    End Function

    ''' <summary>
    ''' 指定された区分とコードに一致するVALUE2を返す
    ''' </summary>
    ''' <param name="kbn">マスタ区分</param>
    ''' <param name="cd">コード</param>
    ''' <returns>VALUE2</returns>
    Public Shared Function GetValue2(
                            kbn As String,
                            cd As String) _
                            As String

        Dim row As InitPreEntryMasterDs.InitPreEntryMasterRow = GetRowByCd(kbn, cd)

        If row Is Nothing Then
            Return String.Empty
        Else
            Return row.Value2
        End If

    End Function

    ''' <summary>
    ''' 指定された区分とコードに一致するVALUE3を返す
    ''' </summary>
    ''' <param name="kbn">マスタ区分</param>
    ''' <param name="cd">コード</param>
    ''' <returns>VALUE3</returns>
    Public Shared Function GetValue3(
                            kbn As String,
                            cd As String) _
                            As String

        Dim row As InitPreEntryMasterDs.InitPreEntryMasterRow = GetRowByCd(kbn, cd)

        If row Is Nothing Then
            Return String.Empty
        Else
            Return row.Value3
        End If

    End Function

    ''' <summary>
    ''' 指定された区分とVALUE1に一致するコードを返す
    ''' </summary>
    ''' <param name="kbn">マスタ区分</param>
    ''' <param name="value1">VALUE1</param>
    ''' <returns>コード</returns>
    Public Shared Function GetCdByValue1(
                                kbn As String,
                                value1 As String) _
                                As String

        ' A reverse lookup: if several rows share a Value1, the code of the one with the lowest
        ' DisplayOrder wins, because rows are stored sorted.
        Dim row As InitPreEntryMasterDs.InitPreEntryMasterRow = GetRowByValue1(kbn, value1)

        If row Is Nothing Then
            Return String.Empty
        Else
            Return row.Cd
        End If

    End Function

    ''' <summary>
    ''' 指定された区分とコードに一致する行を返す
    ''' </summary>
    ''' <param name="kbn">マスタ区分</param>
    ''' <param name="cd">コード</param>
    ''' <returns>コードに一致した行 存在しない場合はNothing</returns>
    Private Shared Function GetRowByCd(
                            kbn As String,
                            cd As String) _
                            As InitPreEntryMasterDs.InitPreEntryMasterRow

        Dim table As InitPreEntryMasterDs.InitPreEntryMasterDataTable =
            GetMasterTable(kbn)

        If table IsNot Nothing Then
            For Each row As InitPreEntryMasterDs.InitPreEntryMasterRow In table.Rows
                ' Rows are scanned in display order and the first match is returned, so a
                ' duplicate code later in the same category is never reached.
                If row.Cd = cd Then
                    Return row
                End If
            Next
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' 指定された区分とVALUE1に一致する行を返す
    ''' </summary>
    ''' <param name="kbn">マスタ区分</param>
    ''' <param name="value1">VALUE1</param>
    ''' <returns>VALUE1に一致した行 存在しない場合はNothing</returns>
    Private Shared Function GetRowByValue1(
                                    kbn As String,
                                    value1 As String) _
                                    As InitPreEntryMasterDs.InitPreEntryMasterRow

        Dim table As InitPreEntryMasterDs.InitPreEntryMasterDataTable =
            GetMasterTable(kbn)

        If table IsNot Nothing Then
            For Each row As InitPreEntryMasterDs.InitPreEntryMasterRow In table.Rows
                If row.Value1 = value1 Then
                    Return row
                End If
            Next
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' マスタ区分名称のディクショナリを生成する
    ''' </summary>
    ''' <returns>キー:マスタ区分、値:マスタ区分名称　のディクショナリ</returns>
    Private Shared Function CreateKbnDictionary() _
        As Dictionary(Of String, String)

        Dim kbnDictionary As New Dictionary(Of String, String)

        ' Dictionary.Add throws on a repeated key, so every InitPreEntryMasterKbn code listed here
        ' must be distinct.
        kbnDictionary.Add(InitPreEntryMasterKbn.Zenjikusu, "前軸数")
        kbnDictionary.Add(InitPreEntryMasterKbn.Kojikusu, "後軸数")
        kbnDictionary.Add(InitPreEntryMasterKbn.Tani, "総排気量　単位")
        kbnDictionary.Add(InitPreEntryMasterKbn.Shamei, "車名")
        kbnDictionary.Add(InitPreEntryMasterKbn.ShokkenDakoku, "職権打刻")
        kbnDictionary.Add(InitPreEntryMasterKbn.Shubetsu, "自動車の種別")
        kbnDictionary.Add(InitPreEntryMasterKbn.ShataiKeijo, "車体の形状")
        kbnDictionary.Add(InitPreEntryMasterKbn.NenryoShurui, "燃料の種類")
        kbnDictionary.Add(InitPreEntryMasterKbn.Yoto, "用途")
        kbnDictionary.Add(InitPreEntryMasterKbn.Katashiki, "型式")
        kbnDictionary.Add(InitPreEntryMasterKbn.CarColor, "車体の塗色")
        kbnDictionary.Add(InitPreEntryMasterKbn.RiyaOverHang, "リヤ・オーバーハング")
        kbnDictionary.Add(InitPreEntryMasterKbn.FKajuwariaikijun, "前軸荷重割合基準値")    '20250120
        kbnDictionary.Add(InitPreEntryMasterKbn.MaxAnteikeishakakuKijun, "最大安定傾斜角基準値")    '20250120
        kbnDictionary.Add(InitPreEntryMasterKbn.Shoonki, "消音器・原動機等の改造")    '20250120
        kbnDictionary.Add(InitPreEntryMasterKbn.Yukokigen, "有効期限")    '20250120
        kbnDictionary.Add(InitPreEntryMasterKbn.NRUmu, "NR有無")    '20250120
        Return kbnDictionary
    End Function

    ''' <summary>
    ''' マスタデータファイルを読み取ってデータテーブルに列を追加していく
    ''' </summary>
    ''' <returns>読み込んだ行を格納するためのマスタデータテーブル</returns>
    Private Shared Function ReadMasterFile() _
                            As InitPreEntryMasterDs.InitPreEntryMasterDataTable

        Dim masterTable As InitPreEntryMasterDs.InitPreEntryMasterDataTable =
            New InitPreEntryMasterDs.InitPreEntryMasterDataTable

        Using sr As System.IO.StreamReader =
               New System.IO.StreamReader(_masterFilePath,
                    System.Text.Encoding.GetEncoding("Shift_JIS"))

            While Not sr.EndOfStream

                ' The line is split on every comma with no quoting, so a value that itself holds a
                ' comma produces too many fields.
                Dim line As String = sr.ReadLine
                Dim columns As String() = line.Split(_columnSeparator)

                ' 列数が一致しない場合は警告を出してスキップ
                If columns.Length <> _columnCount Then
                    clsLog.logger.Warn(MessageManager.GetMessage("W103L", line))
                    Continue While
                End If

                Try

                    ' A category missing from _kbnDictionary is still added after the warning, and
                    ' later gets its own table.
                    Dim kbn As String = columns(Column.Kbn)

                    ' マスタ区分が定義されていない場合は警告を出す
                    If Not _kbnDictionary.ContainsKey(kbn) Then
                        clsLog.logger.Warn(MessageManager.GetMessage("W102L", kbn))
                    End If

                    ' If DisplayOrder is not numeric, CInt throws InvalidCastException, and the
                    ' line is logged with W104L and dropped. A decimal such as "2.5" is rounded to
                    ' 2 rather than rejected.
                    masterTable.AddInitPreEntryMasterRow(
                        kbn,
                        CInt(columns(Column.DisplayOrder)),
                        columns(Column.Cd),
                        columns(Column.Value1),
                        columns(Column.Value2),
                        columns(Column.Value3)
                        )
                Catch ex As InvalidCastException
                    clsLog.logger.Warn(MessageManager.GetMessage("W104L", line))
                End Try
            End While
        End Using

        Return masterTable

    End Function

    ''' <summary>
    ''' マスタデータを内部のマスタテーブルに変換する
    ''' </summary>
    ''' <param name="masterTable">マスタデータを格納した内部マスタテーブル</param>
    Private Shared Function CreateMasterDictionary(
                                masterTable As InitPreEntryMasterDs.InitPreEntryMasterDataTable) _
                                As Dictionary(Of String, InitPreEntryMasterDs.InitPreEntryMasterDataTable)

        Dim resultDictionary As New Dictionary(Of String, InitPreEntryMasterDs.InitPreEntryMasterDataTable)

        Dim view As DataView = New DataView(masterTable)
        ' Sorting by category and then display order is what lets later row searches treat the
        ' first match as the lowest DisplayOrder.
        view.Sort = "Kbn asc, DisplayOrder asc"

        Dim resultTable As InitPreEntryMasterDs.InitPreEntryMasterDataTable =
            New InitPreEntryMasterDs.InitPreEntryMasterDataTable

        For Each rowView As DataRowView In view
            Dim resultRowTable As InitPreEntryMasterDs.InitPreEntryMasterDataTable = Nothing
            Dim row As InitPreEntryMasterDs.InitPreEntryMasterRow =
                CType(rowView.Row, InitPreEntryMasterDs.InitPreEntryMasterRow)

            Try
                ' The first row of a category misses the dictionary, so a new table is created and
                ' stored. Later rows of that category are appended to it. For example, rows
                ' (104,2), (101,1) and (104,1) give "101" one row and "104" the rows with display
                ' orders 1 and 2.
                resultRowTable = resultDictionary.Item(row.Kbn)
            Catch ex As KeyNotFoundException
                resultRowTable = New InitPreEntryMasterDs.InitPreEntryMasterDataTable
                resultDictionary.Add(row.Kbn, resultRowTable)
            End Try

            ' ImportRow copies the row's values into the category table, because a DataRow cannot
            ' belong to two tables.
            resultRowTable.ImportRow(row)
        Next

        Return resultDictionary

    End Function

End Class
