''' <summary>DBAccess reaching MariaDB through the Oracle client stand-in, with Oracle's results.</summary>
Public Class DBAccessTests

    <Fact>
    Public Sub OracleFunctionsGiveOraclesResults()
        ' Each column tests an Oracle rule: DECODE treats NULL as matching NULL, the empty string
        ' counts as NULL so NVL falls back to 'e', concatenation skips NULL, and the date survives
        ' a round trip through TO_DATE and TO_CHAR.
        Dim dt = TestDb.Query("SELECT DECODE(NULL, NULL, 'n', 'x') AS D, NVL('', 'e') AS N, 'a' || NULL || 'b' AS C, " &
                              "TO_CHAR(TO_DATE('2026/12/15 10:20:30', 'YYYY/MM/DD HH24:MI:SS'), 'YYYY/MM/DD HH24:MI:SS') AS T FROM DUAL")
        Assert.Equal("n", dt.Rows(0)("D"))
        Assert.Equal("e", dt.Rows(0)("N"))
        Assert.Equal("ab", dt.Rows(0)("C"))
        Assert.Equal("2026/12/15 10:20:30", dt.Rows(0)("T"))
    End Sub

    <Fact>
    Public Sub UpdateCountsRowsAndTransactionsCommitOrRollBack()
        ' Fixed IDs are deleted and re-seeded, so the test can run again on the same database.
        TestDb.Exec("DELETE FROM T_SHINSA_RESET WHERE SHAKEN_ID IN (90001, 90002)",
                    "INSERT INTO T_SHINSA_RESET (SHAKEN_ID, RESET_HOAN, PAY_COUNT) VALUES (90001, '0', 1)",
                    "INSERT INTO T_SHINSA_RESET (SHAKEN_ID, RESET_HOAN, PAY_COUNT) VALUES (90002, '0', 1)")
        Dim dba As New DBAccess(TestDb.ConnectionString)
        dba.Open()
        dba.BeginTransaction()
        ' An UPDATE that leaves the value as it was still counts its row, as Oracle does.
        Assert.Equal(2L, dba.ExecCUD("UPDATE T_SHINSA_RESET SET RESET_HOAN = '0' WHERE SHAKEN_ID IN (90001, 90002)"))
        ' The first transaction commits 90001's change. The second changes 90002 and is rolled
        ' back, so reading back gives "1" and "0".
        dba.ExecCUD("UPDATE T_SHINSA_RESET SET RESET_HOAN = '1' WHERE SHAKEN_ID = 90001")
        dba.Commit()
        dba.BeginTransaction()
        dba.ExecCUD("UPDATE T_SHINSA_RESET SET RESET_HOAN = '1' WHERE SHAKEN_ID = 90002")
        dba.Rollback()
        dba.Close()
        Dim dt = TestDb.Query("SELECT SHAKEN_ID, RESET_HOAN FROM T_SHINSA_RESET WHERE SHAKEN_ID IN (90001, 90002) ORDER BY SHAKEN_ID")
        Assert.Equal("1", dt.Rows(0)("RESET_HOAN"))
        Assert.Equal("0", dt.Rows(1)("RESET_HOAN"))
    End Sub

    <Fact>
    Public Sub ServerErrorArrivesAsDBException()
        Dim dba As New DBAccess(TestDb.ConnectionString)
        dba.Open()
        ' ExecCUD raises server errors as DBException, keeping the client's OracleException as the
        ' inner exception.
        Dim ex = Assert.Throws(Of DBException)(Sub() dba.ExecCUD("UPDATE NO_SUCH_TABLE SET A = 1"))
        Assert.IsType(Of Oracle.DataAccess.Client.OracleException)(ex.InnerException)
        dba.Close()
    End Sub

    <Fact>
    Public Sub GenShinsaResetInsertsThenUpdatesOneRow()
        ' Deleting the row first makes the first GenShinsaReset call insert and the second one
        ' update.
        TestDb.Exec("DELETE FROM T_SHINSA_RESET WHERE SHAKEN_ID = 90010")
        Dim reset As New ShinsReset()
        Dim dba As New DBAccess(TestDb.ConnectionString)
        dba.Open()
        reset.GenShinsaReset(dba, 90010, 1, 2)
        ' SelectShinsaReset finds one row after each call, so the second call updated the row
        ' rather than adding one. Arguments (1, 2) read back as HoanFlag 1 and KeisokuFlag 0; (0,
        ' 3) reads back as 0, 1 and PayCount 3.
        Assert.Equal(1, reset.SelectShinsaReset(dba, 90010))
        Assert.Equal(1, reset.HoanFlag)
        Assert.Equal(0, reset.KeisokuFlag)
        reset.GenShinsaReset(dba, 90010, 0, 3)
        Assert.Equal(1, reset.SelectShinsaReset(dba, 90010))
        Assert.Equal(0, reset.HoanFlag)
        Assert.Equal(1, reset.KeisokuFlag)
        Assert.Equal(3, reset.PayCount)
        dba.Close()
    End Sub
End Class
