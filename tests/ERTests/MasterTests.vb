''' <summary>
''' コードマスタ（./InitPreEntry.csv）の読込と区分・コード・VALUE1 での引き当て。
''' 小さなマスタファイルに差し替えて読み、終わったら元のファイルを読み直す。
''' </summary>
Public Class MasterTests

    <Fact>
    Public Sub LookupsByKindCodeAndValue1OnASmallMasterFile()
        ' The real master file is located in the working directory, and its exact bytes are kept
        ' so that Finally can restore it.
        Dim masterFile As String = Path.GetFullPath("InitPreEntry.csv")
        Dim original As Byte() = File.ReadAllBytes(masterFile)
        Try
            ' Code 001 of kind 104 appears twice, with display orders 2 and 1. The 002 row has a
            ' display order of "x", and the 003 row has one column too many. The file is written
            ' in code page 932, like the real master.
            File.WriteAllLines(masterFile, {
                "104,2,001,トヨタ,,",
                "104,1,001,日産,,",
                "104,x,002,マツダ,,",
                "104,3,003,ホンダ,,,",
                "105,1,01,国,,",
                "110,1,02,組立,[02],"}, Encoding.GetEncoding(932))
            Assert.True(InitPreEntryMaster.Initialize())

            ' 同じコードは表示順の小さい行、表示順が数値でない行と列数違いの行は読み飛ばし
            Assert.Equal("日産", InitPreEntryMaster.GetValue1("104", "001"))
            ' Code 002 finds nothing, because its only row was skipped for a non-numeric display
            ' order.
            Assert.Equal("", InitPreEntryMaster.GetValue1("104", "002"))
            Assert.Equal("", InitPreEntryMaster.GetValue1("104", "003"))
            Assert.Equal("01", InitPreEntryMaster.GetCdByValue1("105", "国"))
            Assert.Equal("[02]", InitPreEntryMaster.GetValue2("110", "02"))
            ' Both 001 rows are kept in the kind's table, in display order 1 then 2.
            Assert.Equal({"日産", "トヨタ"}, InitPreEntryMaster.GetMasterTable("104").Rows.Cast(Of InitPreEntryMasterDs.InitPreEntryMasterRow).Select(Function(r) r.Value1).ToArray())

            ' マスタにない区分
            Assert.Null(InitPreEntryMaster.GetMasterTable("999"))
            Assert.Equal("", InitPreEntryMaster.GetValue1("999", "001"))
            Assert.Equal("", InitPreEntryMaster.GetCdByValue1("999", "国"))
        Finally
            ' Restoring the bytes and reinitialising lets later tests see the real master again,
            ' whether or not the asserts passed.
            File.WriteAllBytes(masterFile, original)
            InitPreEntryMaster.Initialize()
        End Try
    End Sub

End Class
