''' <summary>The local MariaDB that .ci/db starts, and small helpers for test rows.</summary>
Public Module TestDb
    Public ReadOnly ConnectionString As String =
        If(Environment.GetEnvironmentVariable("NAVI_DB"),
           "Server=/tmp/navi-db/mysqld.sock;Protocol=Unix;Database=navi;User ID=navi;Password=navi;CharSet=utf8mb4")

    ''' <summary>Runs statements on a connection of their own (outside the code under test).</summary>
    Public Sub Exec(ParamArray sqls As String())
        Dim dba As New DBAccess(ConnectionString)
        dba.Open()
        Try
            For Each statement In sqls
                dba.ExecCUD(statement)
            Next
        Finally
            dba.Close()
        End Try
    End Sub

    Public Function Query(statement As String) As DataTable
        Return New DBAccess(ConnectionString).ExecRTbl(statement)
    End Function
End Module
