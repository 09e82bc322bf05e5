' Lists tow and towed vehicle request files from the folder in My.Settings.DataFolder2 and lets
' the user edit, copy, add or delete them. On Shown, GetMySettings checks the folder and
' GetShinseisyo reads each tab-separated file into the shared modCommon.dtKeninReq, with the
' file's path added as the last field. Checking a sort radio button copies that table into
' _baseDataTable and binds a sorted DataView to the grid. Edit, copy and new all store
' modCommon.editMode and modCommon.drKeninReqRowData, hide this form, open ER150 modally and then
' rebind. Delete removes both the file and the table row.
Option Strict On

Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports System.IO
Imports System.Text
Imports System.ComponentModel

Public Class ER140

#Region "定数"
    ''' <summary>
    ''' データグリッドの列順序
    ''' </summary>
    Private Enum ReportGridColumn

        ''' <summary>
        ''' Values are grid column indexes, matched against e.ColumnIndex. They only hold while they
        ''' follow the designer column order, because BindVechileTable turns column auto-generation
        ''' off.
        ''' </summary>
        SeqNo = 0
        Delete
        SortKanriNo
        KanriNo
        LastUpdateYmd
        ShadaiNo
        KeninType
        MoushiokuriUmu
        Update
        Quotation

    End Enum

    ''' <summary>
    ''' DataGridView reports -1 as the row index for clicks and formatting on the column header row.
    ''' </summary>
    Private ReadOnly _headerRowIndex As Integer = -1

#End Region

    Private _baseDataTable As DataTable
    Private _bindDataView As DataView
    ''' <summary>
    ''' Set by GetMySettings and read by GetShinseisyo, so the settings check must run before
    ''' loading.
    ''' </summary>
    Private strFolder As String = String.Empty

#Region "イベント処理"
    Private Sub ER140_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            clsLog.logger.Info(Me.Name & "画面開始")

            'バージョン名をタイトルに設定
            Me.Text = "ER140：牽引車・被牽引車入力一覧 " & Application.ProductVersion

            lblDisplayTitle.Text = "牽引車・被牽引車入力一覧"

        Catch ex As Exception

            'エラーメッセージ
            clsCommon.DispSystemErrorMessage(ex)
            'システムエラー
            Me.DialogResult = DialogResult.Abort
            Me.Close()

        End Try
    End Sub

    Private Sub ER140_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try

            ' Abort marks the error path, so logging and disposing are skipped there. ER120 hid
            ' itself before opening this screen, so it is shown again on both paths.
            If Not DialogResult.Abort.Equals(Me.DialogResult) Then
                clsLog.logger.Info(Me.Name & "画面終了")

                Me.DialogResult = DialogResult.OK
                MyBase.Dispose()

            End If
            ER120.Show()

        Catch ex As Exception

            'エラーメッセージ
            clsCommon.DispSystemErrorMessage(ex)
            'システムエラー
            Me.DialogResult = DialogResult.Abort
            MyBase.Dispose()

        End Try
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Try
            Me.Close()
        Catch ex As Exception
            'エラーメッセージ
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub


    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        Dim iRet As DialogResult
        Dim dt As New DataTable
        Dim view As DataView = Nothing
        Dim row As DataRow = Nothing
        Dim List As List(Of DataRow)

        Try

            Dim iIndex As Integer


            'ファイル名
            dt.Columns.Add(modCommon.FullPath.DataName)
            '管理№
            dt.Columns.Add(modCommon.SortKanriNo.DataName)
            '管理№2
            dt.Columns.Add(modCommon.KanriNo.DataName)
            '最終更新日時
            dt.Columns.Add(modCommon.LastUpdateYmd.DataName)


            '削除チェックされたデータの行を全件取得する
            List = GetDeleteRows()

            '選択なし？
            If List.Count = 0 Then
                ' An empty selection ends here, before any confirmation prompt.
                MessageManager.DispMessage("W113D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Exit Sub
            End If

            iRet = MessageManager.DispMessage("Q105D", MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1)
            '削除する？
            If iRet = Windows.Forms.DialogResult.Yes Then
                Application.DoEvents()


                ' List was built before the loop, so removing rows from dtKeninReq inside the loop
                ' does not move the entries still to be processed.
                For iIndex = 0 To List.Count - 1

                    'ファイル名、管理№、管理№、最終更新日時
                    dt.Rows.Add(List(iIndex).Item(108), List(iIndex).Item(107), List(iIndex).Item(0), List(iIndex).Item(1))

                    view = New DataView(dt)
                    ' The view over dt has no sort, so index iIndex is the row added just above.
                    row = view(iIndex).Row

                    'リクエストファイルの削除
                    System.IO.File.Delete(row(0).ToString())


                    ' The rows came from _bindDataView, which wraps _baseDataTable, and
                    ' changeSortOrder set that to dtKeninReq. Removing a row here therefore drops
                    ' it from the list shown in the grid.
                    modCommon.dtKeninReq.Rows.Remove(List(iIndex))
                Next
                Call BindVechileTable()
            End If

        Catch ex As Exception
            'エラーメッセージ
            clsCommon.DispSystemErrorMessage(ex)
            ' Rebinding after a failure shows the rows deleted before the error as already gone.
            Call BindVechileTable()
        Finally

            If view IsNot Nothing Then
                view.Dispose()
            End If

            If row IsNot Nothing Then
                row = Nothing
            End If

            dt.Dispose()

        End Try
    End Sub

    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click

        Try
            Call InsertRow()

        Catch ex As Exception

            'エラーメッセージ
            clsCommon.DispSystemErrorMessage(ex)
            'システムエラー

        End Try

    End Sub

    Private Sub dgvReport_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvReport.CellContentClick
        Try

            If e.RowIndex = _headerRowIndex Then
                Return
            End If

            Select Case e.ColumnIndex
                Case ReportGridColumn.Update
                    Call UpdateRow(e.RowIndex)
                Case ReportGridColumn.Quotation
                    Call QuotationRow(e.RowIndex)
            End Select

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgvReport_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvReport.CellFormatting
        Try
            If e.RowIndex = _headerRowIndex Then
                Return
            End If

            Select Case e.ColumnIndex
                Case ReportGridColumn.SeqNo
                    ' Shows a 1-based position in the current sort order, for example grid row 0
                    ' shows 1.
                    e.Value = e.RowIndex + 1
                Case ReportGridColumn.LastUpdateYmd
                    ' A 14-digit value is shown as yyyy/MM/dd HH:mm with the seconds dropped. Any
                    ' other value is shown unchanged.
                    e.Value = Me.ToYYYYMMDD(e.Value.ToString())
            End Select

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    Private Sub UpdateRow(selectedRowIndex As Integer)

        ' 選択行のパラメータセット
        Call SetParameterSelectRow(selectedRowIndex)

        ' 変更・新規入力
        Me.Hide()
        ' ER150 is used through its default instance, which gets its mode and row from modCommon.
        ' The list is refreshed only when ER150 returns OK.
        ER150.ShowDialog()

        ' 変更・新規の入力ダイアログから戻った後
        If ER150.DialogResult = Windows.Forms.DialogResult.OK Then
            ' 更新していた場合、再表示
            Call BindVechileTable()
        End If

    End Sub

    Private Sub QuotationRow(selectedRowIndex As Integer)

        ' 選択行のパラメータセット
        Call SetParameterCopyRow(selectedRowIndex)

        ' 変更・新規入力
        Me.Hide()
        ER150.ShowDialog()

        ' 変更・新規の入力ダイアログから戻った後
        If ER150.DialogResult = Windows.Forms.DialogResult.OK Then
            ' 更新していた場合、再表示
            Call BindVechileTable()
        End If

    End Sub

    Private Sub SetParameterSelectRow(rowIndex As Integer)

        ' 変更モード
        modCommon.editMode = 1
        ' 選択行の保持
        modCommon.drKeninReqRowData = Me._bindDataView(rowIndex).Row

    End Sub

    Private Sub SetParameterCopyRow(rowIndex As Integer)

        ' 引用モード
        modCommon.editMode = 2
        ' 選択行の保持
        Dim rowData = Me._bindDataView(rowIndex).Row
        ' NewRow gives a detached row with the table's schema, and copying ItemArray fills it.
        ' ER150 therefore gets the values of the selected row without holding the row itself.
        Dim newRow = Me._baseDataTable.NewRow()
        newRow.ItemArray = rowData.ItemArray
        modCommon.drKeninReqRowData = newRow

    End Sub

    Private Sub SetParameterNewRow()

        ' 新規モード
        modCommon.editMode = 0

        ' 空の行を取得する為、NewRow()メソッドを実行する。
        modCommon.drKeninReqRowData = Me._baseDataTable.NewRow()

    End Sub

    Private Sub InsertRow()

        ' 新規行のパラメータセット
        Call SetParameterNewRow()

        ' 変更・新規入力
        Me.Hide()
        ER150.ShowDialog()

        ' 変更・新規の入力ダイアログから戻った後は新規は必ず登録があったと判断し、再表示する。
        Call BindVechileTable()

    End Sub


    Private Sub BindVechileTable()

        ' バインド用一覧テーブル
        Me._bindDataView = New DataView(Me._baseDataTable)
        ' ソート
        If rdoSortKanriNo.Checked = True Then
            ' Produces a sort such as "<SortKanriNo> asc , <LastUpdateYmd> desc": management
            ' number first, with the newest update first within the same number. If neither radio
            ' button is checked, the view stays unsorted.
            Me._bindDataView.Sort = String.Format("{0} asc , {1} desc", modCommon.SortKanriNo.DataName, modCommon.LastUpdateYmd.DataName)
        ElseIf rdoSortLastUpdateYmd.Checked = True Then
            Me._bindDataView.Sort = String.Format("{0} desc", modCommon.LastUpdateYmd.DataName)
        End If
        ' バインド
        dgvReport.AutoGenerateColumns = False
        ' Turning auto-generation off keeps the designer columns, which ReportGridColumn indexes.
        dgvReport.DataSource = Me._bindDataView

    End Sub

    Private Function ToWrap(value As String, wrapByte As Integer) As String

        Dim sbAnswer As New StringBuilder
        Dim byteCount As Integer = 0
        Dim sCheck As Integer = 0

        ' sCheck is the index of the current character and byteCount is the running LenB total
        ' since the last break. If LenB counts 2 per character and wrapByte is 4, a line break
        ' follows every second character. No break is added after the last character.
        For Each c As Char In value.ToCharArray()
            sbAnswer.Append(c)
            byteCount += clsCommon.LenB(CStr(c))

            If wrapByte <= byteCount Then
                If sCheck <> value.Length - 1 Then
                    sbAnswer.Append(Microsoft.VisualBasic.vbNewLine)
                    byteCount = 0
                End If
            End If
            sCheck = sCheck + 1
        Next

        Return sbAnswer.ToString()
    End Function

    Private Function GetDeleteRows() As List(Of DataRow)

        Dim keys As New List(Of DataRow)
        Dim rowKey As Integer = 0

        ' Grid row N shows _bindDataView(N), so a running count of grid rows points to the
        ' matching view row, whatever the sort.
        For Each r As DataGridViewRow In dgvReport.Rows

            If CBool(r.Cells(ReportGridColumn.Delete).Value) Then
                keys.Add(Me._bindDataView(rowKey).Row)
            End If

            rowKey += 1

        Next

        Return keys

    End Function

    Private Function ToYYYYMMDD(yyyyMMddHHmmss As String) As String
        Dim result As String
        ' yyyyMMddHHmmss 形式を変換する。変換出来なかった場合はそのまま返す
        Try
            ' ParseExact with Nothing as the provider uses the current culture. Only a
            ' FormatException is turned into the unchanged input.
            result = DateTime.ParseExact(yyyyMMddHHmmss, "yyyyMMddHHmmss", Nothing).ToString("yyyy/MM/dd HH:mm")
        Catch ex As FormatException
            result = yyyyMMddHHmmss
        End Try
        Return result
    End Function

    Private Sub changeSortOrder(sender As Object, e As EventArgs) Handles rdoSortKanriNo.CheckedChanged, rdoSortLastUpdateYmd.CheckedChanged
        ' This is the only place _baseDataTable is set, so the sort buttons also bind a freshly
        ' loaded dtKeninReq.
        Me._baseDataTable = modCommon.dtKeninReq
        Call BindVechileTable()
    End Sub

    '=========================================================================
    '機能：初期化（お気に入り設定の読み込み）
    '=========================================================================
    Private Function GetMySettings(ByRef Message() As String) As Boolean
        Dim success As Boolean = False
        Dim idx As Integer = -1

        Try
            '出力ファイル格納先フォルダ取得
            strFolder = My.Settings.DataFolder2

            'お気に入り設定項目のチェック
            If Not Directory.Exists(strFolder) Then
                idx = idx + 1
                ' ReDim Preserve on a Nothing array makes a one-element array, which turns Message
                ' from Nothing into non-Nothing.
                ReDim Preserve Message(idx)
                Message(idx) = MessageManager.GetMessage("E101D", strFolder)
            End If

            ' Success depends only on Message still being Nothing, so a caller has to pass Nothing
            ' in. ER140_Shown does this.
            If Message Is Nothing Then
                success = True
            End If

        Catch ex As Exception
            Throw ex
        End Try

        Return success

    End Function

    Private Sub ER140_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim sMsg As String = String.Empty
        Dim Messages() As String = Nothing
        Dim i As Integer = 0

        Try

            Me.Cursor = Cursors.WaitCursor

            '初期化（お気に入り設定の読み込み）
            If Not GetMySettings(Messages) Then
                If Messages IsNot Nothing Then
                    For i = 0 To Messages.Length - 1
                        clsLog.logger.Error(Messages(i))
                        MessageManager.DispMessagetext(Messages(i), MessageBoxIcon.Error)
                    Next
                    ' Abort makes FormClosing skip the end log.
                    Me.DialogResult = DialogResult.Abort
                    Exit Sub
                End If
            End If

            ' GetShinseisyo runs only after GetMySettings has filled strFolder.
            Call GetShinseisyo()

            Me.Cursor = Cursors.Default

            'ファイル一覧ソート
            rdoSortKanriNo.Checked = True

        Catch ex As Exception
            ' Any load failure, including one rethrown from GetShinseisyo, ends up here. It is
            ' logged and marked Abort without a message box.
            clsLog.logger.Fatal(ex.Message)
            clsLog.logger.Fatal(ex.StackTrace)
            Me.Cursor = Cursors.Default
            Me.DialogResult = DialogResult.Abort
        End Try
    End Sub

    '=========================================================================
    '機能：新規検査等申請書読込処理
    '=========================================================================
    Private Sub GetShinseisyo()

        Dim di As New DirectoryInfo(strFolder)
        Dim fis As FileInfo()
        Dim fi As FileInfo
        Dim strPath As String
        Dim sr As StreamReader = Nothing
        Dim aryText As String()
        Dim iCount As Integer
        Dim iCol As Integer = 0

        '新規検査等届出書の行数を設定
        Try
            modCommon.dtKeninReq = New DataTable

            ' iCount is the number of names in dtRowItem2 minus one. For example, with 109 names,
            ' iCount is 108.
            iCount = [Enum].GetNames(GetType(EnumItem.dtRowItem2)).Length - 1
            '各行毎に改行を加える
            modCommon.dtKeninReq = clsCommon.SetTable2(iCount)

            'パス内にあるファイル情報を取得する
            fis = di.GetFiles
            '一行ずつ読み込む
            For Each fi In fis

                Try
                    strPath = Path.GetFullPath(Path.Combine(strFolder, fi.Name))
                    ' Code page 932 is Shift_JIS, so the files are read as Shift_JIS text.
                    sr = New StreamReader(strPath, Encoding.GetEncoding(932))

                    ' The whole file is split on tabs into fields. Line breaks are not separators,
                    ' so they stay inside the fields.
                    aryText = sr.ReadToEnd.Split(ControlChars.Tab)

                    iCol = aryText.Length
                    '項目数チェックをかけてから読込処理を行う。
                    If iCol.Equals(iCount) Then
                        '最後尾にファイル名を挿入
                        ReDim Preserve aryText(iCol)
                        aryText(iCol) = strPath
                        modCommon.dtKeninReq.Rows.Add(aryText)
                    Else
                        clsLog.logger.Warn(MessageManager.GetMessage("W105L", "牽引車・被牽引車", strPath))
                    End If

                    sr.Close()

                    sr.Dispose()

                Catch ex As System.IO.FileNotFoundException
                Finally
                    If sr IsNot Nothing Then
                        sr.Dispose()
                    End If
                End Try

            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region


End Class
