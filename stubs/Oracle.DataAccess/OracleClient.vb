' Stand-in for Oracle.DataAccess.Client (ODP.NET), which cannot be had here.
' It holds only the members navi_app.common calls and hands every call on to MariaDB
' (Oracle mode) through MySqlConnector. The connection string is a MySqlConnector one.
Imports System.Data
Imports System.Text.RegularExpressions
Imports MySqlConnector

Namespace Oracle.DataAccess.Client

    ''' <summary>Server error, as ODP.NET throws it.</summary>
    Public Class OracleException
        Inherits System.Data.Common.DbException

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public Class OracleConnection
        Implements IDisposable

        Private Const SessionSetup As String =
            "SET NAMES utf8mb4; SET SESSION sql_mode='ORACLE,EMPTY_STRING_IS_NULL,NO_BACKSLASH_ESCAPES,STRICT_ALL_TABLES'"

        Friend ReadOnly Inner As MySqlConnection
        Friend ActiveTransaction As OracleTransaction

        Public Sub New(ByVal connectionString As String)
            Try
                Inner = New MySqlConnection(connectionString)
            Catch ex As ArgumentException
                Throw New OracleException(ex.Message, ex)
            End Try
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Run(Sub()
                    Inner.Open()
                    Using cmd As New MySqlCommand(SessionSetup, Inner)
                        cmd.ExecuteNonQuery()
                    End Using
                End Sub)
        End Sub

        Public Sub Close()
            ActiveTransaction = Nothing
            Inner.Close()
        End Sub

        Public Function BeginTransaction() As OracleTransaction
            Dim tran As MySqlTransaction = Nothing
            Run(Sub() tran = Inner.BeginTransaction())
            ActiveTransaction = New OracleTransaction(Me, tran)
            Return ActiveTransaction
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

        ''' <summary>Runs a call on the server and turns its errors into OracleException.</summary>
        Friend Shared Sub Run(ByVal action As Action)
            Try
                action()
            Catch ex As MySqlException
                Throw New OracleException(ex.Message, ex)
            End Try
        End Sub
    End Class

    Public Class OracleTransaction
        Private ReadOnly m_conn As OracleConnection
        Friend ReadOnly Inner As MySqlTransaction

        Friend Sub New(ByVal conn As OracleConnection, ByVal tran As MySqlTransaction)
            m_conn = conn
            Inner = tran
        End Sub

        Public Sub Commit()
            OracleConnection.Run(AddressOf Inner.Commit)
            m_conn.ActiveTransaction = Nothing
        End Sub

        Public Sub Rollback()
            OracleConnection.Run(AddressOf Inner.Rollback)
            m_conn.ActiveTransaction = Nothing
        End Sub
    End Class

    Public Class OracleCommand
        Implements IDisposable

        ' MERGE INTO t USING DUAL ON (...) WHEN MATCHED THEN UPDATE SET ... WHEN NOT MATCHED THEN INSERT (...) VALUES (...)
        Private Shared ReadOnly MergeDual As New Regex(
            "^\s*MERGE\s+INTO\s+(?<table>\w+)\s+USING\s+DUAL\s+ON\s*\(.*?\)\s+WHEN\s+MATCHED\s+THEN\s+UPDATE\s+SET\s+(?<set>.*?)\s+WHEN\s+NOT\s+MATCHED\s+THEN\s+INSERT\s*(?<cols>\(.*?\))\s*VALUES\s*(?<vals>\(.*\))\s*$",
            RegexOptions.IgnoreCase Or RegexOptions.Singleline)

        Friend ReadOnly Connection As OracleConnection
        Friend ReadOnly Inner As MySqlCommand

        Public Sub New(ByVal sql As String, ByVal conn As OracleConnection)
            Connection = conn
            Inner = New MySqlCommand(Rewrite(sql), conn.Inner)
        End Sub

        ''' <summary>MariaDB has no MERGE: the one-row MERGE ... USING DUAL becomes an upsert on the key.</summary>
        Private Shared Function Rewrite(ByVal sql As String) As String
            Dim m As Match = MergeDual.Match(sql)
            If Not m.Success Then Return sql
            ' The ON condition is dropped. MariaDB's ON DUPLICATE KEY UPDATE updates a row only
            ' when the new row collides with one on a primary or unique key, while Oracle's MERGE
            ' matches rows by the ON condition alone.
            Return "INSERT INTO " & m.Groups("table").Value & " " & m.Groups("cols").Value &
                " VALUES " & m.Groups("vals").Value & " ON DUPLICATE KEY UPDATE " & m.Groups("set").Value
        End Function

        ''' <summary>Commands join the connection's open transaction, as in ODP.NET.</summary>
        Friend Sub Enlist()
            If Connection.ActiveTransaction IsNot Nothing Then
                Inner.Transaction = Connection.ActiveTransaction.Inner
            End If
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Dim count As Integer
            Enlist()
            OracleConnection.Run(Sub() count = Inner.ExecuteNonQuery())
            Return count
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OracleDataAdapter
        Implements IDisposable

        Private ReadOnly m_cmd As OracleCommand

        Public Sub New(ByVal cmd As OracleCommand)
            m_cmd = cmd
        End Sub

        ''' <summary>Fills the DataSet; a closed connection is opened (with the session settings) and closed again.</summary>
        Public Function Fill(ByVal ds As DataSet) As Integer
            Dim conn As OracleConnection = m_cmd.Connection
            Dim opened As Boolean = conn.State <> ConnectionState.Open
            If opened Then conn.Open()
            Try
                Dim count As Integer
                m_cmd.Enlist()
                OracleConnection.Run(Sub()
                                         Using da As New MySqlDataAdapter(m_cmd.Inner)
                                             count = da.Fill(ds)
                                         End Using
                                     End Sub)
                Return count
            Finally
                If opened Then conn.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
