' Builds short notice strings from inspection check records and identity-check values, in the form
' "name:position-or-function[label]". GetShinsaMoshiuke reads the records itself with an SQL join.
' GetShokaiShinsaMoshiuke filters a table the caller has already loaded and resolves names and
' codes row by row through ChangeShokuinID and ChangeMCode. Both write one string per record into
' a one-column result table, prepared by setupDataTable, which can replace the caller's table
' through ByRef. The single-value identity methods return one string, or empty when no notice
' applies. The Shokai variants of these drop the name and position part. The class holds no state
' apart from its logger.
Imports System.Reflection
Imports System.Text

''' <summary>
''' 申し受け処理を管理するクラス
''' </summary>
''' <remarks></remarks>
Public Class MoshiukeManager
    ''' <summary>
    ''' Each instance has its own logger, named after this type.
    ''' </summary>
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' The label is appended directly after the position text inside the brackets. For name "A",
    ''' function "F" and position "P" the line is "A:F[P再確認]".
    ''' </summary>
    Private Const cstSHINSA As String = "再確認"
    Private Const cstSHADAI_NO_DOITSU As String = "車台番号同一性未確認"
    Private Const cstGENDOKI_DOITSU As String = "原動機同一性未確認"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' 審査画面用の申し受けリストを取得する
    ''' </summary>
    ''' <param name="typDba">Oracleインスタンス</param>
    ''' <param name="strJimushoCode">事務所コード</param>
    ''' <param name="lngShakenID">車検証ID</param>
    ''' <param name="lngPayCount">再発行回数</param>
    ''' <param name="lngOptionNo">オプション番号</param>
    ''' <param name="dtMoshiukeruList">申し受けリスト</param>
    ''' <remarks></remarks>
    Public Sub GetShinsaMoshiuke(ByRef typDba As DBAccess, _
                                 ByVal strJimushoCode As String, _
                                 ByVal lngShakenID As Long, _
                                 ByVal lngPayCount As Long, _
                                 ByVal lngOptionNo As Long, _
                                 ByRef dtMoshiukeruList As DataTable)

        ' Any error, from the database or from building the rows, is logged and rethrown to the
        ' caller.
        Try
            log4.Info("開始")
            ' パラメータログ
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(strJimushoCode)).Replace("{1}", strJimushoCode))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(lngShakenID)).Replace("{1}", lngShakenID.ToString))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(lngPayCount)).Replace("{1}", lngPayCount.ToString))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(lngOptionNo)).Replace("{1}", lngOptionNo.ToString))

            ' 検査員申し受け用SQL作成
            Dim sqlSb As New System.Text.StringBuilder
            sqlSb.AppendLine("SELECT")
            ' Oracle DECODE treats NULL as matching NULL. When the left join finds no staff row,
            ' or the name is null, the raw ENTRY_SHOKUIN_ID is shown instead of a name.
            sqlSb.AppendLine("  DECODE(")
            sqlSb.AppendLine("    M_SHOKUIN.SHOKUIN_NAME")
            sqlSb.AppendLine("  , NULL")
            sqlSb.AppendLine("  , T_CHECK_SHINSA.ENTRY_SHOKUIN_ID")
            sqlSb.AppendLine("  , M_SHOKUIN.SHOKUIN_NAME")
            sqlSb.AppendLine("  ) AS SHOKUIN_NAME")
            sqlSb.AppendLine("  , A.LIST_TEXT AS ENTRY_FUNCTION")
            sqlSb.AppendLine("  , B.LIST_TEXT AS JUDGE_POSITION")
            sqlSb.AppendLine(" FROM")
            sqlSb.AppendLine("  T_CHECK_SHINSA")
            sqlSb.AppendLine("  LEFT JOIN M_SHOKUIN")
            sqlSb.AppendLine("    ON M_SHOKUIN.SHOKUIN_ID = T_CHECK_SHINSA.ENTRY_SHOKUIN_ID")
            ' Both the function and the position text come from code group 'C010', through two
            ' separate aliases of M_CODE.
            sqlSb.AppendLine("  LEFT JOIN M_CODE A")
            sqlSb.AppendLine("    ON A.LIST_CODE = T_CHECK_SHINSA.ENTRY_FUNCTION")
            sqlSb.AppendLine("    AND A.GROUP_ID = 'C010'")
            sqlSb.AppendLine("  LEFT JOIN M_CODE B")
            sqlSb.AppendLine("    ON B.LIST_CODE = T_CHECK_SHINSA.JUDGE_POSITION")
            sqlSb.AppendLine("    AND B.GROUP_ID = 'C010'")

            ' The office code passes through AddSQuot. The three numeric values are concatenated
            ' as digits.
            sqlSb.AppendLine(" WHERE T_CHECK_SHINSA.JIMUSHO_CODE = " & AddSQuot(strJimushoCode))
            sqlSb.AppendLine("   AND T_CHECK_SHINSA.SHAKEN_ID = " & lngShakenID)
            sqlSb.AppendLine("   AND T_CHECK_SHINSA.PAY_COUNT = " & lngPayCount)
            sqlSb.AppendLine("   AND T_CHECK_SHINSA.OPTION_NO = " & lngOptionNo)
            ' Only rows with IS_YUKO '1' are read. The <> test excludes rows whose CHECK_STATE is
            ' '1', and also rows where it is NULL, because a comparison with NULL is never true.
            sqlSb.AppendLine("   AND T_CHECK_SHINSA.IS_YUKO = '1'")
            sqlSb.AppendLine("   AND T_CHECK_SHINSA.CHECK_STATE <> '1'")

            ' 検査員申し受けデータの取得
            Dim dtShinsa As DataTable = typDba.ExecRTbl(sqlSb.ToString)

            ' 申し受けリストデータセットの初期化
            setupDataTable(dtMoshiukeruList)

            ' The result table is prepared only after the query succeeds, so a query failure
            ' leaves the caller's table untouched. A reusable table keeps its existing rows, and
            ' the new lines are appended.
            For Each dr As DataRow In dtShinsa.Rows
                Dim sbMoshiuke As New System.Text.StringBuilder

                ' DBNull values from the left joins become empty segments through ToString, for
                ' example "A:[再確認]".
                sbMoshiuke.Append(dr.Item("SHOKUIN_NAME").ToString())
                sbMoshiuke.Append(":")
                sbMoshiuke.Append(dr.Item("ENTRY_FUNCTION").ToString())
                sbMoshiuke.Append("[")
                sbMoshiuke.Append(dr.Item("JUDGE_POSITION").ToString())
                sbMoshiuke.Append(cstSHINSA)
                sbMoshiuke.Append("]")

                ' The single value fills column 0, which setupDataTable guarantees exists and
                ' accepts strings. Any further columns get their default values.
                dtMoshiukeruList.Rows.Add(New Object() {sbMoshiuke.ToString()})
            Next

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 照会画面用の申し受けリストを取得する
    ''' </summary>
    ''' <param name="typDba">Oracleインスタンス</param>
    ''' <param name="dtShokaiList">照会リスト</param>
    ''' <param name="lngOptionNo">オプション番号</param>
    ''' <param name="dtMoshiukeruList">申し受けリスト</param>
    ''' <remarks></remarks>
    Public Sub GetShokaiShinsaMoshiuke(ByRef typDba As DBAccess, _
                                       ByVal dtShokaiList As DataTable, _
                                       ByVal lngOptionNo As Long, _
                                       ByRef dtMoshiukeruList As DataTable)

        ' The caller's table must hold OPTION_NO, CHECK_STATE, ENTRY_SHOKUIN_ID, ENTRY_FUNCTION
        ' and JUDGE_POSITION. Otherwise the Select or Item call throws, and the error is logged
        ' and rethrown.
        Try
            log4.Info("開始")
            ' パラメータログ
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(lngOptionNo)).Replace("{1}", lngOptionNo.ToString))

            ' 検査員申し受けデータの取得
            Dim rowsShinsa() As DataRow = dtShokaiList.Select("OPTION_NO = " & AddSQuot(lngOptionNo.ToString) & _
                                                              " AND CHECK_STATE <> 1")

            ' 申し受けリストデータセットの初期化
            setupDataTable(dtMoshiukeruList)

            ' Unlike the SQL path, no IS_YUKO condition is applied. Only the option number and the
            ' check state filter the rows.
            For Each dr As DataRow In rowsShinsa
                Dim sbMoshiukeru As New System.Text.StringBuilder

                ' The output format matches GetShinsaMoshiuke. The name and code texts are
                ' resolved per row by the helpers, each given typDba, instead of by joins.
                sbMoshiukeru.Append(ChangeShokuinID(typDba, dr.Item("ENTRY_SHOKUIN_ID").ToString))
                sbMoshiukeru.Append(":")
                sbMoshiukeru.Append(ChangeMCode(typDba, "C010", dr.Item("ENTRY_FUNCTION").ToString, 0))
                sbMoshiukeru.Append("[")
                sbMoshiukeru.Append(ChangeMCode(typDba, "C010", dr.Item("JUDGE_POSITION").ToString, 0))
                sbMoshiukeru.Append(cstSHINSA)
                sbMoshiukeru.Append("]")

                dtMoshiukeruList.Rows.Add(New Object() {sbMoshiukeru.ToString()})
            Next

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
        End Try

    End Sub

    ''' <summary>
    ''' 車台番号同一性の申し受けを取得する
    ''' </summary>
    ''' <param name="typDba">Oracleインスタンス</param>
    ''' <param name="lngShadaiDoitsu">車台番号同一性</param>
    ''' <param name="strShokuinID">確認職員ID</param>
    ''' <param name="lngPosition">職位</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetShadaiDoitsuMoshiuke(ByRef typDba As DBAccess, _
                                            ByVal lngShadaiDoitsu As Long, _
                                            ByVal strShokuinID As String, _
                                            ByVal lngPosition As Long) As String

        ' The result is a line only for an unconfirmed chassis check; any other value returns an
        ' empty string.
        Dim strMoshiuke As String = String.Empty

        Try
            log4.Info("開始")
            ' パラメータログ
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(lngShadaiDoitsu)).Replace("{1}", lngShadaiDoitsu.ToString))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(strShokuinID)).Replace("{1}", strShokuinID))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(lngPosition)).Replace("{1}", lngPosition.ToString))

            ' Here the position code fills the slot after the colon, and the brackets hold only
            ' the fixed label, for example "A:P[車台番号同一性未確認]".
            If lngShadaiDoitsu = ShadaiDoitsuType.SHADAI_MISHINSA Then
                Dim sbMoshiukeru As New System.Text.StringBuilder
                sbMoshiukeru.Append(ChangeShokuinID(typDba, strShokuinID))
                sbMoshiukeru.Append(":")
                ' The position number is converted to text and looked up in code group 'C010', the
                ' same group used for the check records.
                sbMoshiukeru.Append(ChangeMCode(typDba, "C010", lngPosition.ToString, 0))
                sbMoshiukeru.Append("[")
                sbMoshiukeru.Append(cstSHADAI_NO_DOITSU)
                sbMoshiukeru.Append("]")
                strMoshiuke = sbMoshiukeru.ToString
                Return strMoshiuke
            End If

            strMoshiuke = String.Empty
            Return strMoshiuke

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
            log4.Debug(Replace("戻り値={0}", "{0}", strMoshiuke))
        End Try
    End Function

    ''' <summary>
    ''' 原動機同一性の申し受けを取得する
    ''' </summary>
    ''' <param name="typDba">Oracleインスタンス</param>
    ''' <param name="strGendokiKatashiki">原動機型式</param>
    ''' <param name="lngGendokiDoitsu">原動機同一性</param>
    ''' <param name="strShokuinID">確認職員ID</param>
    ''' <param name="lngPosition">職位</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetGendokiDoitsuMoshiuke(ByRef typDba As DBAccess, _
                                             ByVal strGendokiKatashiki As String, _
                                             ByVal lngGendokiDoitsu As Long, _
                                             ByVal strShokuinID As String, _
                                             ByVal lngPosition As Long) As String

        ' An empty or null engine model string always yields an empty result, whatever the
        ' identity value.
        Dim strMoshiuke As String = String.Empty

        Try
            log4.Info("開始")
            ' パラメータログ
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(strGendokiKatashiki)).Replace("{1}", strGendokiKatashiki))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(lngGendokiDoitsu)).Replace("{1}", lngGendokiDoitsu.ToString))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(strShokuinID)).Replace("{1}", strShokuinID))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(lngPosition)).Replace("{1}", lngPosition.ToString))

            If Not String.IsNullOrEmpty(strGendokiKatashiki) Then
                ' Two identity values produce the notice: not yet checked, and the value named
                ' GENDOKI_HATTEN_TEKKYO.
                If lngGendokiDoitsu = GendokiDoitsuType.GENDOKI_MISHINSA OrElse _
                    lngGendokiDoitsu = GendokiDoitsuType.GENDOKI_HATTEN_TEKKYO Then
                    Dim sbMoshiukeru As New System.Text.StringBuilder
                    sbMoshiukeru.Append(ChangeShokuinID(typDba, strShokuinID))
                    sbMoshiukeru.Append(":")
                    sbMoshiukeru.Append(ChangeMCode(typDba, "C010", lngPosition.ToString, 0))
                    sbMoshiukeru.Append("[")
                    sbMoshiukeru.Append(cstGENDOKI_DOITSU)
                    sbMoshiukeru.Append("]")
                    strMoshiuke = sbMoshiukeru.ToString
                    Return strMoshiuke
                End If
            End If

            strMoshiuke = String.Empty
            Return strMoshiuke

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
            log4.Debug(Replace("戻り値={0}", "{0}", strMoshiuke))
        End Try
    End Function

    ''' <summary>
    ''' 照会画面用の車台番号同一性の申し受けを取得する
    ''' </summary>
    ''' <param name="lngShadaiDoitsu">車台番号同一性</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetShokaiShadaiDoitsuMoshiuke(ByVal lngShadaiDoitsu As Long) As String
        ' This is the display variant without staff or position, so no database access is needed.
        Dim strMoshiuke As String = String.Empty

        Try
            log4.Info("開始")
            ' パラメータログ
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(lngShadaiDoitsu)).Replace("{1}", lngShadaiDoitsu.ToString))

            ' Only SHADAI_MISHINSA produces "[車台番号同一性未確認]"; any other value gives an empty string.
            If lngShadaiDoitsu = ShadaiDoitsuType.SHADAI_MISHINSA Then
                Dim sbMoshiukeru As New System.Text.StringBuilder
                sbMoshiukeru.Append("[")
                sbMoshiukeru.Append(cstSHADAI_NO_DOITSU)
                sbMoshiukeru.Append("]")
                strMoshiuke = sbMoshiukeru.ToString
                Return strMoshiuke
            End If

            strMoshiuke = String.Empty
            Return strMoshiuke

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
            log4.Debug(Replace("戻り値={0}", "{0}", strMoshiuke))
        End Try
    End Function

    ''' <summary>
    ''' 照会画面用の原動機同一性の申し受けを取得する
    ''' </summary>
    ''' <param name="strGendokiKatashiki">原動機型式</param>
    ''' <param name="lngGendokiDoitsu">原動機同一性</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetShokaiGendokiDoitsuMoshiuke(ByVal strGendokiKatashiki As String, _
                                                   ByVal lngGendokiDoitsu As Long) As String

        Dim strMoshiuke As String = String.Empty

        Try
            log4.Info("開始")
            ' パラメータログ
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(strGendokiKatashiki)).Replace("{1}", strGendokiKatashiki))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(lngGendokiDoitsu)).Replace("{1}", lngGendokiDoitsu.ToString))

            If Not String.IsNullOrEmpty(strGendokiKatashiki) Then
                ' The same two values as GetGendokiDoitsuMoshiuke produce "[原動機同一性未確認]", provided
                ' the model string is not empty.
                If lngGendokiDoitsu = GendokiDoitsuType.GENDOKI_MISHINSA OrElse _
                    lngGendokiDoitsu = GendokiDoitsuType.GENDOKI_HATTEN_TEKKYO Then
                    Dim sbMoshiukeru As New System.Text.StringBuilder
                    sbMoshiukeru.Append("[")
                    sbMoshiukeru.Append(cstGENDOKI_DOITSU)
                    sbMoshiukeru.Append("]")
                    strMoshiuke = sbMoshiukeru.ToString
                    Return strMoshiuke
                End If
            End If

            strMoshiuke = String.Empty
            Return strMoshiuke

        Catch ex As DBException
            ' Exceptions here are rethrown without a fatal log entry, unlike the other methods;
            ' only the end log in Finally is written.
            Throw
        Catch ex As Exception
            Throw
        Finally
            log4.Info("終了")
            log4.Debug(Replace("戻り値={0}", "{0}", strMoshiuke))
        End Try
    End Function

    ''' <summary>
    ''' Makes the output table usable for one string column. A table that is Nothing, has
    ''' constraints, or has a first column that cannot take a String (a String or Object column can)
    ''' is replaced by a new table, and the method returns False. A table with no columns gets one
    ''' auto-named column. Existing rows are never cleared. The callers ignore the return value.
    ''' </summary>
    Private Function setupDataTable(ByRef dt As DataTable) As Boolean
        ''戻り値
        Dim blnRet As Boolean = True

        Try
            log4.Info("開始")

            ''動作
            If dt Is Nothing _
                OrElse dt.Constraints.Count > 0 _
                OrElse (dt.Columns.Count > 0 AndAlso Not dt.Columns.Item(0).DataType.IsAssignableFrom(GetType(String))) Then
                ' Because the parameter is ByRef, and both callers also take their table ByRef,
                ' the caller's own variable ends up pointing to the new table. The original object
                ' is left unchanged.
                dt = New DataTable()
                blnRet = False
            End If

            ' This also covers the new table created above, giving it its single column.
            If dt.Columns.Count <= 0 Then
                dt.Columns.Add()
            End If

            Return blnRet
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
            log4.Debug(Replace("戻り値={0}", "{0}", blnRet.ToString))
        End Try
    End Function

End Class
