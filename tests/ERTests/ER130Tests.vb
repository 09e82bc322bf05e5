''' <summary>
''' ER120（一覧）から ER130（新規検査等届出書入力）を開いて入力し、登録・届出書出力・csv読込する。
''' 作業フォルダはテストの出力フォルダ、データは ../data。
''' </summary>
Public Class ER130Tests
    Implements IDisposable

    Private ReadOnly dataFolder As String = Path.GetFullPath("../data")
    Private ReadOnly er120 As ER120

    Public Sub New()
        If Directory.Exists(dataFolder) Then Directory.Delete(dataFolder, True)
        StartEr(dataFolder)
        er120 = New ER120()
        er120.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopEr()
        Directory.Delete(dataFolder, True)
    End Sub

    Private Function Grid() As DataGridView
        Return CType(Ctl(er120, "dgvReport"), DataGridView)
    End Function

    <Fact>
    Public Sub NewEntryTypedIntoER130IsRegisteredAsA132FieldFileAndListed()
        Dim state As New List(Of String)
        WhenShown(Of ER130)(Sub(f)
                             state.Add(Ctl(f, "lblShubetsu").Text)
                             Input(f, "txtKanriNo", "T-100")
                             Input(f, "txtName", "山田太郎")
                             Input(f, "txtAddress", "東京都千代田区")
                             Input(f, "txtShameiCd", "1")
                             state.Add(Ctl(f, "txtShamei").Text)
                             Input(f, "txtShadaiNo", "12345")
                             Input(f, "txtKatashiki", "ABC-1")
                             Input(f, "txtShataiKeijoCd", "999")
                             state.Add(Ctl(f, "txtShataiKeijo").Enabled.ToString())
                             Input(f, "txtShataiKeijo", "特注車")
                             Press(f, "btnNext")
                             state.Add(Ctl(f, "lblPage").Text & Ctl(f, "pnlPage2").Visible.ToString())
                             Input(f, "txtZencho", "4.5")
                             Input(f, "txtWheelbase", "2.7")
                             state.Add(Ctl(f, "lblWheelbaseCal").Text)
                             Press(f, "btnRegistration")
                         End Sub)
        Press(er120, "btnInsert")

        Assert.Equal({"括弧書き無し", "トヨタ", "True", "2／4True", "2.700"}, state)
        Assert.Equal({Msg("Q103D")}, Shown)
        Dim file As String = Directory.GetFiles(dataFolder).Single()
        Assert.Matches("ER_\d{14}\.dat$", file)
        Dim items As String() = ReadEntry(file)
        Assert.Equal(132, items.Length)
        Assert.Equal({"T-100", "12345", "トヨタ", "ABC-1", "1", "1", "1"}, {items(0), items(2), items(3), items(4), items(5), items(6), items(7)})
        Assert.Equal({"001", "トヨタ", "999", "特注車", "4.500", "2.700"}, {items(12), items(13), items(21), items(22), items(30), items(41)})
        Assert.Equal("T-100", Grid().Rows(0).Cells(3).Value)
    End Sub

    ''' <summary>取込ファイル（1 行 1 項目、行末カンマ、Shift_JIS）：値のない行は空</summary>
    Private Function WriteImport(name As String, values As Dictionary(Of Integer, String)) As String
        Dim lines(111) As String
        For i As Integer = 0 To 111
            lines(i) = If(values.ContainsKey(i), values(i), "") & ","
        Next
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
                                FileToChoose = csv
                                Press(f, "btnCsv")
                                state.Add(Ctl(f, "txtName").Text & "/" & Ctl(f, "txtShamei").Text & "/" & Ctl(f, "lblShadaiNoCd").Text)
                                Press(f, "btnRegistration")
                            End Sub)
        Press(er120, "btnInsert")

        Assert.Equal({"鈴木商会/日産/東"}, state)
        Assert.Equal({Msg("Q103D")}, Shown)
        Dim items As String() = ReadEntry(Directory.GetFiles(dataFolder).Single())
        Assert.Equal({"東98765東", "日産", "02", "01", "001", "箱型", "4.690", "2.600"}, {items(2), items(3), items(17), items(20), items(21), items(22), items(30), items(41)})
    End Sub

End Class
