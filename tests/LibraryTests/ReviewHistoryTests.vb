''' <summary>HistoryManager, JutenSharyouManager, MoshiukeManager, GaikanShinsaManager and the review tables' helpers on test vehicles.</summary>
Public Class ReviewHistoryTests

    ''' <summary>Vehicle 96001: visual check 1 × then ○; vehicle 96002: ○ only.</summary>
    Private Shared Sub AddReviews()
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
        m.JimushoCode = "001" : m.ShakenId = 96001 : m.TsusanCount = 9 : m.OptionNo = 1 : m.PayCount = 1
        Assert.Equal(0L, m.infoShinsa(dba))
        Assert.Equal("×→○", m.ResultShisa.Rows(0)("RESULT_GAIKAN1"))
        Assert.True(m.HasHoanFutekigo(dba))
        ' The same manager, turned to a vehicle with no non-conformity.
        m.ShakenId = 96002
        Assert.False(m.HasHoanFutekigo(dba))
        Assert.Equal("", m.getFutekigoFullList(dba))
        Assert.Equal("○", m.ResultShisa.Rows(0)("RESULT_GAIKAN1"))
    End Sub
    <Fact>
    Public Sub WatchListNotesEachRecordWithItsOwnText()
        TestDb.Exec("DELETE FROM T_JUTENSHARYO_FUTEKIGO WHERE KATASHIKI = 'JT-1'", "DELETE FROM T_JUTENSHARYO_RECALL WHERE KATASHIKI = 'JT-1'",
                    "DELETE FROM T_JUTENSHARYO_TSUHO WHERE SHADAI_NO = 'JT-SHADAI'",
                    "INSERT INTO T_JUTENSHARYO_FUTEKIGO (KATASHIKI, LOCAL_CODE1) VALUES ('JT-1', '01001001001')",
                    "INSERT INTO T_JUTENSHARYO_FUTEKIGO (KATASHIKI, LOCAL_CODE1, LOCAL_CODE2) VALUES ('JT-1', NULL, '01009009009')",
                    "INSERT INTO T_JUTENSHARYO_RECALL (KATASHIKI, RECALL_NO, TROUBLE_PART, BIKO) VALUES ('JT-1', 'R-100', 'ブレーキ', '要確認')",
                    "INSERT INTO T_JUTENSHARYO_TSUHO (SHADAI_NO, BIKO) VALUES ('JT-SHADAI', '盗難届あり')")
        Dim list As New DataTable()
        list.Columns.Add("申受け文")
        Call New JutenSharyouManager().GetJutenMoshiukeru(New DBAccess(TestDb.ConnectionString), "JT-1", "JT-SHADAI", "001", 96001, 1, list)
        Dim lines = list.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()).ToList()
        Assert.Equal(4, lines.Count)
        Assert.Contains("R-100", lines(0))
        Assert.Equal("不適合多数[不適合箇所:同一性－車台番号打刻不鮮明－、、]", lines(1))
        Assert.Equal("不適合多数[不適合箇所:、同一性－－、]", lines(2))
        Assert.Contains("盗難届あり", lines(3))
    End Sub
End Class
