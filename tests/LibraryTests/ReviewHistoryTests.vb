''' <summary>HistoryManager, JutenSharyouManager, MoshiukeManager, GaikanShinsaManager and the review tables' helpers on test vehicles.</summary>
Public Class ReviewHistoryTests

    ''' <summary>Vehicle 96001: visual check 1 × then ○; vehicle 96002: ○ only.</summary>
    Private Shared Sub AddReviews()
        ' Clears both vehicles first so reruns start from the same rows. OPTION_H_TSUSAN_COUNT_1
        ' holds the number of rounds (2 and 1). RESULT_GAIKAN1 20 shows as × and 10 as ○, as
        ' asserted below.
        TestDb.Exec("DELETE FROM T_SHAKEN WHERE JIMUSHO_CODE = '001' AND SHAKEN_ID IN (96001, 96002)",
                    "DELETE FROM T_HOAN_SHINSA WHERE JIMUSHO_CODE = '001' AND SHAKEN_ID IN (96001, 96002)",
                    "INSERT INTO T_SHAKEN (JIMUSHO_CODE, SHAKEN_ID, OPTION_H_TSUSAN_COUNT_1) VALUES ('001', 96001, 2)",
                    "INSERT INTO T_SHAKEN (JIMUSHO_CODE, SHAKEN_ID, OPTION_H_TSUSAN_COUNT_1) VALUES ('001', 96002, 1)",
                    "INSERT INTO T_HOAN_SHINSA (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, OPTION_NO, PAY_COUNT, RESULT_GAIKAN1, RESULT_A) VALUES ('001', 96001, 1, 1, 1, 20, 10)",
                    "INSERT INTO T_HOAN_SHINSA (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, OPTION_NO, PAY_COUNT, RESULT_GAIKAN1) VALUES ('001', 96001, 2, 1, 1, 10)",
                    "INSERT INTO T_HOAN_SHINSA (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, OPTION_NO, PAY_COUNT, RESULT_GAIKAN1, RESULT_A) VALUES ('001', 96002, 1, 1, 1, 10, 10)")
    End Sub

    <Fact>
    Public Sub HistoryMergesRoundsAndReportsNonConformityPerVehicle()
        AddReviews()
        Dim dba As New DBAccess(TestDb.ConnectionString)
        Dim m As New HistoryManager()
        ' TsusanCount 9 exceeds the two recorded rounds, yet infoShinsa returns 0 and merges both
        ' rounds of 96001 into "×→○".
        m.JimushoCode = "001" : m.ShakenId = 96001 : m.TsusanCount = 9 : m.OptionNo = 1 : m.PayCount = 1
        Assert.Equal(0L, m.infoShinsa(dba))
        Assert.Equal("×→○", m.ResultShisa.Rows(0)("RESULT_GAIKAN1"))
        ' Is true because round 1 of 96001 has a visual result of 20.
        Assert.True(m.HasHoanFutekigo(dba))
        ' The same manager, turned to a vehicle with no non-conformity.
        m.ShakenId = 96002
        ' Only ShakenId changed, and infoShinsa is not called again. The ResultShisa assertion
        ' below therefore expects one of these two calls to have refilled it for 96002.
        Assert.False(m.HasHoanFutekigo(dba))
        Assert.Equal("", m.getFutekigoFullList(dba))
        Assert.Equal("○", m.ResultShisa.Rows(0)("RESULT_GAIKAN1"))
    End Sub
    <Fact>
    Public Sub WatchListNotesEachRecordWithItsOwnText()
        ' Model JT-1 gets two non-conformity rows: one with only LOCAL_CODE1, and one with
        ' LOCAL_CODE1 NULL and only LOCAL_CODE2. It also gets one recall, and chassis JT-SHADAI
        ' gets one report, so each source adds exactly one line.
        TestDb.Exec("DELETE FROM T_JUTENSHARYO_FUTEKIGO WHERE KATASHIKI = 'JT-1'", "DELETE FROM T_JUTENSHARYO_RECALL WHERE KATASHIKI = 'JT-1'",
                    "DELETE FROM T_JUTENSHARYO_TSUHO WHERE SHADAI_NO = 'JT-SHADAI'",
                    "INSERT INTO T_JUTENSHARYO_FUTEKIGO (KATASHIKI, LOCAL_CODE1) VALUES ('JT-1', '01001001001')",
                    "INSERT INTO T_JUTENSHARYO_FUTEKIGO (KATASHIKI, LOCAL_CODE1, LOCAL_CODE2) VALUES ('JT-1', NULL, '01009009009')",
                    "INSERT INTO T_JUTENSHARYO_RECALL (KATASHIKI, RECALL_NO, TROUBLE_PART, BIKO) VALUES ('JT-1', 'R-100', 'ブレーキ', '要確認')",
                    "INSERT INTO T_JUTENSHARYO_TSUHO (SHADAI_NO, BIKO) VALUES ('JT-SHADAI', '盗難届あり')")
        ' GetJutenMoshiukeru appends to this caller-made table, so it needs one text column
        ' beforehand.
        Dim list As New DataTable()
        list.Columns.Add("申受け文")
        Call New JutenSharyouManager().GetJutenMoshiukeru(New DBAccess(TestDb.ConnectionString), "JT-1", "JT-SHADAI", "001", 96001, 1, list)
        Dim lines = list.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()).ToList()
        ' Expects the recall first, then the two non-conformity rows in order, then the report.
        ' The second non-conformity line starts with an empty slot for its NULL code and does not
        ' repeat the first row's 車台番号打刻不鮮明 text.
        Assert.Equal(4, lines.Count)
        Assert.Contains("R-100", lines(0))
        Assert.Equal("不適合多数[不適合箇所:同一性－車台番号打刻不鮮明－、、]", lines(1))
        Assert.Equal("不適合多数[不適合箇所:、同一性－－、]", lines(2))
        Assert.Contains("盗難届あり", lines(3))
    End Sub

    Private Shared Sub AddInspector()
        ' A staff row with a name only, so that ENTRY_SHOKUIN_ID MS0001 resolves to 検査 MS0001.
        TestDb.Exec("DELETE FROM M_SHOKUIN WHERE SHOKUIN_ID = 'MS0001'", "INSERT INTO M_SHOKUIN (SHOKUIN_ID, SHOKUIN_NAME) VALUES ('MS0001', '検査 MS0001')")
    End Sub

    <Fact>
    Public Sub HandoverLinesListPendingChecks()
        AddInspector()
        ' Two visual-check rows differ only in CHECK_STATE (0 and 1) and position. The
        ' device-check row is entered by PW9999, who has no M_SHOKUIN row.
        TestDb.Exec("DELETE FROM T_CHECK_SHINSA WHERE SHAKEN_ID = 96003", "DELETE FROM T_CHECK_KINSO WHERE SHAKEN_ID = 96003",
                    "INSERT INTO T_CHECK_SHINSA (JIMUSHO_CODE, SHAKEN_ID, PAY_COUNT, OPTION_NO, IS_YUKO, CHECK_STATE, ENTRY_SHOKUIN_ID, ENTRY_FUNCTION, JUDGE_POSITION) VALUES ('001', 96003, 1, 1, '1', '0', 'MS0001', 1, 23)",
                    "INSERT INTO T_CHECK_SHINSA (JIMUSHO_CODE, SHAKEN_ID, PAY_COUNT, OPTION_NO, IS_YUKO, CHECK_STATE, ENTRY_SHOKUIN_ID, ENTRY_FUNCTION, JUDGE_POSITION) VALUES ('001', 96003, 1, 1, '1', '1', 'MS0001', 1, 24)",
                    "INSERT INTO T_CHECK_KINSO (JIMUSHO_CODE, SHAKEN_ID, PAY_COUNT, OPTION_NO, IS_YUKO, CHECK_STATE, ENTRY_SHOKUIN_ID, ENTRY_FUNCTION, MEASURE_VALUE1) VALUES ('001', 96003, 1, 1, '1', '0', 'PW9999', 2, 90)")
        Dim dba As New DBAccess(TestDb.ConnectionString)
        Dim list As New DataTable()
        Dim moshiuke As New MoshiukeManager()
        moshiuke.GetShinsaMoshiuke(dba, "001", 96003, 1, 1, list)
        ' Only the CHECK_STATE 0 row produces a line, with the inspector's name and the position
        ' 23 label.
        Assert.Equal({"検査 MS0001:受付[外観１再確認]"}, list.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
        Dim gaikan As New DataTable()
        Call New GaikanShinsaManager().GetGaikanMoshiukeru(dba, "001", 96003, 1, 1, gaikan)
        Assert.Equal(1, gaikan.Rows.Count)
        ' With no staff row, the raw id PW9999 leads the line.
        Assert.StartsWith("PW9999:計測[", gaikan.Rows(0)(0).ToString())
        Assert.Contains("確認要", gaikan.Rows(0)(0).ToString())
    End Sub

    <Fact>
    Public Sub ShakenIdsComeFromTheSequenceAndResetsClearResults()
        Dim dba As New DBAccess(TestDb.ConnectionString)
        dba.Open()
        Dim first = New TblTShaken().GetIssueID(dba)
        ' Consecutive calls differ by exactly one.
        Assert.Equal(first + 1, New TblTShaken().GetIssueID(dba))
        TestDb.Exec("DELETE FROM T_SHAKEN WHERE JIMUSHO_CODE = '001' AND SHAKEN_ID = 96004", "DELETE FROM T_SHINSA_RESET WHERE SHAKEN_ID = 96004",
                    "INSERT INTO T_SHAKEN (JIMUSHO_CODE, SHAKEN_ID, OPTION_H_RESULT_1, OPTION_K_RESULT_2) VALUES ('001', 96004, '1', '2')",
                    "INSERT INTO T_SHINSA_RESET (SHAKEN_ID, RESET_HOAN, RESET_KEISOKU, PAY_COUNT) VALUES (96004, '0', '0', 1)")
        Dim reset As New ShinsReset()
        ' ShakenRusultClear empties the T_SHAKEN results. UpdateShakenReset with 2 sets
        ' RESET_KEISOKU to 1 and leaves RESET_HOAN at 0.
        reset.ShakenRusultClear(dba, "001", 96004)
        reset.UpdateShakenReset(dba, 96004, 2)
        ' Closed before TestDb.Query, which opens a connection of its own.
        dba.Close()
        ' Joining the ItemArray turns each DBNull into "", so "||" means all three columns are
        ' empty.
        Assert.Equal("||", String.Join("|", TestDb.Query("SELECT OPTION_H_RESULT_1, OPTION_K_RESULT_2, OPTION_K_RESULT_1 FROM T_SHAKEN WHERE SHAKEN_ID = 96004").Rows(0).ItemArray))
        Assert.Equal("0|1", String.Join("|", TestDb.Query("SELECT RESET_HOAN, RESET_KEISOKU FROM T_SHINSA_RESET WHERE SHAKEN_ID = 96004").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub CombosAndLookUpsReadTheCodeMaster()
        AddInspector()
        Dim dba As New DBAccess(TestDb.ConnectionString)
        Dim combo As New ComboBox()
        ' The overload taking a connection string and True adds a leading empty item. The dba
        ' overload below starts directly with the master's first entry, km.
        Utility.SetComboBox(combo, TestDb.ConnectionString, "C003", True)
        Dim rows = DirectCast(combo.DataSource, DataTable).Rows
        Assert.Equal("|新規検査|継続検査|構造等変更検査|予備検査", String.Join("|", rows.Cast(Of DataRow)().Select(Function(r) r("LIST_TEXT").ToString())))
        Utility.SetComboBox(combo, dba, "C006")
        Assert.Equal("km", DirectCast(combo.DataSource, DataTable).Rows(0)(combo.DisplayMember))
        Assert.Equal("不適合車両", Utility.ChangeMCode(dba, "C013", "3"))
        ' The optional fourth argument 1 is passed to the lookup of C009 code "1".
        Assert.Equal("合格", Utility.ChangeMCode(dba, "C009", "1", 1))
        Assert.Equal("検査 MS0001", Utility.ChangeShokuinID(dba, "MS0001"))
        Assert.Equal("5", Utility.GetHanteiLevel(dba, "101"))
        Assert.Equal("9", Utility.GetHanteiLevel(dba, "199"))
    End Sub

    <Fact>
    Public Sub NonConformityTextFollowsTheMeasuredItemOfItsCode()
        ' A single LIST_HANTEI 20 row with code 90102001001 yields one × line with the brake text.
        TestDb.Exec("DELETE FROM T_HOAN_FUTEKIGO WHERE JIMUSHO_CODE = '001' AND SHAKEN_ID = 96005",
                    "INSERT INTO T_HOAN_FUTEKIGO (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, LIST_ID, FUTEKIGO_CODE, LIST_HANTEI) VALUES ('001', 96005, 1, 1, '90102001001', 20)")
        Dim futekigo As New TblTHoanFutekigo With {.Jimusho_code = "001", .Shaken_id = 96005}
        Assert.Equal("×　　 ブレーキ-制動力-不足-", futekigo.SelectFutekigoDispList(New DBAccess(TestDb.ConnectionString)))
    End Sub

    ''' <summary>A state text of another measured item under the same keys must not stand in for the brake's own.</summary>
    <Fact>
    Public Sub ReviewScreenNonConformityTextKeepsToItsItem()
        ' Adds a row with the same keys but another measured item, so the text lookup must still
        ' pick the brake's own entry. Finally removes the row so other tests see the seeded
        ' master.
        TestDb.Exec("DELETE FROM M_FUTEKIGO WHERE TYPE_CODE = 28 AND LIST_LEVEL = 2",
                    "INSERT INTO M_FUTEKIGO (TYPE_CODE, LIST_LEVEL, PARENT_ID, NAIYO_GROUP, LIST_ID, LIST_TEXT) VALUES (28, 2, 102, 90, 1, '他項目')")
        Try
            ' clsHoanHenshu is not public, so it is created through reflection with nonPublic
            ' True, and its private instance method is found with NonPublic binding.
            Dim henshu = Activator.CreateInstance(GetType(DBAccess).Assembly.GetType("navi_app.common.clsHoanHenshu"), True)
            Assert.Equal("ブレーキ－制動力－不足－", henshu.GetType().GetMethod("getFutekigoText", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                         Invoke(henshu, {New DBAccess(TestDb.ConnectionString), "90102001001"}))
        Finally
            TestDb.Exec("DELETE FROM M_FUTEKIGO WHERE TYPE_CODE = 28 AND LIST_LEVEL = 2")
        End Try
    End Sub

    ''' <summary>The course's review order follows the office's latest weather change only.</summary>
    <Fact>
    Public Sub CourseOrderTakesTheLatestWeatherChange()
        ' Two weather changes: HENKO_ID 1 with WEATER 2, and HENKO_ID 2 with WEATER 1. The
        ' expected WEATER 1 comes from the higher HENKO_ID.
        TestDb.Exec("DELETE FROM T_HOAN_MAINTE WHERE JIMUSHO_CODE = '001'",
                    "INSERT INTO T_HOAN_MAINTE (JIMUSHO_CODE, HENKO_ID, WEATER) VALUES ('001', 1, 2), ('001', 2, 1)")
        Try
            Dim henshu = Activator.CreateInstance(GetType(DBAccess).Assembly.GetType("navi_app.common.clsHoanHenshu"), True)
            ' The last element receives the ByRef DataRow; reflection writes it back into args
            ' after Invoke.
            Dim args As Object() = {New DBAccess(TestDb.ConnectionString), "001", "1", Nothing}
            Assert.True(CBool(henshu.GetType().GetMethod("getCourseShinsajyunInfo", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(henshu, args)))
            Assert.Equal("1", DirectCast(args(3), DataRow)("WEATER").ToString())
        Finally
            TestDb.Exec("DELETE FROM T_HOAN_MAINTE WHERE JIMUSHO_CODE = '001'")
        End Try
    End Sub

    <Fact>
    Public Sub ExhaustNonConformityIsLabelledAsExhaust()
        ' RESULT_DSPM 20 marks the PM/DS measurement as non-conforming for round 1.
        TestDb.Exec("DELETE FROM T_SHAKEN WHERE JIMUSHO_CODE = '001' AND SHAKEN_ID = 96006",
                    "DELETE FROM T_HOAN_SHINSA WHERE JIMUSHO_CODE = '001' AND SHAKEN_ID = 96006",
                    "DELETE FROM T_HOAN_SOKUTEI_DSPM WHERE JIMUSHO_CODE = '001' AND SHAKEN_ID = 96006",
                    "INSERT INTO T_SHAKEN (JIMUSHO_CODE, SHAKEN_ID, OPTION_H_TSUSAN_COUNT_1) VALUES ('001', 96006, 1)",
                    "INSERT INTO T_HOAN_SHINSA (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, OPTION_NO, PAY_COUNT, RESULT_H, RESULT_DSPM) VALUES ('001', 96006, 1, 1, 1, 10, 20)",
                    "INSERT INTO T_HOAN_SOKUTEI_DSPM (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, YUKO_FLAG, SHOKUIN_ID, OP_TYPE) VALUES ('001', 96006, 1, 1, 'MS0001', 0)")
        Dim m As New HistoryManager()
        m.JimushoCode = "001" : m.ShakenId = 96006 : m.TsusanCount = 1 : m.OptionNo = 1 : m.PayCount = 1
        Assert.Equal(0L, m.infoShinsa(New DBAccess(TestDb.ConnectionString)))
        ' Single also asserts that exactly one FutekigoBatsu row has JUDGE_POSITION 27.
        Dim row = m.FutekigoBatsu.Select("JUDGE_POSITION = 27").Single()
        Assert.Equal("排出ガス(PM/DS)-不適合", row("LIST_TEXT"))
    End Sub
End Class
