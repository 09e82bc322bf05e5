''' <summary>
''' ER120（一覧）から ER130（新規検査等届出書入力）を開いて入力し、登録・届出書出力・csv読込する。
''' 作業フォルダはテストの出力フォルダ、データは ../data。
''' </summary>
Public Class ER130Tests
    Implements IDisposable

    ''' <summary>
    ''' Resolved against the current directory when the test class is built, so it names the data
    ''' folder next to the test output folder; the constructor and Dispose both delete it with
    ''' everything in it.
    ''' </summary>
    Private ReadOnly dataFolder As String = Path.GetFullPath("../data")
    ''' <summary>
    ''' The list form returned by MainForm after StartEr; the tests open ER130 from it through
    ''' btnInsert or through the grid's columns 8 and 9.
    ''' </summary>
    Private ReadOnly er120 As ER120

    ''' <summary>起動前からある2件（管理番号順と更新日時順で並びが逆）</summary>
    Private ReadOnly seeds As String()

    ''' <summary>
    ''' Every test starts with a data folder holding only the two seed files, written before StartEr
    ''' so that the list shown at the end of the constructor contains A-001 and A-002.
    ''' </summary>
    Public Sub New()
        If Directory.Exists(dataFolder) Then Directory.Delete(dataFolder, True)
        ' Each file name repeats the 14-digit timestamp of field 1; A-001 is the older, so a
        ' newest-first sort on last update puts A-002 first, the reverse of management-number
        ' order.
        seeds = {WriteEntry("ER_20261201090000.dat", "A-001", "20261201090000", "トヨタ"),
                 WriteEntry("ER_20261210090000.dat", "A-002", "20261210090000", "日産")}
        StartEr(dataFolder)
        er120 = MainForm()
        er120.Show()
    End Sub

    ''' <summary>
    ''' Directory.Delete throws when the folder is gone; WriteEntry in the constructor always
    ''' creates it, and no test here removes it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        StopEr()
        Directory.Delete(dataFolder, True)
    End Sub

    ''' <summary>
    ''' Builds a seed record in the registered-entry layout: tab-separated fields in code page 932
    ''' (Shift_JIS), with the management number in fields 0, 8 and 131 and the car name in fields 3
    ''' and 13.
    ''' </summary>
    Private Function WriteEntry(name As String, kanriNo As String, lastUpdate As String, shamei As String) As String
        Directory.CreateDirectory(dataFolder)
        ' Upper bound 131 gives 132 elements, the same count asserted for files the application
        ' writes; unset elements are Nothing, and String.Join writes them as empty fields.
        Dim items(131) As String
        items(0) = kanriNo : items(1) = lastUpdate : items(2) = "東111東" : items(3) = shamei : items(4) = "XYZ-1"
        items(5) = "1" : items(6) = "1" : items(7) = "1" : items(8) = kanriNo : items(9) = "元の氏名" : items(12) = "001" : items(13) = shamei
        ' Field 2 is the code character, the number and the character again: 東 from field 16
        ' around 111 from field 15 gives 東111東, the same form the import test expects for 東 and
        ' 98765.
        items(14) = "02" : items(15) = "111" : items(16) = "東" : items(18) = "XYZ-1" : items(131) = kanriNo
        Dim file As String = Path.Combine(dataFolder, name)
        IO.File.WriteAllText(file, String.Join(vbTab, items), Encoding.GetEncoding(932))
        Return file
    End Function

    ''' <summary>起動後に書かれたデータファイル</summary>
    Private Function NewFile() As String
        ' Single throws unless exactly one file besides the seeds exists, so each caller also
        ' checks that the action wrote one new file and left the seeds where they were.
        Return Directory.GetFiles(dataFolder).Except(seeds).Single()
    End Function

    Private Function Listed() As String()
        ' Column 3 of each grid row, compared with management numbers in the assertions; the order
        ' of the rows is what the sort checks rely on.
        Return Grid().Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)).ToArray()
    End Function

    Private Function Grid() As DataGridView
        Return CType(Ctl(er120, "dgvReport"), DataGridView)
    End Function

    <Fact>
    Public Sub NewEntryTypedIntoER130IsRegisteredAsA132FieldFileAndListed()
        ' Screen values are collected inside the handler and asserted after btnInsert returns, in
        ' the order they were added.
        Dim state As New List(Of String)
        ' The handler is registered before btnInsert is pressed at the end of the test; that press
        ' opens ER130 and runs it.
        WhenShown(Of ER130)(Sub(f)
                             state.Add(Ctl(f, "lblShubetsu").Text)
                             Input(f, "txtKanriNo", "T-100")
                             Input(f, "txtName", "山田太郎")
                             Input(f, "txtAddress", "東京都千代田区")
                             Input(f, "txtShameiCd", "1")
                             ' Code 1 fills the car name from the code master; the same name is
                             ' later written to fields 3 and 13.
                             state.Add(Ctl(f, "txtShamei").Text)
                             Input(f, "txtShadaiNo", "12345")
                             Input(f, "txtKatashiki", "ABC-1")
                             Input(f, "txtShataiKeijoCd", "999")
                             ' Body shape code 999 enables the free-text shape field, read here as
                             ' True before the text is typed.
                             state.Add(Ctl(f, "txtShataiKeijo").Enabled.ToString())
                             Input(f, "txtShataiKeijo", "特注車")
                             ' Two front axles and one rear: the rear tyre is the RR one.
                             Input(f, "cmbZenjikusu", "2")
                             Input(f, "cmbKojikusu", "1")
                             Input(f, "cmbTireSizeRR", "155/65R14")
                             Input(f, "txtLoadIndexRR", "82")
                             Input(f, "txtSpeedMarkRR", "S")
                             ' Page 2 of 4 is shown as 2／4 with a full-width slash, and pnlPage2
                             ' becomes visible.
                             Press(f, "btnNext")
                             state.Add(Ctl(f, "lblPage").Text & Ctl(f, "pnlPage2").Visible.ToString())
                             Input(f, "txtZencho", "4.5")
                             Input(f, "txtWheelbase", "2.7")
                             ' The wheelbase total is formatted to three decimals: only 2.7 is
                             ' entered, so it reads 2.700.
                             state.Add(Ctl(f, "lblWheelbaseCal").Text)
                             Press(f, "btnRegistration")
                         End Sub)
        Press(er120, "btnInsert")

        Assert.Equal({"括弧書き無し", "トヨタ", "True", "2／4True", "2.700"}, state)
        ' Only the registration prompt Q103D appears, so none of the inputs above raised a field
        ' message.
        Assert.Equal({Msg("Q103D")}, Shown)
        Dim file As String = NewFile()
        ' New entries are named ER_ plus 14 digits, the same pattern as the seed file names.
        Assert.Matches("ER_\d{14}\.dat$", file)
        Dim items As String() = ReadEntry(file)
        Assert.Equal(132, items.Length)
        ' Field 2 holds the bare 12345 because no code character was chosen, unlike 東111東 in the
        ' seeds.
        Assert.Equal({"T-100", "12345", "トヨタ", "ABC-1", "1", "2", "1"}, {items(0), items(2), items(3), items(4), items(5), items(6), items(7)})
        ' Lengths are stored to three decimals: 4.5 entered as 全長 becomes 4.500 in field 30.
        Assert.Equal({"001", "トヨタ", "999", "特注車", "4.500", "2.700"}, {items(12), items(13), items(21), items(22), items(30), items(41)})
        Assert.Equal({"155/65R14", "82", "S"}, {items(104), items(105), items(106)})
        ' T-100 sorts after both seeds in management-number order.
        Assert.Equal({"A-001", "A-002", "T-100"}, Listed())
    End Sub

    ''' <summary>取込ファイル（1 行 1 項目、行末カンマ、Shift_JIS）：値のない行は空</summary>
    Private Function WriteImport(name As String, values As Dictionary(Of Integer, String)) As String
        ' 112 lines, with index i going to line i and every line ending in a comma, so a key that
        ' is absent gives a line holding just the comma.
        Dim lines(111) As String
        For i As Integer = 0 To 111
            lines(i) = If(values.ContainsKey(i), values(i), "") & ","
        Next
        ' The input folder sits beside the data folder, so NewFile does not see the import and
        ' Dispose does not delete it; files there persist between runs.
        Dim file As String = Path.GetFullPath(Path.Combine(dataFolder, "..", "input", name))
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllLines(file, lines, Encoding.GetEncoding(932))
        Return file
    End Function

    Private ReadOnly goodImport As New Dictionary(Of Integer, String) From {
        {0, "1"}, {1, "1"}, {2, "1"}, {3, "鈴木商会"}, {4, "03-1111-2222"}, {5, "横浜市"}, {6, "002"}, {8, "東"}, {9, "98765"},
        {10, "組立"}, {12, "1"}, {13, "01"}, {14, "001"}, {22, "4.69"}, {33, "2.6"}, {99, "白"}}

    <Fact>
    Public Sub CsvImportFillsTheScreenAndTheEntryKeepsTheKatashikiCode()
        Dim csv As String = WriteImport("good.csv", goodImport)
        Dim state As New List(Of String)
        WhenShown(Of ER130)(Sub(f)
                                ' FileToChoose is set before the press that asks for a file; the
                                ' import then reads the path it holds.
                                FileToChoose = csv
                                Press(f, "btnCsv")
                                state.Add(Ctl(f, "txtName").Text & "/" & Ctl(f, "txtShamei").Text & "/" & Ctl(f, "lblShadaiNoCd").Text)
                                Press(f, "btnRegistration")
                            End Sub)
        Press(er120, "btnInsert")

        Assert.Equal({"鈴木商会/日産/東"}, state)
        ' A clean import raises no message; only registration's Q103D is shown.
        Assert.Equal({Msg("Q103D")}, Shown)
        Dim items As String() = ReadEntry(NewFile())
        Assert.Equal({"東98765東", "日産", "02", "01", "001", "箱型", "4.690", "2.600"}, {items(2), items(3), items(17), items(20), items(21), items(22), items(30), items(41)})
    End Sub

    ''' <summary>PDF の文字（pdftotext）と、ページ画像（pdftoppm）から読んだ QR コードの文字列</summary>
    Private Function ReadPdf(pdf As String) As String()
        ' The trailing - makes pdftotext write to standard output, which Run returns as a string.
        Dim text As String = Run("pdftotext", "-layout """ & pdf & """ -")
        ' Ticks make the prefix unique per call, so the search below finds only the PNG pages
        ' rendered for this PDF.
        Dim prefix As String = Path.Combine(Path.GetTempPath(), "er-qr-" & Now.Ticks)
        Run("pdftoppm", "-r 200 -png """ & pdf & """ """ & prefix & """")
        Dim qr As New List(Of String)
        ' pdftoppm writes one PNG per page, named from the prefix; sorting the names keeps the QR
        ' texts in page order.
        For Each png As String In Directory.GetFiles(Path.GetTempPath(), Path.GetFileName(prefix) & "*.png").OrderBy(Function(x) x)
            Using bmp As New Drawing.Bitmap(png)
                Dim reader As New ZXing.BarcodeReader() With {.AutoRotate = False}
                reader.Options.PossibleFormats = {ZXing.BarcodeFormat.QR_CODE} : reader.Options.TryHarder = True
                ' DecodeMultiple returns Nothing when a page has no QR code, hence the check
                ' before adding.
                Dim found = reader.DecodeMultiple(bmp)
                If found IsNot Nothing Then qr.AddRange(found.Select(Function(r) r.Text))
            End Using
            ' Each PNG is deleted after decoding, once the Using block has disposed the bitmap
            ' that kept the file open.
            IO.File.Delete(png)
        Next
        ' Element 0 is the layout text and element 1 is all QR texts joined by |; the tests search
        ' both with Matches or Contains.
        Return {text, String.Join("|", qr)}
    End Function

    Private Function Run(exe As String, args As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Standard output is read to the end before WaitForExit; waiting first could block if
            ' the child filled the pipe.
            Dim out As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return out
        End Using
    End Function

    <Fact>
    Public Sub OutputWritesTheEntryAndItsPdfWithFreeTextSheetAndQrCodes()
        ' Written into an output folder beside data, so NewFile does not count the PDF; a file
        ' left by an earlier run is deleted first so the checks read this run's output.
        Dim pdf As String = Path.GetFullPath(Path.Combine(dataFolder, "..", "output", "er310-test.pdf"))
        Directory.CreateDirectory(Path.GetDirectoryName(pdf))
        If IO.File.Exists(pdf) Then IO.File.Delete(pdf)
        Dim title As String = Nothing
        WhenShown(Of ER130)(Sub(f)
                                Input(f, "txtKanriNo", "P-200")
                                Input(f, "txtShameiCd", "3")
                                ' Choosing 神 as the code character makes field 2 神4321神, while the
                                ' QR text carries the number with a bracketed code instead,
                                ' [03]4321.
                                Input(f, "cmbShadaiNoCd", "神")
                                Input(f, "txtShadaiNo", "4321")
                                Input(f, "txtKatashiki", "QR-9")
                                ' Set through Text rather than Input; the value is stored in field
                                ' 130 and printed on the PDF.
                                Ctl(f, "txtJiyuNyuryoku").Text = "特記事項あり"
                                FileToChoose = pdf
                                Press(f, "btnOutput")
                                ' Taken after output, which also wrote the entry; by then the
                                ' title reads change mode 変更 rather than new.
                                title = f.Text
                                Press(f, "btnBack")
                            End Sub)
        Press(er120, "btnInsert")

        Assert.StartsWith("ER130：新規検査等届出書入力（変更）", title)
        ' Output's first message is I105D naming the document; only the first entry of Shown is
        ' checked.
        Assert.Equal(Msg("I105D", "新規検査等届出書"), Shown(0))
        Dim items As String() = ReadEntry(NewFile())
        Assert.Equal({"P-200", "神4321神", "ホンダ", "特記事項あり"}, {items(0), items(2), items(3), items(130)})
        Dim read As String() = ReadPdf(pdf)
        Assert.Matches("管理番号 +P-200", read(0))
        Assert.Matches("型式 +QR-9", read(0))
        Assert.Contains("特記事項あり", read(0))
        ' The QR text carries car-name code 003 and model QR-9 in its comma-separated list.
        Assert.Contains("#JC002,003,,QR-9,,[03]4321,", read(1))
    End Sub

    <Fact>
    Public Sub ChangeOverwritesTheRowsFileAndQuoteWritesANewOne()
        Dim state As New List(Of String)
        ' Registered first, this handler runs for the change form opened by the column-8 press on
        ' row 1, which is A-002 in management-number order.
        WhenShown(Of ER130)(Sub(f)
                                state.Add(f.Text.Split(" "c)(0) & "/" & Ctl(f, "txtKanriNo").Text & "/" & Ctl(f, "txtName").Text & "/" & Ctl(f, "lblShadaiNoCd").Text)
                                Input(f, "txtName", "変更後")
                                Press(f, "btnRegistration")
                            End Sub)
        ' Column 8 opens the row in change mode; column 9, pressed below, opens it in quote mode.
        PressCell(Grid(), 8, 1)
        ' Quote mode reloads A-002 after the change, so the name is already 変更後; saving it under
        ' A-003 writes a new file.
        WhenShown(Of ER130)(Sub(f)
                                state.Add(f.Text.Split(" "c)(0) & "/" & Ctl(f, "txtKanriNo").Text & "/" & Ctl(f, "txtName").Text)
                                Input(f, "txtKanriNo", "A-003")
                                Press(f, "btnRegistration")
                            End Sub)
        PressCell(Grid(), 9, 1)

        Assert.Equal({"ER130：新規検査等届出書入力（変更）/A-002/元の氏名/東", "ER130：新規検査等届出書入力（引用）/A-002/変更後"}, state)
        Assert.Equal({Msg("Q103D"), Msg("Q103D")}, Shown)
        ' The change rewrote the seed file itself: field 9 has the new name while field 2 still
        ' holds 東111東 from the seed.
        Dim changed As String() = ReadEntry(seeds(1))
        Assert.Equal({"A-002", "変更後", "東111東"}, {changed(0), changed(9), changed(2)})
        Dim quoted As String() = ReadEntry(NewFile())
        Assert.Equal({"A-003", "変更後", "日産"}, {quoted(0), quoted(9), quoted(3)})
        ' A-003 is added and A-002 appears once only.
        Assert.Equal({"A-001", "A-002", "A-003"}, Listed())
    End Sub

    <Fact>
    Public Sub ListDeletesCheckedEntriesSortsAndAsksBeforeClosing()
        ' With no row checked, delete shows W101D and removes nothing.
        Press(er120, "btnDelete")
        ' Ticks the check-box column of row 0, which is A-001.
        Grid().Rows(0).Cells(1).Value = True
        ' The queued No answers the Q102D confirmation, so the file stays; the next press has no
        ' queued answer and the file is deleted.
        Answers.Enqueue(DialogResult.No)
        Press(er120, "btnDelete")
        Assert.True(IO.File.Exists(seeds(0)))
        Press(er120, "btnDelete")
        Assert.False(IO.File.Exists(seeds(0)))
        Assert.Equal({"A-002"}, Listed())
        Assert.Equal({Msg("W101D"), Msg("Q102D"), Msg("Q102D")}, Shown)
        ' A-000 has a timestamp between the two seeds; a second StartEr and a fresh ER120 read the
        ' folder again, leaving A-000 and A-002.
        WriteEntry("ER_20261205090000.dat", "A-000", "20261205090000", "マツダ")
        StartEr(dataFolder)
        Dim list As New ER120()
        list.Show()
        Assert.Equal({"A-000", "A-002"}, list.Controls.Find("dgvReport", True).Cast(Of DataGridView).Single().Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)))
        ' Sorting by last update puts the newest first: A-002's timestamp is later than A-000's.
        CType(Ctl(list, "rdoSortLastUpdateYmd"), RadioButton).Checked = True
        Assert.Equal({"A-002", "A-000"}, list.Controls.Find("dgvReport", True).Cast(Of DataGridView).Single().Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(3).Value)))
        ' No to Q101D keeps the list open; the second exit, with no queued answer, closes and
        ' disposes it.
        Answers.Enqueue(DialogResult.No)
        Press(list, "btnExit")
        Assert.True(list.Visible)
        Press(list, "btnExit")
        Assert.True(list.IsDisposed)
        ' Only the two Q101D messages are listed: the messages shown before the second StartEr are
        ' no longer in Shown.
        Assert.Equal({Msg("Q101D"), Msg("Q101D")}, Shown)
    End Sub

    <Fact>
    Public Sub BackWithChangesAsksQ104DAndWritesNothing()
        ' Back with nothing typed closes ER130 without asking.
        WhenShown(Of ER130)(Sub(f) Press(f, "btnBack"))
        Press(er120, "btnInsert")
        WhenShown(Of ER130)(Sub(f) Press(f, "btnBack"))
        ' Opening A-001 for change and going straight back asks nothing either, as the empty Shown
        ' confirms.
        PressCell(Grid(), 8, 0)
        Assert.Empty(Shown)
        Dim stayed As Boolean
        WhenShown(Of ER130)(Sub(f)
                                Input(f, "txtName", "途中")
                                ' No to Q104D keeps the form open with the typed name; the second
                                ' Back, with no queued answer, closes it without writing, so only
                                ' the two seeds remain.
                                Answers.Enqueue(DialogResult.No)
                                Press(f, "btnBack")
                                stayed = f.Visible
                                Press(f, "btnBack")
                            End Sub)
        Press(er120, "btnInsert")

        Assert.True(stayed)
        Assert.Equal({Msg("Q104D"), Msg("Q104D")}, Shown)
        Assert.Equal(2, Directory.GetFiles(dataFolder).Length)
        Assert.Equal({"A-001", "A-002"}, Listed())
    End Sub

    <Fact>
    Public Sub FieldChecksShowTheirMessageKeepTheFieldAndTheWheelbaseSumStopsRegistration()
        Dim kept As New List(Of String)
        ' Types the bad value, records which control holds focus, then types a good value so the
        ' next step starts from a valid form; kept shows that focus stays on each rejected field.
        Dim check As Action(Of Form, String, String, String) = Sub(f, name, bad, good)
                                                                  Input(f, name, bad)
                                                                  kept.Add(If(f.ActiveControl Is Nothing, "", f.ActiveControl.Name))
                                                                  Input(f, name, good)
                                                              End Sub
        Dim state As New List(Of String)
        WhenShown(Of ER130)(Sub(f)
                                ' A tab in the management number gives W112D.
                                check(f, "txtKanriNo", "A" & vbTab & "1", "A-1")
                                ' Full-width letters in 型式 give W104D.
                                check(f, "txtKatashiki", "ＡＢＣ", "ABC")
                                Input(f, "txtShameiCd", "999")
                                ' The car name can be edited only after code 999; a comma in it
                                ' gives W103D.
                                check(f, "txtShamei", "車,名", "車名")
                                ' Displacement allows two decimals, so 1.234 gives W106D with 2.
                                check(f, "txtSohaikiryo", "1.234", "1.23")
                                Input(f, "cmbZenjikusu", "2")
                                Input(f, "cmbKojikusu", "2")
                                Press(f, "btnNext")
                                ' 全長 must be from 0 to 99.999 (W102D), and more than three
                                ' decimals gives W106D with 3.
                                check(f, "txtZencho", "100", "99.5")
                                check(f, "txtZencho", "1.2345", "1.234")
                                ' With two front and two rear axles, the front 1-2, main and rear
                                ' 1-2 parts are entered: 60 + 39.5 + 0.5 = 100, shown as 100.000
                                ' with no message yet.
                                Input(f, "txtWheelbase_F1_2", "60")
                                Input(f, "txtWheelbase", "39.5")
                                Input(f, "txtWheelbase_R1_2", "0.5")
                                state.Add(Ctl(f, "lblWheelbaseCal").Text)
                                Press(f, "btnNext")
                                ' Vehicle weight must be in steps of 10 (W107D with 10), so 1234
                                ' is refused and 1230 accepted.
                                check(f, "txtCarWeightF", "1234", "1230")
                                Press(f, "btnNext")
                                ' Tyre size is upper-cased (155/65r14 becomes 155/65R14); 155*65
                                ' gives W105D, and an empty size is accepted.
                                Input(f, "cmbTireSizeFF", "155/65r14")
                                state.Add(Ctl(f, "cmbTireSizeFF").Text)
                                Input(f, "cmbTireSizeFF", "155*65")
                                Input(f, "cmbTireSizeFF", "")
                                Press(f, "btnNext")
                                ' Input returns True for the rejected text: 46 lines give W114D,
                                ' while 45 lines pass and return False.
                                state.Add(Input(f, "txtJiyuNyuryoku", String.Join(vbLf, Enumerable.Repeat("行", 46))).ToString())
                                state.Add(Input(f, "txtJiyuNyuryoku", String.Join(vbLf, Enumerable.Repeat("行", 45))).ToString())
                                ' Registration checks the wheelbase total: 100.000 exceeds 99.999,
                                ' so W110D is shown, nothing is written and page 2／4 comes back.
                                Press(f, "btnRegistration")
                                state.Add(Ctl(f, "lblPage").Text)
                                ' 59.999 brings the total to 99.999, but Back then only asks
                                ' Q104D; with no queued answer the form closes without saving, so
                                ' two files remain.
                                Input(f, "txtWheelbase_F1_2", "59.999")
                                Press(f, "btnBack")
                            End Sub)
        Press(er120, "btnInsert")

        Assert.Equal({"txtKanriNo", "txtKatashiki", "txtShamei", "txtSohaikiryo", "txtZencho", "txtZencho", "txtCarWeightF"}, kept)
        Assert.Equal({"100.000", "155/65R14", "True", "False", "2／4"}, state)
        Assert.Equal({Msg("W112D", "管理番号"), Msg("W104D", "型式"), Msg("W103D", "車名"), Msg("W106D", "総排気量又は定格出力", "2"),
                      Msg("W102D", "全長", "0", "99.999"), Msg("W106D", "全長", "3"), Msg("W107D", "車両重量：前", "10"),
                      Msg("W105D", "タイヤサイズ：前-前"), Msg("W114D", "自由入力", "45行以内"), Msg("W110D", "ホイールベース（合計）", "99.999"), Msg("Q104D")}, Shown)
        Assert.Equal(2, Directory.GetFiles(dataFolder).Length)
    End Sub

    <Fact>
    Public Sub CsvImportWithErrorsWritesTheLogBesideItAndAFileThatIsNotCsvIsRefused()
        Dim bad As New Dictionary(Of Integer, String)(goodImport)
        ' Each change breaks one check: code 123 is not in the master, 12A is not a valid 車台番号, 全長
        ' 100 is out of range, and the wheelbase parts sum to 100.5.
        bad(1) = "2" : bad(2) = "2" : bad(6) = "123" : bad(9) = "12A" : bad(22) = "100"
        bad(32) = "60" : bad(33) = "39.5" : bad(34) = "1" : bad(35) = "0"
        Dim csv As String = WriteImport("bad.csv", bad)
        ' Same content as the good import but with a .txt name, which is refused with E602D.
        Dim txt As String = WriteImport("plain.txt", goodImport)
        ' An empty csv, which is expected to fail with a log of its own.
        Dim empty As String = Path.Combine(Path.GetDirectoryName(csv), "empty.csv")
        IO.File.WriteAllText(empty, "")
        ' Logs stay in the input folder between runs, since Dispose removes only the data folder;
        ' old ones are deleted so the Single calls below find this run's logs.
        For Each old As String In Directory.GetFiles(Path.GetDirectoryName(csv), "*_*.log")
            IO.File.Delete(old)
        Next
        Dim name As String = Nothing
        WhenShown(Of ER130)(Sub(f)
                                FileToChoose = csv
                                Press(f, "btnCsv")
                                FileToChoose = txt
                                Press(f, "btnCsv")
                                FileToChoose = empty
                                Press(f, "btnCsv")
                                ' None of the three imports filled the screen: the one with errors
                                ' is refused as a whole, so the name stays empty.
                                name = Ctl(f, "txtName").Text
                                Press(f, "btnBack")
                            End Sub)
        Press(er120, "btnInsert")

        Assert.Equal("", name)
        ' The log is written beside the csv and named after its base name plus 14 digits.
        Dim log As String = Directory.GetFiles(Path.GetDirectoryName(csv), "bad_*.log").Single()
        Assert.Matches("bad_\d{14}\.log$", log)
        Dim emptyLog As String = Directory.GetFiles(Path.GetDirectoryName(csv), "empty_*.log").Single()
        Assert.Equal({Msg("E601D", log), Msg("E602D", txt), Msg("E601D", emptyLog)}, Shown)
        ' The empty file's log begins with the W601L text.
        Assert.StartsWith(Msg("W601L", "0"), IO.File.ReadAllText(emptyLog, Encoding.GetEncoding(932)))
        Dim text As String = IO.File.ReadAllText(log, Encoding.GetEncoding(932))
        Assert.StartsWith(Msg("W602L"), text)
        ' Log entries use one-based line numbers: keys 6, 9 and 22 appear as 7, 10 and 23, and the
        ' four wheelbase keys 32 to 35 share one entry, 33,34,35,36, with their sum 100.5.
        For Each part As String In {clsCommon.ErrStrConcat("7", "車名コード", Msg("W604L"), "123"), clsCommon.ErrStrConcat("10", "車台番号", Msg("W116D", "車台番号"), "12A"),
                                    clsCommon.ErrStrConcat("23", "全長", Msg("W102D", "全長", "0", "99.999"), "100"),
                                    clsCommon.ErrStrConcat("33,34,35,36", "ホイールベース：前輪1-2軸間,ホイールベース,ホイールベース：後輪1-2軸間,ホイールベース：後輪2-3軸間",
                                                 Msg("W605L", "ホイールベース（合計）", "ホイールベース：前輪1-2軸間", "ホイールベース", "ホイールベース：後輪1-2軸間", "ホイールベース：後輪2-3軸間", "99.999"), "100.5")}
            Assert.Contains(part, text)
        Next
    End Sub

    <Fact>
    Public Sub ShokkenDakokuBuildsTheGendokiKatashikiInER160()
        Dim state As New List(Of String)
        WhenShown(Of ER130)(Sub(f)
                                Input(f, "txtGendokiKatashiki", "A1")
                                ' Nested handler for the first ER160 opened by btnDakokuGenkata;
                                ' it deletes from the view and exits without OK.
                                WhenShown(Of ER160)(Sub(d)
                                                        Press(d, "btnDel")
                                                        state.Add(Ctl(d, "txtDakokuTaisyouView").Text)
                                                        ' Exit discards the dialog's edits: ER130's field
                                                        ' still reads A1, and the next dialog starts from A1
                                                        ' again.
                                                        Press(d, "btnExit")
                                                    End Sub)
                                Press(f, "btnDakokuGenkata")
                                state.Add(Ctl(f, "txtGendokiKatashiki").Text)
                                WhenShown(Of ER160)(Sub(d)
                                                        state.Add(Ctl(d, "txtDakokuTaisyouView").Text & "/" & Ctl(d, "lblDakoku2").Text)
                                                        ' 1X is refused (Input returns True) while 12 is
                                                        ' accepted; adding it puts 東 on both sides, giving
                                                        ' A1-東12東.
                                                        Input(d, "cmbDakoku", "東")
                                                        state.Add(Input(d, "txtDakokuTaisyouData", "1X").ToString())
                                                        Input(d, "txtDakokuTaisyouData", "12")
                                                        Press(d, "btnAdd")
                                                        ' Adding again with 国 selected leaves the view
                                                        ' unchanged, as the final A1-東12東-B-2 shows.
                                                        Input(d, "cmbDakoku", "国")
                                                        Press(d, "btnAdd")
                                                        ' With no code character chosen, full-width ＡＢ is
                                                        ' refused and B-2 is added bare.
                                                        Input(d, "cmbDakoku", "")
                                                        state.Add(Input(d, "txtDakokuTaisyouData", "ＡＢ").ToString())
                                                        Input(d, "txtDakokuTaisyouData", "B-2")
                                                        Press(d, "btnAdd")
                                                        state.Add(Ctl(d, "txtDakokuTaisyouView").Text)
                                                        ' This 14-letter part is not added; OK then writes
                                                        ' the built string back to ER130.
                                                        Input(d, "txtDakokuTaisyouData", "CDEFGHIJKLMNOP")
                                                        Press(d, "btnAdd")
                                                        Press(d, "btnOK")
                                                    End Sub)
                                Press(f, "btnDakokuGenkata")
                                ' After OK the field holds A1-東12東-B-2 and is disabled.
                                state.Add(Ctl(f, "txtGendokiKatashiki").Text & "/" & Ctl(f, "txtGendokiKatashiki").Enabled.ToString())
                                Press(f, "btnRegistration")
                            End Sub)
        Press(er120, "btnInsert")

        Assert.Equal({"", "A1", "A1/", "True", "True", "A1-東12東-B-2", "A1-東12東-B-2/False"}, state)
        Assert.Equal({Msg("W116D"), Msg("W118D"), Msg("W104D", "原動機の型式"), Msg("W117D"), Msg("Q103D")}, Shown)
        ' The built string is stored in field 24 of the new entry.
        Assert.Equal("A1-東12東-B-2", ReadEntry(NewFile())(24))
    End Sub

End Class
