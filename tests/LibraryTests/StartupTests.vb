''' <summary>InitCheck, ConfigFileManager and MessageFileManager with the library's shipped VenusSetting.xml, message.xml and version.xml.</summary>
Public Class StartupTests

    ''' <summary>
    ''' Reads the shipped setting and creates its ResultData and ImageSave folders, so StartInit's
    ''' folder checks can pass; CreateDirectory leaves an existing folder as it is.
    ''' </summary>
    Private Shared Sub MakeFolders()
        Dim cfg As New ConfigFileManager()
        cfg.ReadConfigFile()
        Directory.CreateDirectory(cfg.ResultData)
        Directory.CreateDirectory(cfg.ImageSave)
    End Sub

    ''' <summary>StartInit under a changed setting: its result and the message of the start-up error box.</summary>
    Private Shared Function StartWith(kind As Long, edit As Func(Of String, String)) As Tuple(Of Long, String)
        Dim result As Long
        Dim text As String = Nothing
        ' WithSetting swaps VenusSetting.xml only while StartInit runs, and AnswerMessage clicks
        ' OK on the FormC903 error box so the call can return; text stays Nothing when no box
        ' appeared, which would fail the tuple comparisons below.
        WithSetting(edit, Sub() text = AnswerMessage(Of FormC903)(Sub() result = New InitCheck().StartInit(kind)))
        Return Tuple.Create(result, text)
    End Function

    <Fact>
    Public Sub StartInitPassesForBothKindsAndShowsEachFailure()
        MakeFolders()
        Dim check As New InitCheck()
        ' With the unchanged setting and both folders in place, kind 1 and kind 2 each return 0.
        Assert.Equal(0L, check.StartInit(1))
        Assert.Equal(0L, check.StartInit(2))
        Dim ng = CLng(CommonConst.Result.NG)
        ' An edit returning Nothing makes WithSetting delete the file, giving E001; kind 1 fills
        ' 保安 into the message and kind 2 fills 計測.
        Assert.Equal(Tuple.Create(ng, Msg("C010-E001", "保安")), StartWith(1, Function(t) Nothing))
        ' Renaming the DB element keeps the file readable but without that element, giving E002.
        Assert.Equal(Tuple.Create(ng, Msg("C010-E002", "計測")), StartWith(2, Function(t) t.Replace("<DB>", "<DBX>").Replace("</DB>", "</DBX>")))
        ' Pointing the connection at a socket that does not exist gives E003.
        Assert.Equal(Tuple.Create(ng, Msg("C010-E003", "保安")), StartWith(1, Function(t) t.Replace("/tmp/navi-db/mysqld.sock", "/tmp/no-such.sock")))
        ' The folder named in the setting becomes one MakeFolders never created, so a missing
        ' ResultData (kind 1) or ImageSave (kind 2) gives E004; the trailing "/<" makes the match
        ' hit only the path's end, just before its closing tag.
        Assert.Equal(Tuple.Create(ng, Msg("C010-E004", "保安")), StartWith(1, Function(t) t.Replace("ResultData/<", "NoResultData/<")))
        Assert.Equal(Tuple.Create(ng, Msg("C010-E004", "計測")), StartWith(2, Function(t) t.Replace("ImageSave/<", "NoImageSave/<")))
        ' The filled-in terminal name lands in the first sentence, which is followed by a CRLF
        ' line break.
        Assert.StartsWith("計測端末の設定ファイルの内容に誤りがあります。" & vbCrLf, Msg("C010-E002", "計測"))
    End Sub

    <Fact>
    Public Sub ConfigReadReturnsCodesAndSavesToTheFileItReads()
        Dim cfg As New ConfigFileManager()
        ' A read that failed a section check leaves nothing to save.
        WithSetting(Function(t) t.Replace(">1000</KensakuJokenSeigenYoryo>", ">150</KensakuJokenSeigenYoryo>"),
                    Sub()
                        Assert.Equal(-3L, cfg.ReadConfigFile())
                        Assert.Equal(-2L, cfg.SaveConfigFile())
                    End Sub)
        ' Renaming the FormC903 form entry to FormC901 makes the read throw ArgumentException
        ' instead of returning a code.
        WithSetting(Function(t) t.Replace("<Form Name=""FormC903"">", "<Form Name=""FormC901"">"),
                    Sub() Assert.Throws(Of ArgumentException)(Sub() cfg.ReadConfigFile()))
        ' A file holding only an unclosed root element gives -2.
        WithSetting(Function(t) "<AppSettings>", Sub() Assert.Equal(-2L, cfg.ReadConfigFile()))
        WithSetting(Function(t) t,
            Sub()
                Assert.Equal(0L, cfg.ReadConfigFile())
                Assert.Equal("btnCancel", cfg.FunctionKeyList("FormC902")(Keys.F2))
                Dim cwd = Environment.CurrentDirectory
                ' With the current directory moved away, the fresh reader below still finds OFF,
                ' so the save went to the library's file and not to a relative path.
                Environment.CurrentDirectory = Path.GetTempPath()
                Try
                    cfg.HoanFlash = "OFF"
                    Assert.Equal(0L, cfg.SaveConfigFile())
                Finally
                    Environment.CurrentDirectory = cwd
                End Try
                Dim again As New ConfigFileManager()
                Assert.Equal(0L, again.ReadConfigFile())
                Assert.Equal("OFF", again.HoanFlash)
            End Sub)
    End Sub

    <Fact>
    Public Sub MessagesReplacePlaceholdersAndLineBreaks()
        Assert.Equal("入力された新パスワードは最低6文字以上で入力してください。", Msg("C711-E004", "6"))
        Assert.Contains(vbCrLf & "システム管理者", Msg("C999-E001"))
        Assert.Equal("", Msg("C000-E000"))
        Dim keisoku = CStr(AsCaller(AddressOf ReadKeisokuMessage))
        ' Rank 3 of K001-E001, then 2 as the row count of the no-argument call.
        Assert.Equal("計測機器と通信できません。/3/2", keisoku)
    End Sub

    Private Shared Sub ReadKeisokuMessage()
        Dim row = MessageFileManager.GetKeisokuMessage("K001-E001").Rows(0)
        AppDomain.CurrentDomain.SetData("out", row("MsgStr").ToString() & "/" & row("Rank").ToString() & "/" &
                                        MessageFileManager.GetKeisokuMessage().Rows.Count)
    End Sub

    <Fact>
    Public Sub VersionIsReadBesideTheLibraryAndTheCaller()
        Dim dba As New DBAccess(TestDb.ConnectionString)
        Assert.Equal(0L, New InitCheck().ConfVersion(dba, 1))
        ' Each version string reads 1.0.0 and each getter returns 0; the same three strings go to
        ' every getter, so the text shows the values left after the last call.
        Assert.Equal("1.0.0/1.0.0/1.0.0|0|0|0", CStr(AsCaller(AddressOf ReadVersions)))
        Dim file = Path.Combine(LibDir, "version.xml")
        Dim original = IO.File.ReadAllText(file)
        Try
            ' A blank version makes ConfVersion for kind 2 return NG and show C020-E002; the
            ' Finally puts version.xml back for later tests.
            IO.File.WriteAllText(file, original.Replace("<Version>1.0.0</Version>", "<Version> </Version>"))
            Dim result As Long
            Dim text = AnswerMessage(Of FormC903)(Sub() result = New InitCheck().ConfVersion(dba, 2))
            Assert.Equal(CLng(CommonConst.Result.NG), result)
            Assert.Equal(Msg("C020-E002", "計測"), text)
        Finally
            IO.File.WriteAllText(file, original)
        End Try
    End Sub

    Private Shared Sub ReadVersions()
        Dim v = "", pg = "", fv = ""
        Dim check As New InitCheck()
        Dim h = check.GetVersion_HT(v, pg, fv)
        Dim k = check.GetVersion_KT(v, pg, fv)
        Dim j = check.GetVersion_JT(v, pg, fv)
        AppDomain.CurrentDomain.SetData("out", v & "/" & pg & "/" & fv & "|" & CLng(h) & "|" & CLng(k) & "|" & CLng(j))
    End Sub
End Class
