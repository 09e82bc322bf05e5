Imports log4net

Public Class TblTShinsaHaita

    ''' <summary>
    ''' Each class gets its own logger named after its declaring type, so log output can be filtered
    ''' per table class.
    ''' </summary>
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' T_SHINSA_HAITAより全件を取得する。
    ''' (自身のコンピュータのレコードを除外する)
    ''' </summary>
    ''' <param name="typDba">(I/ )DBAccessクラスのインスタンス</param>
    ''' <returns>検索結果(SHAKEN_ID)</returns>
    ''' <remarks></remarks>
    Public Function SelectShinsaItemList(ByRef typDba As DBAccess) As DataTable

        Try

            log4.Info("開始")
            ' A missing DBAccess raises ArgumentNullException here, which the Catch below logs as
            ' fatal and rethrows.
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If
            '環境変数からコンピュータ名を取得
            Dim compName As String = System.Environment.MachineName

            Dim strSql As New System.Text.StringBuilder

            strSql.Append(" SELECT")
            strSql.Append("  SHAKEN_ID")
            strSql.Append(" FROM")
            strSql.Append("  T_SHINSA_HAITA")
            ' The always-true condition lets every real filter begin with AND.
            strSql.Append(" WHERE 1 = 1")
            ' COMPUTER_NAME IS NULL is needed because in SQL a NULL compared with <> is not true,
            ' so rows without a computer name would otherwise drop out. With machine name PC01,
            ' rows for PC02 and unnamed rows are returned; rows for PC01 are not.
            strSql.Append("  AND (COMPUTER_NAME IS NULL OR COMPUTER_NAME <> " & Utility.AddSQuot(compName) & ")")

            log4.Info("終了")
            Return typDba.ExecRTbl(strSql.ToString)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function
End Class
