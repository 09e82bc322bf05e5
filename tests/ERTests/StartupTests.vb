''' <summary>
''' ER の起動（メッセージファイル → ER110：マスタ・データフォルダの読込 → ER120 の一覧）。
''' 作業フォルダはテストの出力フォルダ（ER の実行時ファイルがコピーされている）、データは ../data。
''' </summary>
Public Class StartupTests

    ''' <summary>
    ''' Resolved against the working directory, the test output folder, which gives the same ../data
    ''' folder ER reads.
    ''' </summary>
    Private ReadOnly dataFolder As String = Path.GetFullPath("../data")

    Private Sub WriteEntry(name As String, kanriNo As String, lastUpdate As String, shamei As String)
        ' items(131) has 132 elements, indices 0 to 131. Unset items are Nothing, which
        ' String.Join writes as empty fields.
        Dim items(131) As String
        items(0) = kanriNo : items(1) = lastUpdate : items(2) = "ABC123-0001" : items(3) = shamei : items(4) = "XYZ-1"
        items(5) = "1" : items(6) = "1" : items(7) = "1" : items(8) = kanriNo : items(131) = kanriNo
        ' Written in code page 932, the encoding ReadEntry reads with.
        File.WriteAllText(Path.Combine(dataFolder, name), String.Join(vbTab, items), Encoding.GetEncoding(932))
    End Sub

    <Fact>
    Public Sub StartupLoadsMessagesMastersAndDataFolderIntoTheList()
        Environment.SetEnvironmentVariable("ComSpec", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cmd.exe"))
        ' Starting from an empty folder means the list can only hold the three files written
        ' below.
        If Directory.Exists(dataFolder) Then Directory.Delete(dataFolder, True)
        Directory.CreateDirectory(dataFolder)
        Try
            WriteEntry("ER_20261214101500.dat", "A-002", "20261214101500", "トヨタ")
            WriteEntry("ER_20261215093000.dat", "A-001", "20261215093000", "日産")
            ' broken.dat holds just two fields, so it must not reach the list.
            File.WriteAllText(Path.Combine(dataFolder, "broken.dat"), "A-003" & vbTab & "x")

            MessageManager.Initialize()
            Assert.True(MessageManager.blnMsgMakeFlg)
            Using er110 As New ER110()
                Assert.Equal(DialogResult.OK, er110.ShowDialog())
            End Using

            ' 132 項目のファイルだけが一覧に入り、133 列目にそのフルパス
            Assert.Equal(2, dtInitPreEntry.Rows.Count)
            Dim row As DataRow = dtInitPreEntry.Select(KanriNo.DataName & " = 'A-001'")(0)
            Assert.Equal("日産", row(Shamei.DataName))
            Assert.Equal(Path.Combine(dataFolder, "ER_20261215093000.dat"), row(EnumItem.dtRowItem.FullPath))
            ' This lookup goes to the real master file in the working directory, not to test data.
            Assert.Equal("トヨタ", InitPreEntryMaster.GetValue1(InitPreEntryMasterKbn.Shamei, "001"))

            Dim er120 As New ER120()
            er120.Show()
            Dim grid As DataGridView = CType(er120.Controls.Find("dgvReport", True)(0), DataGridView)
            ' The grid lists A-001 first, the reverse of the order the files were written; column
            ' 3 holds the management number.
            Assert.Equal({"A-001", "A-002"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)).ToArray())
            ' Closed with Abort, as StopEr does, so the form does not finish as if the user had
            ' completed it.
            er120.DialogResult = DialogResult.Abort
            er120.Close()
        Finally
            Directory.Delete(dataFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub StartupEndsWithE101DWhenTheDataFolderIsMissing()
        Environment.SetEnvironmentVariable("ComSpec", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cmd.exe"))
        ' With the folder removed, ER110 takes its missing-folder path.
        If Directory.Exists(dataFolder) Then Directory.Delete(dataFolder, True)
        MessageManager.Initialize()
        ' メッセージボックス（タイトル「届出書入力」）が出たら閉じる
        Dim shown As String = Nothing
        ' On idle, closes the first visible form titled 届出書入力, which lets ShowDialog return; shown
        ' records the title to prove the box appeared.
        Dim closeBox As EventHandler = Sub(s, e)
                                           Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = "届出書入力")
                                           If box IsNot Nothing Then shown = box.Text : box.Close()
                                       End Sub
        AddHandler Application.Idle, closeBox
        Try
            Using er110 As New ER110()
                Assert.Equal(DialogResult.Abort, er110.ShowDialog())
            End Using
        Finally
            RemoveHandler Application.Idle, closeBox
        End Try
        Assert.Equal("届出書入力", shown)
        ' The log is read from log/ER_<today>.log under the working directory; it must name the
        ' missing folder.
        Dim log As String = File.ReadAllText(Path.Combine("log", "ER_" & Now.ToString("yyyyMMdd") & ".log"))
        Assert.Contains("フォルダ「../data」が存在しません。", log)
    End Sub

End Class
