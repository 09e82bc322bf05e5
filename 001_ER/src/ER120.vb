' Lists the entries in the shared table dtInitPreEntry in a grid, sorted by the chosen radio
' button, and lets the user delete checked entries together with the file each one names. It also
' opens ER130 to edit, copy or create an entry. Those three paths pass their data through the
' shared editMode and drInitPreEntryRowData, show ER130 modally, then rebind the grid from
' _baseDataTable. _baseDataTable is assigned only in the sort buttons' change handler, so that
' handler must have run before a new or copied row can be made from it. Grid rows are matched to
' _bindDataView rows by position.
Imports System.IO
Imports System.Text

Public Class ER120

    ''' <summary>
    ''' Values are grid column indexes and must match the designer's column order, because the
    ''' click, formatting and delete code compare them with e.ColumnIndex or use them as cell
    ''' indexes.
    ''' </summary>
    Private Enum ReportGridColumn
        SeqNo        '0
        Delete       '1
        SortKanriNo  '2
        KanriNo      '3
        LastUpdateYmd '4
        ShadaiNo     '5
        Shamei       '6
        Katashiki    '7
        Update       '8
        Quotation    '9
    End Enum

    ''' <summary>
    ''' DataGridView cell events report the header row as RowIndex -1, so handlers skip cells whose
    ''' row equals this value.
    ''' </summary>
    Private ReadOnly _headerRowIndex As Integer = -1  '一覧のヘッダーの行インデックス
    Private _baseDataTable As DataTable
    Private _bindDataView As DataView

    ''' <summary>
    ''' Form Load
    ''' </summary>
    Private Sub ER120_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            clsLog.logger.Info(Me.Name & "画面開始")
            ' フォームタイトル設定
            Me.Text = "ER120：新規検査等届出書入力一覧" & " " & Application.ProductVersion
            lblDisplayTitle.Text = "新規検査等届出書入力一覧"

            'ロゴ設定
            Dim drawing As New ImageFileDrawing
            drawing.LogoFileView(My.Settings.LogoForList, logoBox)

            ' Setting Checked raises CheckedChanged when it changes the value, which runs
            ' changeSortOrder and fills the grid for the first time.
            Me.rdoSortKanriNo.Checked = True
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
            Me.DialogResult = DialogResult.Abort
            Me.Close()
        End Try
    End Sub

    Private Sub ER120_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            'キャンセルボタン押下の場合
            If Not DialogResult.Abort.Equals(Me.DialogResult) Then
                '「Q101 画面を閉じますか？」メッセージを表示する
                If MessageManager.DispMessage("Q101D", MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    'Ｎｏ押下時、画面を閉じない
                    e.Cancel = True
                    ' Cancelling leaves the form open and skips the logging and disposal below.
                    Exit Sub
                End If

                clsLog.logger.Info(Me.Name & "画面終了")
                ' Reached only when the dialog result is not Abort and the user answered Yes; an
                ' Abort close goes straight through without a prompt.
                Me.Dispose()
            End If
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
            Me.DialogResult = DialogResult.Abort
            ' After an error the form is disposed without asking, with the result set to Abort.
            Me.Dispose()
        End Try

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try
            '画面を閉じる
            Me.Close()

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub


    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim dtDeleteTarget As New DataTable
        Dim dvTemp As DataView = Nothing
        Dim drTemp As DataRow = Nothing
        Try
            ' Scratch table whose columns receive the cells taken by position from each row being
            ' deleted.
            dtDeleteTarget.Columns.Add(FullPath.DataName)
            dtDeleteTarget.Columns.Add(SortKanriNo.DataName)
            dtDeleteTarget.Columns.Add(KanriNo.DataName)
            dtDeleteTarget.Columns.Add(LastUpdateYmd.DataName)

            ' Rows come back in grid order; an empty list stops here before any prompt.
            Dim lstDeleteRows As List(Of DataRow) = Me.GetDeleteRows()
            If lstDeleteRows.Count = 0 Then
                '削除対象の行がない場合、警告メッセージ出して処理中断
                MessageManager.DispMessage("W101D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button2)
                Exit Sub
            End If

            '[Q102]削除してよいですか？と確認メッセージを表示する [Y][N]
            If MessageManager.DispMessage("Q102D", MessageBoxButtons.YesNo, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                ' Lets the window repaint after the message box closes, before the file deletions
                ' start.
                Application.DoEvents()

                'データベースの削除
                For i As Integer = 0 To lstDeleteRows.Count - 1
                    ' Cell 132 of the source row goes into the path column and cells 131, 0 and 1
                    ' into the other three columns, in the order they were added.
                    dtDeleteTarget.Rows.Add({
                        lstDeleteRows(i).Item(132),
                        lstDeleteRows(i).Item(131),
                        lstDeleteRows(i).Item(0),
                        lstDeleteRows(i).Item(1)
                    })
                    ' The view has no sort, so its item i is the row just added in this pass.
                    dvTemp = New DataView(dtDeleteTarget)
                    drTemp = dvTemp.Item(i).Row
                    ' The file is removed before the row, so if any deletion throws, the loop
                    ' stops, rows already handled stay removed and the grid is not rebound.
                    File.Delete(drTemp.Item(0).ToString())
                    ' Removes the row from the shared table, not only from the view, so ER130 and
                    ' later rebinds no longer see it.
                    dtInitPreEntry.Rows.Remove(lstDeleteRows(i))
                Next

                '削除後の一覧のリフレッシュ
                Me.BindVechileTable()
            End If

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        Finally
            If Not dvTemp Is Nothing Then
                dvTemp.Dispose()
            End If
            If Not drTemp Is Nothing Then
                drTemp = Nothing
            End If
            dtDeleteTarget.Dispose()
        End Try
    End Sub

    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        Try
            Me.InsertRow()
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub


    Private Sub dgvReport_CellContentClick(sender As Object,
                                           e As DataGridViewCellEventArgs) _
                                           Handles dgvReport.CellContentClick
        Try
            ' Clicks on the header are ignored; only the Update and Quotation button columns open
            ' ER130.
            If e.RowIndex = Me._headerRowIndex Then
                Exit Try
            End If

            Select Case e.ColumnIndex
                Case ReportGridColumn.Update
                    Me.UpdateRow(e.RowIndex)

                Case ReportGridColumn.Quotation
                    Me.QuotationRow(e.RowIndex)

            End Select
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    Private Sub dgvReport_CellFormatting(sender As Object,
                                         e As DataGridViewCellFormattingEventArgs) _
                                         Handles dgvReport.CellFormatting
        Try
            If e.RowIndex = Me._headerRowIndex Then
                Exit Try
            End If

            Select Case e.ColumnIndex
                ' ＮＯの設定
                Case ReportGridColumn.SeqNo
                    ' The number is the display position, so it changes after re-sorting or
                    ' deleting.
                    e.Value = e.RowIndex + 1
                Case ReportGridColumn.LastUpdateYmd
                    ' Turns the stored 14-digit timestamp into a display string; see ToYYYYMMDD
                    ' for the fallback.
                    e.Value = ToYYYYMMDD(e.Value.ToString())
            End Select
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opens ER130 on the listed row itself, so edits made there act on the row in the shared
    ''' table; the grid is rebound only when ER130 returns OK.
    ''' </summary>
    Private Sub UpdateRow(selectedRowIndex As Integer)
        Me.SetParameterSelectRow(selectedRowIndex)

        Using er130 As New ER130
            Me.Hide()
            er130.ShowDialog()
            If er130.DialogResult = DialogResult.OK Then
                Me.BindVechileTable()
            End If
        End Using
    End Sub
    Private Sub QuotationRow(selectedRowIndex As Integer)

        Me.SetParameterCopyRow(selectedRowIndex)

        Using er130 As New ER130
            Me.Hide()
            er130.ShowDialog()
            If er130.DialogResult = DialogResult.OK Then
                Me.BindVechileTable()
            End If
        End Using
    End Sub
    ''' <summary>
    ''' 修正用のデータ（選択行）をパラメータ領域へ設定
    ''' </summary>
    Private Sub SetParameterSelectRow(rowIndex As Integer)
        ' editMode tells ER130 which of the three modes to run in; it is read together with
        ' drInitPreEntryRowData.
        editMode = EnumItem.EditMode.Update
        drInitPreEntryRowData = _bindDataView.Item(rowIndex).Row
    End Sub

    ''' <summary>
    ''' コピー用のデータ（選択行）をパラメータ領域へ設定
    ''' </summary>
    Private Sub SetParameterCopyRow(rowIndex As Integer)
        editMode = EnumItem.EditMode.Quotation
        ' The copy is a detached row with the same values, so changes in ER130 do not touch the
        ' source entry.
        Dim drInitPreEntryPrev As DataRow = _bindDataView.Item(rowIndex).Row
        Dim drInitPreEntryNext As DataRow = _baseDataTable.NewRow
        drInitPreEntryNext.ItemArray = drInitPreEntryPrev.ItemArray

        drInitPreEntryRowData = drInitPreEntryNext
    End Sub

    Private Sub SetParameterNewRow()
        editMode = EnumItem.EditMode.Create
        ' A blank detached row built from the table's schema; this needs _baseDataTable to be set
        ' already.
        drInitPreEntryRowData = _baseDataTable.NewRow
    End Sub

    Private Sub InsertRow()
        Me.SetParameterNewRow()
        Using er130 As New ER130
            Me.Hide()
            er130.ShowDialog()
        End Using
        ' Rebinds whatever ER130 returned, unlike UpdateRow and QuotationRow, which rebind only on
        ' OK.
        Me.BindVechileTable()
    End Sub

    Private Sub BindVechileTable()
        ' A fresh view each time; GetDeleteRows and the SetParameter methods read rows from it by
        ' grid position.
        _bindDataView = New DataView(_baseDataTable)


        ' Sorts by management number ascending and, within equal numbers, newest update first; if
        ' neither button is checked, the Sort stays empty and table order is kept.
        If Me.rdoSortKanriNo.Checked Then
            _bindDataView.Sort = String.Format("{0} asc , {1} desc",
                                               SortKanriNo.DataName,
                                               LastUpdateYmd.DataName)
        ElseIf Me.rdoSortLastUpdateYmd.Checked Then
            _bindDataView.Sort = String.Format("{0} desc",
                                               LastUpdateYmd.DataName)
        End If

        ' Keeps the grid to its designed columns instead of adding one for every table column.
        dgvReport.AutoGenerateColumns = False
        Me.dgvReport.DataSource = _bindDataView

    End Sub

    ''' <summary>
    ''' Inserts a CrLf each time the running byte count from clsCommon.LenB reaches or passes
    ''' wrapByte. For example, with wrapByte 4 and each character counting 2, a break follows every
    ''' second character.
    ''' </summary>
    Private Function ToWrap(value As String, wrapByte As Integer) As String
        Dim sb As New StringBuilder
        Dim byteCount As Integer = 0
        Dim i As Integer = 0

        For Each charactor As Char In value.ToCharArray
            sb.Append(charactor)
            byteCount += clsCommon.LenB(CStr(charactor))

            If wrapByte <= (byteCount) AndAlso
               (i <> value.Length - 1) Then
                ' The check against the last index keeps the result from ending in a line break;
                ' the count restarts after each break.
                sb.Append(ControlChars.CrLf)
                byteCount = 0
            End If

            i += 1
        Next

        Return sb.ToString
    End Function

    ''' <summary>
    ''' 削除マークのついた行を取得
    ''' </summary>
    Private Function GetDeleteRows() As List(Of DataRow)
        Dim result As New List(Of DataRow)

        Dim rowIndex As Integer = 0

        ' Relies on grid row i showing _bindDataView item i; a cell that CBool reads as False
        ' leaves the row out.
        For Each row As DataGridViewRow In dgvReport.Rows
            If CBool(row.Cells(ReportGridColumn.Delete).Value) Then
                result.Add(_bindDataView.Item(rowIndex).Row)
            End If
            rowIndex += 1
        Next

        Return result
    End Function


    Private Function ToYYYYMMDD(yyyyMMddHHmmss As String) As String
        Dim result As String
        Try
            ' Any string that does not match the 14-digit pattern exactly raises FormatException,
            ' and seconds are dropped from the output.
            result = DateTime.ParseExact(yyyyMMddHHmmss, "yyyyMMddHHmmss", Nothing).ToString("yyyy/MM/dd HH:mm")
        Catch ex As FormatException
            ' Unparseable input, such as an empty or 8-digit value, is shown unchanged.
            result = yyyyMMddHHmmss
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Both buttons raise CheckedChanged when the choice moves, so one switch rebinds twice; the
    ''' second call uses the newly checked button.
    ''' </summary>
    Private Sub changeSortOrder(sender As Object, e As EventArgs) Handles rdoSortKanriNo.CheckedChanged, rdoSortLastUpdateYmd.CheckedChanged
        _baseDataTable = dtInitPreEntry
        Me.BindVechileTable()
    End Sub

    Private Sub btnTractor_Click(sender As Object, e As EventArgs) Handles btnTractor.Click
        ' This form is hidden while ER140 runs modally.
        Me.Hide()
        'ER140画面起動
        ' ER140 disposes itself only when it closes normally; after an Abort (DataFolder2 missing)
        ' it is disposed here, so the next click opens a fresh list that loads the folder again.
        Using list As ER140 = ER140
            list.ShowDialog()
        End Using
    End Sub
End Class
