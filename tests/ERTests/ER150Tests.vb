Imports System.Reflection

''' <summary>
''' ER120 の「牽引車・被牽引車」から ER140（../data2 の一覧）と ER150（14 台の入力）を開いて、登録・申請書出力・
''' 変更・引用・削除する。作業フォルダはテストの出力フォルダ、データは ../data2。
''' </summary>
Public Class ER150Tests
    Implements IDisposable

    ''' <summary>
    ''' The tractor data folder, recreated empty for each test and removed by Dispose.
    ''' </summary>
    Private ReadOnly data2 As String = Path.GetFullPath("../data2")
    Private ReadOnly er120 As ER120

    Public Sub New()
        If Directory.Exists(data2) Then Directory.Delete(data2, True)
        Directory.CreateDirectory(data2)
        ' StartEr still gets ../data; the tractor list reads ../data2 itself, the relative path
        ' that appears in E101D and is stored in dtKeninReq.
        StartEr(Path.GetFullPath("../data"))
        er120 = MainForm()
        er120.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopEr()
        ' Existence is checked first because a test removes the folder while it runs.
        If Directory.Exists(data2) Then Directory.Delete(data2, True)
    End Sub

    ''' <summary>起動前からある 108 項目のファイル（車両1 のみ）</summary>
    Private Function Seed(name As String, kanriNo As String, lastUpdate As String) As String
        Dim items(107) As String
        ' Field 3 is 被牽引車, so quoting this entry selects the second radio button.
        items(0) = kanriNo : items(1) = lastUpdate : items(2) = "東777東" : items(3) = "被牽引車" : items(4) = "有" : items(5) = "2"
        items(6) = "777" : items(7) = kanriNo : items(8) = "002" : items(9) = "日産" : items(10) = "02" : items(11) = "02" : items(13) = "東"
        items(14) = "02" : items(106) = "元の申送り" : items(107) = kanriNo
        Dim file As String = Path.Combine(data2, name)
        IO.File.WriteAllText(file, String.Join(vbTab, items), Encoding.GetEncoding(932))
        Return file
    End Function

    Private Function Listed(list As Form) As String()
        Return CType(Ctl(list, "dgvReport"), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(3).Value)).ToArray()
    End Function

    ''' <summary>コンボで項目を選ぶ（利用者の選択と同じく SelectionChangeCommitted が起きる）</summary>
    Private Sub Choose(f As Form, name As String, text As String)
        Dim c As ComboBox = CType(Ctl(f, name), ComboBox)
        ' FindStringExact gives -1 for an unknown text, which clears the selection.
        c.SelectedIndex = c.FindStringExact(text)
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the protected
        ' OnSelectionChangeCommitted is called through reflection to run the form's handler.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>ER120 から ER140 を開き、act の後 戻る。ER120 がまた表示されていること。</summary>
    Private Sub InList(act As Action(Of ER140))
        ' The handler is registered before btnTractor opens ER140; Back closes the list, after
        ' which ER120 must be visible again.
        WhenShown(Of ER140)(Sub(f)
                                act(f)
                                Press(f, "btnBack")
                            End Sub)
        Press(er120, "btnTractor")
        Assert.True(er120.Visible)
    End Sub

    <Fact>
    Public Sub NewEntryOfTwoPagesIsWrittenAsA108FieldFileAndListed()
        Dim state As New List(Of String)
        WhenShown(Of ER150)(Sub(f)
                                ' A new entry starts with 牽引車 selected and no code character
                                ' shown.
                                state.Add(f.Text.Split(" "c)(0) & "/" & CType(Ctl(f, "rdoKeninShu1"), RadioButton).Checked & "/" & Ctl(f, "lblShadaiNoCd").Text)
                                Input(f, "txtKanriNo", "T-001")
                                Input(f, "cmbShadaiNoCd", "東")
                                Input(f, "txtShadaiNo", "12345")
                                Input(f, "txtShameiCd1", "1")
                                Choose(f, "cmbKatashiki1", "試作")
                                Choose(f, "cmbShokken1", "神")
                                Input(f, "txtSerial1", "S-01")
                                Choose(f, "cmbNR1", "有")
                                Press(f, "btnNext")
                                ' Page 2 of 2 shows pnlPage2Top, where vehicle 14 and the note are
                                ' entered.
                                state.Add(Ctl(f, "lblPage").Text & "/" & Ctl(f, "pnlPage2Top").Visible)
                                Input(f, "txtShameiCd14", "999")
                                Input(f, "txtShamei14", "自作トレーラ")
                                Choose(f, "cmbKatashiki14", "組立")
                                Input(f, "txtMoushiokuri", "申送り事項")
                                Press(f, "btnRegistration")
                            End Sub)
        InList(Sub(f)
                   ' btnInsert opens the ER150 whose handler was registered above; once that entry
                   ' is registered, the list shows T-001.
                   Press(f, "btnInsert")
                   state.Add(String.Join(",", Listed(f)))
               End Sub)

        Assert.Equal({"ER150：牽引車・被牽引車入力（新規）/True/", "2／2/True", "T-001"}, state)
        Assert.Equal({Msg("Q106D")}, Shown)
        Dim file As String = Directory.GetFiles(data2).Single()
        Assert.Matches("ERT_\d{14}\.dat$", file)
        ' Column 108, past the 108 file fields, holds the file path relative to the working
        ' folder.
        Assert.Equal(Path.Combine("../data2", Path.GetFileName(file)), dtKeninReq.Rows(0)(108))
        Dim items As String() = ReadEntry(file)
        Assert.Equal(108, items.Length)
        ' Index 1, the timestamp, is skipped; field 2 joins the code character with the number as
        ' 東12345東, while field 6 keeps the bare number.
        Assert.Equal({"T-001", "東12345東", "牽引車", "有", "1", "12345", "T-001"}, items.Take(8).Where(Function(x, i) i <> 1))
        ' Vehicle n takes 7 fields starting at 8 + 7 × (n - 1), so vehicle 1 fills fields 8 to 14.
        Assert.Equal({"001", "トヨタ", "01", "03", "S-01", "神", "01"}, items.Skip(8).Take(7))
        ' Vehicle 14 starts at 8 + 7 × 13 = 99; its later fields are empty, followed by the note
        ' in 106 and the number in 107.
        Assert.Equal({"999", "自作トレーラ", "02", "", "", "", "", "申送り事項", "T-001"}, items.Skip(99))
    End Sub

    <Fact>
    Public Sub ChangeOverwritesTheFileAndQuoteWritesANewOne()
        Dim seeded As String = Seed("ERT_20261201090000.dat", "K-010", "20261201090000")
        ' A two-field file that cannot be read as an entry: it is left out of the list and logged
        ' with W105L.
        Dim broken As String = Path.Combine(data2, "ERT_broken.dat")
        IO.File.WriteAllText(broken, "K-099" & vbTab & "x")
        Dim state As New List(Of String)
        ' Registered first, this handler runs for the change form opened by the column-8 press
        ' inside InList, showing the seed with code character 東 and the serial disabled.
        WhenShown(Of ER150)(Sub(f)
                                state.Add(f.Text.Split(" "c)(0) & "/" & Ctl(f, "txtKanriNo").Text & "/" & Ctl(f, "txtShamei1").Text & "/" & Ctl(f, "cmbKatashiki1").Text & "/" & Ctl(f, "lblShokken1").Text & "/" & Ctl(f, "txtSerial1").Enabled)
                                Input(f, "txtKanriNo", "")
                                Input(f, "txtShadaiNo", "")
                                ' Clearing the management and chassis numbers and choosing code 3
                                ' is saved over the seed file.
                                Input(f, "txtShameiCd1", "3")
                                Press(f, "btnRegistration")
                            End Sub)
        InList(Sub(f)
                   state.Add(String.Join(",", Listed(f)))
                   PressCell(CType(Ctl(f, "dgvReport"), DataGridView), 8, 0)
                   WhenShown(Of ER150)(Sub(g)
                                           state.Add(g.Text.Split(" "c)(0) & "/" & Ctl(g, "txtShamei1").Text & "/" & CType(Ctl(g, "rdoKeninShu2"), RadioButton).Checked)
                                           Input(g, "txtKanriNo", "K-011")
                                           Press(g, "btnRegistration")
                                       End Sub)
                   PressCell(CType(Ctl(f, "dgvReport"), DataGridView), 9, 0)
                   ' K-011 from the quote, then an empty entry for the changed seed, whose
                   ' management number was cleared.
                   state.Add(String.Join(",", Listed(f)))
               End Sub)

        Assert.Equal({"K-010", "ER150：牽引車・被牽引車入力（変更）/K-010/日産/組立/東/False", "ER150：牽引車・被牽引車入力（引用）/ホンダ/True", "K-011,"}, state)
        Dim changed As String() = ReadEntry(seeded)
        ' The seed's note in field 106 survives the change.
        Assert.Equal({"", "", "", "", "003", "ホンダ", "元の申送り", "熙"}, {changed(0), changed(2), changed(6), changed(7), changed(8), changed(9), changed(106), changed(107)})
        Dim quoted As String() = ReadEntry(Directory.GetFiles(data2).Except({seeded, broken}).Single())
        Assert.Equal({"K-011", "被牽引車", "003", "ホンダ", "K-011"}, {quoted(0), quoted(3), quoted(8), quoted(9), quoted(107)})
        ' The skipped file is reported in the day's log under the log folder of the working
        ' directory.
        Dim log As String = IO.File.ReadAllText(Path.Combine("log", "ER_" & Now.ToString("yyyyMMdd") & ".log"))
        Assert.Contains(Msg("W105L", "牽引車・被牽引車", broken), log)
    End Sub

    <Fact>
    Public Sub OutputSavesTheEntryAndWritesThePdfWithTheVehiclesAndQrCodes()
        Dim pdf As String = Path.GetFullPath("../output/er340-test.pdf")
        Directory.CreateDirectory(Path.GetDirectoryName(pdf))
        If IO.File.Exists(pdf) Then IO.File.Delete(pdf)
        Dim title As String = Nothing
        WhenShown(Of ER150)(Sub(f)
                                Input(f, "txtKanriNo", "P-300")
                                Input(f, "txtShameiCd1", "1")
                                Choose(f, "cmbKatashiki1", "試作")
                                Choose(f, "cmbShokken1", "神")
                                Input(f, "txtSerial1", "S-01")
                                Choose(f, "cmbNR1", "有")
                                Press(f, "btnNext")
                                ' Vehicle 8 gets code 10, and its name is looked up from the
                                ' master.
                                Input(f, "txtShameiCd8", "10")
                                Choose(f, "cmbKatashiki8", "改")
                                Input(f, "txtSerial8", "H-8")
                                FileToChoose = pdf
                                Press(f, "btnOutput")
                                title = f.Text.Split(" "c)(0)
                                Press(f, "btnBack")
                            End Sub)
        InList(Sub(f) Press(f, "btnInsert"))

        Assert.Equal("ER150：牽引車・被牽引車入力（変更）", title)
        Assert.Equal(Msg("I105D", "牽引車・被牽引車"), Shown(0))
        Dim items As String() = ReadEntry(Directory.GetFiles(data2).Single())
        ' Vehicle 8 starts at 8 + 7 × 7 = 57; its serial is field 61, offset 4 like field 12 for
        ' vehicle 1.
        Assert.Equal({"P-300", "001", "010", "日野", "04", "H-8"}, {items(0), items(8), items(57), items(58), items(59), items(61)})
        Dim text As String = Run("pdftotext", "-layout """ & pdf & """ -")
        Assert.Matches("P-300", text)
        Assert.Matches("1 +001 +トヨタ +01 +03 +S-01 +神 +01", text)
        Assert.Matches("8 +010 +日野 +04 +H-8", text)
        Dim qr As String = ReadQr(pdf)
        Assert.Contains("#BK001,001,トヨタ,01,[03]S-01,01,", qr)
        Assert.Contains("#BK001,010,日野,04,H-8,,", qr)
    End Sub

    ''' <summary>PDF のページ画像（pdftoppm）から読んだ QR コードの文字列</summary>
    Private Function ReadQr(pdf As String) As String
        ' The prefix is unique per call; the pages are not sorted, since only Contains is checked
        ' on the joined text.
        Dim prefix As String = Path.Combine(Path.GetTempPath(), "er340-qr-" & Now.Ticks)
        Run("pdftoppm", "-r 200 -png """ & pdf & """ """ & prefix & """")
        Dim qr As New List(Of String)
        For Each png As String In Directory.GetFiles(Path.GetTempPath(), Path.GetFileName(prefix) & "*.png")
            Using bmp As New Drawing.Bitmap(png)
                Dim reader As New ZXing.BarcodeReader() With {.AutoRotate = False}
                reader.Options.PossibleFormats = {ZXing.BarcodeFormat.QR_CODE} : reader.Options.TryHarder = True
                ' DecodeMultiple gives Nothing on a page without QR codes; the empty array keeps
                ' Select working.
                qr.AddRange(If(reader.DecodeMultiple(bmp), {}).Select(Function(r) r.Text))
            End Using
            IO.File.Delete(png)
        Next
        Return String.Join("|", qr)
    End Function

    Private Function Run(exe As String, args As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Reading to the end returns once the child closes its output; the exit code is not
            ' checked.
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub ListSortsDeletesCheckedFilesAndBackAsksQ104DOnChanges()
        Dim older As String = Seed("ERT_20261201090000.dat", "K-020", "20261201090000")
        Dim newer As String = Seed("ERT_20261210090000.dat", "K-021", "20261210090000")
        Dim state As New List(Of String)
        ' This handler runs only when btnInsert is pressed inside the list below, so its
        ' visibility check is the fifth entry in state.
        WhenShown(Of ER150)(Sub(f)
                                Input(f, "txtKanriNo", "途中")
                                Answers.Enqueue(DialogResult.No)
                                Press(f, "btnBack")
                                state.Add(f.Visible.ToString())
                                Press(f, "btnBack")
                            End Sub)
        InList(Sub(f)
                   state.Add(String.Join(",", Listed(f)))
                   ' Newest first by last update: K-021 comes before K-020.
                   CType(Ctl(f, "rdoSortLastUpdateYmd"), RadioButton).Checked = True
                   state.Add(String.Join(",", Listed(f)))
                   ' Back to management-number order, so row 0 is K-020 when it is checked.
                   CType(Ctl(f, "rdoSortKanriNo"), RadioButton).Checked = True
                   ' Delete with nothing checked gives W113D.
                   Press(f, "btnDelete")
                   CType(Ctl(f, "dgvReport"), DataGridView).Rows(0).Cells(1).Value = True
                   ' No to Q105D keeps the file; the second Q105D, with no queued answer, deletes
                   ' it.
                   Answers.Enqueue(DialogResult.No)
                   Press(f, "btnDelete")
                   state.Add(IO.File.Exists(older).ToString())
                   Press(f, "btnDelete")
                   state.Add(String.Join(",", Listed(f)))
                   Press(f, "btnInsert")
                   state.Add(String.Join(",", Listed(f)))
               End Sub)

        Assert.Equal({"K-020,K-021", "K-021,K-020", "True", "K-021", "True", "K-021"}, state)
        Assert.Equal({Msg("W113D"), Msg("Q105D"), Msg("Q105D"), Msg("Q104D"), Msg("Q104D")}, Shown)
        ' The abandoned new entry wrote no file, leaving only the newer seed.
        Assert.Equal({newer}, Directory.GetFiles(data2))
    End Sub

    <Fact>
    Public Sub MissingData2FolderShowsE101DAndER120AgainAfterwards()
        ' Without the folder, btnTractor shows E101D with the relative path, and ER120 stays
        ' visible.
        Directory.Delete(data2, True)
        Press(er120, "btnTractor")
        Assert.Equal({Msg("E101D", "../data2")}, Shown)
        Assert.True(er120.Visible)
        Directory.CreateDirectory(data2)
        ' The list reads the folder each time it opens: after recreating and seeding, K-030
        ' appears without another StartEr.
        Seed("ERT_20261201090000.dat", "K-030", "20261201090000")
        Dim names As String() = Nothing
        InList(Sub(f) names = Listed(f))
        Assert.Equal({"K-030"}, names)
    End Sub

    <Fact>
    Public Sub VehicleRowChecksFollowTheCodeMasterAndTheModel()
        Dim state As New List(Of String)
        Dim row4 As Func(Of Form, String) = Function(f) Ctl(f, "cmbShokken4").Enabled & "/" & Ctl(f, "lblShokken4").Text & "/" & Ctl(f, "txtSerial4").Enabled & "/" & Ctl(f, "txtSerial4").Text
        ' 誤りを出した欄は、利用者と同じく直してから次へ進む（欄に戻るフォーカスで再検査されるため）
        WhenShown(Of ER150)(Sub(f)
                                ' Letters in code 1 give W102D with the range 0 to 999; each bad
                                ' value is cleared before moving on.
                                Input(f, "txtShameiCd1", "ab")
                                Input(f, "txtShameiCd1", "")
                                Input(f, "txtShameiCd2", "998")
                                Input(f, "txtShameiCd2", "")
                                ' Code 999 enables the car name with その他; 21 characters are
                                ' refused with W108D, and code 4 fills a name from the master and
                                ' disables the field again.
                                Input(f, "txtShameiCd3", "999")
                                state.Add(Ctl(f, "txtShamei3").Enabled & "/" & Ctl(f, "txtShamei3").Text)
                                state.Add(Input(f, "txtShamei3", New String("あ"c, 21)).ToString())
                                Input(f, "txtShameiCd3", "4")
                                state.Add(Ctl(f, "txtShamei3").Enabled & "/" & Ctl(f, "txtShamei3").Text)
                                ' Model 試作 enables both the code character and the serial: 東 is
                                ' shown and AB-1 is accepted.
                                Choose(f, "cmbKatashiki4", "試作")
                                Choose(f, "cmbShokken4", "東")
                                Input(f, "txtSerial4", "AB-1")
                                state.Add(row4(f))
                                Input(f, "txtSerial4", "ＡＢ")
                                ' With 国 the code label is empty, while full-width ＡＢ stays in the
                                ' serial.
                                Choose(f, "cmbShokken4", "国")
                                state.Add(row4(f))
                                ' 組立 disables and clears the serial; 改 then disables the code
                                ' character and enables the serial again.
                                Choose(f, "cmbKatashiki4", "組立")
                                state.Add(row4(f))
                                Choose(f, "cmbKatashiki4", "改")
                                state.Add(row4(f))
                                Input(f, "cmbShadaiNoCd", "東")
                                ' Letters in the chassis number are refused (True, with W116D).
                                state.Add(Input(f, "txtShadaiNo", "12A").ToString())
                                Input(f, "txtShadaiNo", "12")
                                Input(f, "txtKanriNo", "K" & vbTab & "1")
                                Input(f, "txtKanriNo", "K-1")
                                ' Back after these edits asks Q104D; with no queued answer, the
                                ' form closes without saving.
                                Press(f, "btnBack")
                            End Sub)
        InList(Sub(f) Press(f, "btnInsert"))

        Assert.Equal({"True/その他", "True", "False/マツダ", "True/東/True/AB-1", "True//True/ＡＢ", "True//False/", "False//True/", "True"}, state)
        Assert.Equal({Msg("W102D", "車名コード1", "0", "999"), Msg("W108D", "車名"), Msg("W117D"), Msg("W104D", MsgText(18)),
                      Msg("W116D"), Msg("W112D", "管理番号"), Msg("Q104D")}, Shown)
    End Sub

End Class
