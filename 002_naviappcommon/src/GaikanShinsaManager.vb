' Builds a flat list of text lines, one per matching appearance-check entry across eight check
' categories, and appends them to a DataTable the caller passes ByRef. Each public method comes in
' two overloads: one reads each T_CHECK_* table from the database by building SQL text and running
' it through DBAccess.ExecRTbl, the other filters rows already loaded into a DataSet and turns IDs
' into text through Utility lookups. Each GetGaikanMoshiukeru overload calls its eight per-check
' methods in a fixed order, and all of them write into the same table. Every per-check method
' first runs setupDataTable, which creates or replaces the table only when it cannot take the
' lines, so lines pile up across the eight calls. Every line has the form name:function[label].
Option Strict On
Option Explicit On

Imports System.Text
Imports log4net
Imports Oracle.DataAccess.Client

''' <summary>
''' Holds no state besides the logger, so one instance can serve any number of calls; the public
''' methods return nothing, and their results leave only through the ByRef DataTable argument.
''' </summary>
Public Class GaikanShinsaManager

#Region "フィールド"

    '共通ロガー
    Private ReadOnly log4 As log4net.ILog = _
        log4net.LogManager.GetLogger( _
            System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
#End Region

#Region " 定数 "

    ''' <summary>
    ''' Each label below is written inside square brackets at the end of a list line and tells which
    ''' of the eight checks produced it; both overloads of a check use the same constant, so a line
    ''' reads the same whichever source built it.
    ''' </summary>
    Private Const cstKASHIKOSEN As String = "可視光線透過率確認要"
    ''' <summary>
    ''' Label for lines built from T_CHECK_KAITENTOSHUTSU, or from the CHECK_KAITENTOSHUTSU table of
    ''' the DataSet.
    ''' </summary>
    Private Const cstKAITENTOSHUTSU As String = "回転部分突出確認要"
    ''' <summary>
    ''' Label for lines built from T_CHECK_KINSO, or from the CHECK_KINSO table of the DataSet.
    ''' </summary>
    Private Const cstKINSO As String = "近接排気騒音確認要"
    ''' <summary>
    ''' Label for lines built from T_CHECK_SAITEICHIJOKO, or from the CHECK_SAITEICHIJOKO table of
    ''' the DataSet.
    ''' </summary>
    Private Const cstSAITEICHIJOKO As String = "最低地上高確認要"
    ''' <summary>
    ''' Label for lines built from T_CHECK_SHIKIDOKEI, or from the CHECK_SHIKIDOKEI table of the
    ''' DataSet.
    ''' </summary>
    Private Const cstSHIKIDOKEI As String = "色度計確認要"
    ''' <summary>
    ''' Label for lines built from T_CHECK_JWL_MARK, or from the CHECK_JWL_MARK table of the
    ''' DataSet.
    ''' </summary>
    Private Const cstJWL_MARK As String = "JWLマーク確認要"
    ''' <summary>
    ''' Label for lines built from T_CHECK_CLIPNUT, or from the CHECK_CLIPNUT table of the DataSet.
    ''' </summary>
    Private Const cstCLIPNUT As String = "クリップナット確認要"
    ''' <summary>
    ''' Label for lines built from T_CHECK_DIMENSION_WEIGHT, or from the CHECK_DIMENSION_WEIGHT
    ''' table of the DataSet.
    ''' </summary>
    Private Const cstDIMENSION_WEIGHT As String = "寸法重量等調査確認要"

#End Region


#Region " 外観検査1　メソッド "

    ''' <summary>
    ''' Runs the eight database-backed checks, one after another, for the key made of
    ''' strJimushoCode, lngShakenID, lngPayCount and lngOptionNo, and gathers their lines in
    ''' dtMoshiukeruList. Because each step appends, the output is grouped by check in call order:
    ''' every 可視光線透過率 line comes first and every 寸法重量等調査 line last. Passing Nothing for
    ''' dtMoshiukeruList works, because the first per-check call creates the table and the ByRef
    ''' chain hands it back here and on to the caller.
    ''' </summary>
    Public Sub GetGaikanMoshiukeru( _
            ByRef typDba As DBAccess, _
            ByVal strJimushoCode As String, _
            ByVal lngShakenID As Long, _
            ByVal lngPayCount As Long, _
            ByVal lngOptionNo As Long, _
            ByRef dtMoshiukeruList As DataTable _
    )

        ' An exception in any check stops the checks after it; lines appended by the earlier
        ' checks stay in dtMoshiukeruList, so a caller that catches the exception is left holding
        ' a partial list.
        Try

            ' 開始 and 終了 bracket every method in the log; 終了 is written from Finally, so it appears
            ' on success and on failure alike.
            log4.Info("開始")

            ' The fourth argument of Replace is the start position, and 1 keeps the whole
            ' template; each placeholder appears once, so lngShakenID 1024 would be logged as
            ' パラメータ lngShakenID=1024.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode", 1) _
                                       , "{1}", strJimushoCode, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngShakenID", 1) _
                                       , "{1}", lngShakenID.ToString, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPayCount", 1) _
                           , "{1}", lngPayCount.ToString(), 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            '可視光線透過率
            GetKashikosen( _
                typDba _
                , strJimushoCode _
                , lngShakenID _
                , lngPayCount _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            '回転部分突出
            GetKaitentoshutu( _
                typDba _
                , strJimushoCode _
                , lngShakenID _
                , lngPayCount _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            '近接排気騒音
            GetKinso( _
                typDba _
                , strJimushoCode _
                , lngShakenID _
                , lngPayCount _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            '最低地上高
            GetSaiteichijoko( _
                typDba _
                , strJimushoCode _
                , lngShakenID _
                , lngPayCount _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            '色度計
            GetShikidokei( _
                typDba _
                , strJimushoCode _
                , lngShakenID _
                , lngPayCount _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            'JWLマーク
            GetJwlMark( _
                typDba _
                , strJimushoCode _
                , lngShakenID _
                , lngPayCount _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            'クリップナット
            GetClipnut( _
                typDba _
                , strJimushoCode _
                , lngShakenID _
                , lngPayCount _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            '寸法重量等調査
            GetDimensionWeight( _
                typDba _
                , strJimushoCode _
                , lngShakenID _
                , lngPayCount _
                , lngOptionNo _
                , dtMoshiukeruList _
                )


        Catch ex As DBException
            ' DBException is caught ahead of the general handler, but both branches do the same
            ' thing: log at Fatal and rethrow with a bare Throw, which keeps the original stack
            ' trace for the caller.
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
    ''' Lists the T_CHECK_KASHIKOSEN entries for one key, straight from the database. A row is taken
    ''' when all four key columns match, IS_YUKO is '1' and CHECK_STATE is anything other than '1';
    ''' a row whose CHECK_STATE is NULL makes the &lt;&gt; test unknown in SQL, so it is left out as
    ''' well.
    ''' </summary>
    Public Sub GetKashikosen( _
        ByRef typDba As DBAccess _
        , ByVal strJimushoCode As String _
        , ByVal lngShakenID As Long _
        , ByVal lngPayCount As Long _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        ' A failure while running the query or adding a row is logged and rethrown; lines added
        ' before the failure stay in dtMoshiukeruList.
        Try
            Dim sb As New StringBuilder

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode", 1) _
                   , "{1}", strJimushoCode, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngShakenID", 1) _
                       , "{1}", lngShakenID.ToString, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPayCount", 1) _
                           , "{1}", lngPayCount.ToString(), 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            ' DECODE compares SHOKUIN_NAME with NULL, and Oracle's DECODE treats two NULLs as
            ' equal, so when the LEFT JOIN finds no M_SHOKUIN row, or the name there is NULL, the
            ' raw ENTRY_SHOKUIN_ID is shown in its place. For example, ENTRY_SHOKUIN_ID 57 with no
            ' matching M_SHOKUIN row yields 57 as SHOKUIN_NAME.
            sb.AppendLine("SELECT")
            sb.AppendLine("  DECODE(")
            sb.AppendLine("    M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  , NULL")
            sb.AppendLine("  , T_CHECK_KASHIKOSEN.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  , M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  ) AS SHOKUIN_NAME")
            sb.AppendLine("  , M_CODE.LIST_TEXT AS ENTRY_FUNCTION")
            sb.AppendLine(" FROM")
            sb.AppendLine("  T_CHECK_KASHIKOSEN")
            sb.AppendLine("  LEFT JOIN M_SHOKUIN")
            sb.AppendLine("    ON M_SHOKUIN.SHOKUIN_ID = T_CHECK_KASHIKOSEN.ENTRY_SHOKUIN_ID")
            ' GROUP_ID 'C010' sits in the ON clause rather than in WHERE, so an entry whose
            ' ENTRY_FUNCTION has no code in that group still shows up, just with ENTRY_FUNCTION
            ' NULL; moving the condition into WHERE would drop such entries.
            sb.AppendLine("  LEFT JOIN M_CODE")
            sb.AppendLine("    ON M_CODE.LIST_CODE = T_CHECK_KASHIKOSEN.ENTRY_FUNCTION")
            sb.AppendLine("    AND M_CODE.GROUP_ID = 'C010'")
            ' The key values are spliced into the SQL text. strJimushoCode goes through
            ' Utility.AddSQuot, and the three Long values are written out as decimal digits, so
            ' lngShakenID 1024 gives SHAKEN_ID = 1024.
            sb.AppendLine(" WHERE T_CHECK_KASHIKOSEN.JIMUSHO_CODE = " & Utility.AddSQuot(strJimushoCode))
            sb.AppendLine("   AND T_CHECK_KASHIKOSEN.SHAKEN_ID = " & lngShakenID)
            sb.AppendLine("   AND T_CHECK_KASHIKOSEN.PAY_COUNT = " & lngPayCount)
            sb.AppendLine("   AND T_CHECK_KASHIKOSEN.OPTION_NO = " & lngOptionNo)
            ' IS_YUKO and CHECK_STATE are compared with the character literal '1'. All eight
            ' queries use this same pair of conditions, so a change here needs to be made in the
            ' other seven too if the checks are to stay consistent.
            sb.AppendLine("   AND T_CHECK_KASHIKOSEN.IS_YUKO = '1'")
            sb.AppendLine("   AND T_CHECK_KASHIKOSEN.CHECK_STATE <> '1'")

            ' ExecRTbl returns the whole result set as a DataTable. The query has no ORDER BY, so
            ' the lines within this check come in whatever order the database returns them.
            Dim dt As DataTable = _
                typDba.ExecRTbl(sb.ToString())

            ' setupDataTable has to run before the loop. On the first check it creates the list
            ' table if the caller passed Nothing; on later checks it keeps the table already
            ' filled, so their lines are added to it.
            Call setupDataTable(dtMoshiukeruList)
            ' An empty result adds nothing, but the table is still left prepared with its text
            ' column.
            For Each dr As DataRow In dt.Rows
                Dim sbWork As New StringBuilder

                ' A NULL column arrives as DBNull, whose ToString is an empty string. An entry
                ' with no code text in group 'C010' therefore reads 57:[可視光線透過率].
                sbWork.Append(dr.Item("SHOKUIN_NAME").ToString())
                sbWork.Append(":")
                sbWork.Append(dr.Item("ENTRY_FUNCTION").ToString())
                sbWork.Append("[")
                sbWork.Append(cstKASHIKOSEN)
                sbWork.Append("]")
                ' The single value fills the first column; any further columns in a table the
                ' caller supplied get their default values.
                dtMoshiukeruList.Rows.Add(New Object() {sbWork.ToString()})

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
    ''' Same query shape and line format as the database-backed GetKashikosen, but reading
    ''' T_CHECK_KAITENTOSHUTSU and tagging lines with cstKAITENTOSHUTSU; a change to one of these
    ''' eight methods usually has to be repeated in the others to keep the output uniform.
    ''' </summary>
    Public Sub GetKaitentoshutu( _
        ByRef typDba As DBAccess _
        , ByVal strJimushoCode As String _
        , ByVal lngShakenID As Long _
        , ByVal lngPayCount As Long _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim sb As New StringBuilder

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode", 1) _
                   , "{1}", strJimushoCode, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngShakenID", 1) _
                       , "{1}", lngShakenID.ToString, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPayCount", 1) _
                           , "{1}", lngPayCount.ToString(), 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            sb.AppendLine("SELECT")
            sb.AppendLine("  DECODE(")
            sb.AppendLine("    M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  , NULL")
            ' The DECODE fallback works as in GetKashikosen: with no M_SHOKUIN name, this table's
            ' ENTRY_SHOKUIN_ID is shown instead.
            sb.AppendLine("  , T_CHECK_KAITENTOSHUTSU.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  , M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  ) AS SHOKUIN_NAME")
            sb.AppendLine("  , M_CODE.LIST_TEXT AS ENTRY_FUNCTION")
            sb.AppendLine(" FROM")
            ' Only the table name differs from the other seven queries. Every column reference in
            ' the SELECT, ON and WHERE parts names it too, so a rename has to reach all of them or
            ' Oracle rejects the statement.
            sb.AppendLine("  T_CHECK_KAITENTOSHUTSU")
            sb.AppendLine("  LEFT JOIN M_SHOKUIN")
            sb.AppendLine("    ON M_SHOKUIN.SHOKUIN_ID = T_CHECK_KAITENTOSHUTSU.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  LEFT JOIN M_CODE")
            sb.AppendLine("    ON M_CODE.LIST_CODE = T_CHECK_KAITENTOSHUTSU.ENTRY_FUNCTION")
            sb.AppendLine("    AND M_CODE.GROUP_ID = 'C010'")
            sb.AppendLine(" WHERE T_CHECK_KAITENTOSHUTSU.JIMUSHO_CODE = " & Utility.AddSQuot(strJimushoCode))
            sb.AppendLine("   AND T_CHECK_KAITENTOSHUTSU.SHAKEN_ID = " & lngShakenID)
            sb.AppendLine("   AND T_CHECK_KAITENTOSHUTSU.PAY_COUNT = " & lngPayCount)
            sb.AppendLine("   AND T_CHECK_KAITENTOSHUTSU.OPTION_NO = " & lngOptionNo)
            sb.AppendLine("   AND T_CHECK_KAITENTOSHUTSU.IS_YUKO = '1'")
            sb.AppendLine("   AND T_CHECK_KAITENTOSHUTSU.CHECK_STATE <> '1'")

            Dim dt As DataTable = _
                typDba.ExecRTbl(sb.ToString())

            ' Called second in the sequence, so this normally finds the table the 可視光線透過率 check
            ' created or kept, and appends to it.
            Call setupDataTable(dtMoshiukeruList)
            For Each dr As DataRow In dt.Rows
                Dim sbWork As New StringBuilder

                sbWork.Append(dr.Item("SHOKUIN_NAME").ToString())
                sbWork.Append(":")
                sbWork.Append(dr.Item("ENTRY_FUNCTION").ToString())
                sbWork.Append("[")
                ' cstKAITENTOSHUTSU is what tells these lines apart from those of the other checks
                ' in the shared list.
                sbWork.Append(cstKAITENTOSHUTSU)
                sbWork.Append("]")
                dtMoshiukeruList.Rows.Add(New Object() {sbWork.ToString()})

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
    ''' Lists T_CHECK_KINSO entries for one key, tagged with cstKINSO. Like every per-check method
    ''' it is public and can also be called on its own; setupDataTable makes that work whether or
    ''' not the list table exists yet.
    ''' </summary>
    Public Sub GetKinso( _
        ByRef typDba As DBAccess _
        , ByVal strJimushoCode As String _
        , ByVal lngShakenID As Long _
        , ByVal lngPayCount As Long _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim sb As New StringBuilder

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode", 1) _
                   , "{1}", strJimushoCode, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngShakenID", 1) _
                       , "{1}", lngShakenID.ToString, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPayCount", 1) _
                           , "{1}", lngPayCount.ToString(), 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            sb.AppendLine("SELECT")
            sb.AppendLine("  DECODE(")
            sb.AppendLine("    M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  , NULL")
            sb.AppendLine("  , T_CHECK_KINSO.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  , M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  ) AS SHOKUIN_NAME")
            sb.AppendLine("  , M_CODE.LIST_TEXT AS ENTRY_FUNCTION")
            sb.AppendLine(" FROM")
            sb.AppendLine("  T_CHECK_KINSO")
            sb.AppendLine("  LEFT JOIN M_SHOKUIN")
            sb.AppendLine("    ON M_SHOKUIN.SHOKUIN_ID = T_CHECK_KINSO.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  LEFT JOIN M_CODE")
            sb.AppendLine("    ON M_CODE.LIST_CODE = T_CHECK_KINSO.ENTRY_FUNCTION")
            sb.AppendLine("    AND M_CODE.GROUP_ID = 'C010'")
            ' strJimushoCode is the only key compared as text; the other three are compared as
            ' numbers written straight into the SQL.
            sb.AppendLine(" WHERE T_CHECK_KINSO.JIMUSHO_CODE = " & Utility.AddSQuot(strJimushoCode))
            sb.AppendLine("   AND T_CHECK_KINSO.SHAKEN_ID = " & lngShakenID)
            ' lngPayCount 2 becomes PAY_COUNT = 2; entries for any other pay count of the same
            ' lngShakenID are not listed.
            sb.AppendLine("   AND T_CHECK_KINSO.PAY_COUNT = " & lngPayCount)
            sb.AppendLine("   AND T_CHECK_KINSO.OPTION_NO = " & lngOptionNo)
            sb.AppendLine("   AND T_CHECK_KINSO.IS_YUKO = '1'")
            sb.AppendLine("   AND T_CHECK_KINSO.CHECK_STATE <> '1'")

            Dim dt As DataTable = _
                typDba.ExecRTbl(sb.ToString())

            ' The table check runs once per method call rather than once per row, since nothing
            ' inside the loop can make the table unusable.
            Call setupDataTable(dtMoshiukeruList)
            For Each dr As DataRow In dt.Rows
                Dim sbWork As New StringBuilder

                sbWork.Append(dr.Item("SHOKUIN_NAME").ToString())
                sbWork.Append(":")
                sbWork.Append(dr.Item("ENTRY_FUNCTION").ToString())
                sbWork.Append("[")
                sbWork.Append(cstKINSO)
                sbWork.Append("]")
                dtMoshiukeruList.Rows.Add(New Object() {sbWork.ToString()})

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
    ''' Lists T_CHECK_SAITEICHIJOKO entries for one key, tagged with cstSAITEICHIJOKO; the first
    ''' overload of GetGaikanMoshiukeru calls it fourth.
    ''' </summary>
    Public Sub GetSaiteichijoko( _
        ByRef typDba As DBAccess _
        , ByVal strJimushoCode As String _
        , ByVal lngShakenID As Long _
        , ByVal lngPayCount As Long _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim sb As New StringBuilder

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode", 1) _
                   , "{1}", strJimushoCode, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngShakenID", 1) _
                       , "{1}", lngShakenID.ToString, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPayCount", 1) _
                           , "{1}", lngPayCount.ToString(), 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            sb.AppendLine("SELECT")
            sb.AppendLine("  DECODE(")
            sb.AppendLine("    M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  , NULL")
            sb.AppendLine("  , T_CHECK_SAITEICHIJOKO.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  , M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  ) AS SHOKUIN_NAME")
            sb.AppendLine("  , M_CODE.LIST_TEXT AS ENTRY_FUNCTION")
            sb.AppendLine(" FROM")
            sb.AppendLine("  T_CHECK_SAITEICHIJOKO")
            sb.AppendLine("  LEFT JOIN M_SHOKUIN")
            sb.AppendLine("    ON M_SHOKUIN.SHOKUIN_ID = T_CHECK_SAITEICHIJOKO.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  LEFT JOIN M_CODE")
            sb.AppendLine("    ON M_CODE.LIST_CODE = T_CHECK_SAITEICHIJOKO.ENTRY_FUNCTION")
            sb.AppendLine("    AND M_CODE.GROUP_ID = 'C010'")
            sb.AppendLine(" WHERE T_CHECK_SAITEICHIJOKO.JIMUSHO_CODE = " & Utility.AddSQuot(strJimushoCode))
            sb.AppendLine("   AND T_CHECK_SAITEICHIJOKO.SHAKEN_ID = " & lngShakenID)
            sb.AppendLine("   AND T_CHECK_SAITEICHIJOKO.PAY_COUNT = " & lngPayCount)
            ' A worked key: lngOptionNo 0 gives OPTION_NO = 0, so only entries stored with option
            ' number 0 are listed.
            sb.AppendLine("   AND T_CHECK_SAITEICHIJOKO.OPTION_NO = " & lngOptionNo)
            sb.AppendLine("   AND T_CHECK_SAITEICHIJOKO.IS_YUKO = '1'")
            sb.AppendLine("   AND T_CHECK_SAITEICHIJOKO.CHECK_STATE <> '1'")

            Dim dt As DataTable = _
                typDba.ExecRTbl(sb.ToString())

            ' If the caller handed in a table whose first column cannot take a String, it is
            ' replaced here, and lines already added by earlier checks are lost along with it.
            Call setupDataTable(dtMoshiukeruList)
            For Each dr As DataRow In dt.Rows
                Dim sbWork As New StringBuilder

                sbWork.Append(dr.Item("SHOKUIN_NAME").ToString())
                sbWork.Append(":")
                sbWork.Append(dr.Item("ENTRY_FUNCTION").ToString())
                sbWork.Append("[")
                sbWork.Append(cstSAITEICHIJOKO)
                sbWork.Append("]")
                dtMoshiukeruList.Rows.Add(New Object() {sbWork.ToString()})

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
    ''' Lists T_CHECK_SHIKIDOKEI entries for one key, tagged with cstSHIKIDOKEI.
    ''' </summary>
    Public Sub GetShikidokei( _
        ByRef typDba As DBAccess _
        , ByVal strJimushoCode As String _
        , ByVal lngShakenID As Long _
        , ByVal lngPayCount As Long _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim sb As New StringBuilder

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode", 1) _
                   , "{1}", strJimushoCode, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngShakenID", 1) _
                       , "{1}", lngShakenID.ToString, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPayCount", 1) _
                           , "{1}", lngPayCount.ToString(), 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            sb.AppendLine("SELECT")
            sb.AppendLine("  DECODE(")
            sb.AppendLine("    M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  , NULL")
            sb.AppendLine("  , T_CHECK_SHIKIDOKEI.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  , M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  ) AS SHOKUIN_NAME")
            sb.AppendLine("  , M_CODE.LIST_TEXT AS ENTRY_FUNCTION")
            sb.AppendLine(" FROM")
            sb.AppendLine("  T_CHECK_SHIKIDOKEI")
            sb.AppendLine("  LEFT JOIN M_SHOKUIN")
            sb.AppendLine("    ON M_SHOKUIN.SHOKUIN_ID = T_CHECK_SHIKIDOKEI.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  LEFT JOIN M_CODE")
            sb.AppendLine("    ON M_CODE.LIST_CODE = T_CHECK_SHIKIDOKEI.ENTRY_FUNCTION")
            sb.AppendLine("    AND M_CODE.GROUP_ID = 'C010'")
            sb.AppendLine(" WHERE T_CHECK_SHIKIDOKEI.JIMUSHO_CODE = " & Utility.AddSQuot(strJimushoCode))
            sb.AppendLine("   AND T_CHECK_SHIKIDOKEI.SHAKEN_ID = " & lngShakenID)
            sb.AppendLine("   AND T_CHECK_SHIKIDOKEI.PAY_COUNT = " & lngPayCount)
            sb.AppendLine("   AND T_CHECK_SHIKIDOKEI.OPTION_NO = " & lngOptionNo)
            sb.AppendLine("   AND T_CHECK_SHIKIDOKEI.IS_YUKO = '1'")
            ' As in the other queries, a NULL CHECK_STATE does not pass the <> '1' test, so such
            ' rows are not listed.
            sb.AppendLine("   AND T_CHECK_SHIKIDOKEI.CHECK_STATE <> '1'")

            Dim dt As DataTable = _
                typDba.ExecRTbl(sb.ToString())

            Call setupDataTable(dtMoshiukeruList)
            For Each dr As DataRow In dt.Rows
                Dim sbWork As New StringBuilder

                ' The name column may hold either a name or a raw ID, depending on what the DECODE
                ' picked for this row.
                sbWork.Append(dr.Item("SHOKUIN_NAME").ToString())
                sbWork.Append(":")
                sbWork.Append(dr.Item("ENTRY_FUNCTION").ToString())
                sbWork.Append("[")
                sbWork.Append(cstSHIKIDOKEI)
                sbWork.Append("]")
                dtMoshiukeruList.Rows.Add(New Object() {sbWork.ToString()})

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
    ''' Lists T_CHECK_JWL_MARK entries for one key, tagged with cstJWL_MARK.
    ''' </summary>
    Public Sub GetJwlMark( _
        ByRef typDba As DBAccess _
        , ByVal strJimushoCode As String _
        , ByVal lngShakenID As Long _
        , ByVal lngPayCount As Long _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim sb As New StringBuilder

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode", 1) _
                   , "{1}", strJimushoCode, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngShakenID", 1) _
                       , "{1}", lngShakenID.ToString, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPayCount", 1) _
                           , "{1}", lngPayCount.ToString(), 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            sb.AppendLine("SELECT")
            sb.AppendLine("  DECODE(")
            sb.AppendLine("    M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  , NULL")
            sb.AppendLine("  , T_CHECK_JWL_MARK.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  , M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  ) AS SHOKUIN_NAME")
            sb.AppendLine("  , M_CODE.LIST_TEXT AS ENTRY_FUNCTION")
            sb.AppendLine(" FROM")
            sb.AppendLine("  T_CHECK_JWL_MARK")
            sb.AppendLine("  LEFT JOIN M_SHOKUIN")
            sb.AppendLine("    ON M_SHOKUIN.SHOKUIN_ID = T_CHECK_JWL_MARK.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  LEFT JOIN M_CODE")
            sb.AppendLine("    ON M_CODE.LIST_CODE = T_CHECK_JWL_MARK.ENTRY_FUNCTION")
            sb.AppendLine("    AND M_CODE.GROUP_ID = 'C010'")
            ' The quoting of strJimushoCode is left to Utility.AddSQuot; the SQL here adds no
            ' quotes of its own.
            sb.AppendLine(" WHERE T_CHECK_JWL_MARK.JIMUSHO_CODE = " & Utility.AddSQuot(strJimushoCode))
            sb.AppendLine("   AND T_CHECK_JWL_MARK.SHAKEN_ID = " & lngShakenID)
            sb.AppendLine("   AND T_CHECK_JWL_MARK.PAY_COUNT = " & lngPayCount)
            sb.AppendLine("   AND T_CHECK_JWL_MARK.OPTION_NO = " & lngOptionNo)
            sb.AppendLine("   AND T_CHECK_JWL_MARK.IS_YUKO = '1'")
            sb.AppendLine("   AND T_CHECK_JWL_MARK.CHECK_STATE <> '1'")

            Dim dt As DataTable = _
                typDba.ExecRTbl(sb.ToString())

            Call setupDataTable(dtMoshiukeruList)
            For Each dr As DataRow In dt.Rows
                Dim sbWork As New StringBuilder

                sbWork.Append(dr.Item("SHOKUIN_NAME").ToString())
                sbWork.Append(":")
                sbWork.Append(dr.Item("ENTRY_FUNCTION").ToString())
                sbWork.Append("[")
                sbWork.Append(cstJWL_MARK)
                sbWork.Append("]")
                ' Each row adds exactly one line, so the number of lines this check contributes
                ' equals the number of rows the query returned.
                dtMoshiukeruList.Rows.Add(New Object() {sbWork.ToString()})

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
    ''' Lists T_CHECK_CLIPNUT entries for one key, tagged with cstCLIPNUT.
    ''' </summary>
    Public Sub GetClipnut( _
        ByRef typDba As DBAccess _
        , ByVal strJimushoCode As String _
        , ByVal lngShakenID As Long _
        , ByVal lngPayCount As Long _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim sb As New StringBuilder

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode", 1) _
                   , "{1}", strJimushoCode, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngShakenID", 1) _
                       , "{1}", lngShakenID.ToString, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPayCount", 1) _
                           , "{1}", lngPayCount.ToString(), 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            sb.AppendLine("SELECT")
            sb.AppendLine("  DECODE(")
            sb.AppendLine("    M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  , NULL")
            sb.AppendLine("  , T_CHECK_CLIPNUT.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  , M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  ) AS SHOKUIN_NAME")
            sb.AppendLine("  , M_CODE.LIST_TEXT AS ENTRY_FUNCTION")
            sb.AppendLine(" FROM")
            sb.AppendLine("  T_CHECK_CLIPNUT")
            sb.AppendLine("  LEFT JOIN M_SHOKUIN")
            sb.AppendLine("    ON M_SHOKUIN.SHOKUIN_ID = T_CHECK_CLIPNUT.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  LEFT JOIN M_CODE")
            sb.AppendLine("    ON M_CODE.LIST_CODE = T_CHECK_CLIPNUT.ENTRY_FUNCTION")
            ' The code group 'C010' is shared by all eight queries and by the DataSet overload's
            ' Utility.ChangeMCode calls, so the function text comes from one group everywhere.
            sb.AppendLine("    AND M_CODE.GROUP_ID = 'C010'")
            sb.AppendLine(" WHERE T_CHECK_CLIPNUT.JIMUSHO_CODE = " & Utility.AddSQuot(strJimushoCode))
            sb.AppendLine("   AND T_CHECK_CLIPNUT.SHAKEN_ID = " & lngShakenID)
            sb.AppendLine("   AND T_CHECK_CLIPNUT.PAY_COUNT = " & lngPayCount)
            sb.AppendLine("   AND T_CHECK_CLIPNUT.OPTION_NO = " & lngOptionNo)
            sb.AppendLine("   AND T_CHECK_CLIPNUT.IS_YUKO = '1'")
            sb.AppendLine("   AND T_CHECK_CLIPNUT.CHECK_STATE <> '1'")

            Dim dt As DataTable = _
                typDba.ExecRTbl(sb.ToString())

            Call setupDataTable(dtMoshiukeruList)
            For Each dr As DataRow In dt.Rows
                Dim sbWork As New StringBuilder

                sbWork.Append(dr.Item("SHOKUIN_NAME").ToString())
                sbWork.Append(":")
                sbWork.Append(dr.Item("ENTRY_FUNCTION").ToString())
                sbWork.Append("[")
                sbWork.Append(cstCLIPNUT)
                sbWork.Append("]")
                dtMoshiukeruList.Rows.Add(New Object() {sbWork.ToString()})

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
    ''' Lists T_CHECK_DIMENSION_WEIGHT entries for one key, tagged with cstDIMENSION_WEIGHT; the
    ''' first overload of GetGaikanMoshiukeru calls it last, so its lines close the list.
    ''' </summary>
    Public Sub GetDimensionWeight( _
        ByRef typDba As DBAccess _
        , ByVal strJimushoCode As String _
        , ByVal lngShakenID As Long _
        , ByVal lngPayCount As Long _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim sb As New StringBuilder

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode", 1) _
                   , "{1}", strJimushoCode, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngShakenID", 1) _
                       , "{1}", lngShakenID.ToString, 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPayCount", 1) _
                           , "{1}", lngPayCount.ToString(), 1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            sb.AppendLine("SELECT")
            sb.AppendLine("  DECODE(")
            sb.AppendLine("    M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  , NULL")
            sb.AppendLine("  , T_CHECK_DIMENSION_WEIGHT.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  , M_SHOKUIN.SHOKUIN_NAME")
            sb.AppendLine("  ) AS SHOKUIN_NAME")
            sb.AppendLine("  , M_CODE.LIST_TEXT AS ENTRY_FUNCTION")
            sb.AppendLine(" FROM")
            sb.AppendLine("  T_CHECK_DIMENSION_WEIGHT")
            sb.AppendLine("  LEFT JOIN M_SHOKUIN")
            sb.AppendLine("    ON M_SHOKUIN.SHOKUIN_ID = T_CHECK_DIMENSION_WEIGHT.ENTRY_SHOKUIN_ID")
            sb.AppendLine("  LEFT JOIN M_CODE")
            sb.AppendLine("    ON M_CODE.LIST_CODE = T_CHECK_DIMENSION_WEIGHT.ENTRY_FUNCTION")
            sb.AppendLine("    AND M_CODE.GROUP_ID = 'C010'")
            sb.AppendLine(" WHERE T_CHECK_DIMENSION_WEIGHT.JIMUSHO_CODE = " & Utility.AddSQuot(strJimushoCode))
            sb.AppendLine("   AND T_CHECK_DIMENSION_WEIGHT.SHAKEN_ID = " & lngShakenID)
            sb.AppendLine("   AND T_CHECK_DIMENSION_WEIGHT.PAY_COUNT = " & lngPayCount)
            sb.AppendLine("   AND T_CHECK_DIMENSION_WEIGHT.OPTION_NO = " & lngOptionNo)
            sb.AppendLine("   AND T_CHECK_DIMENSION_WEIGHT.IS_YUKO = '1'")
            sb.AppendLine("   AND T_CHECK_DIMENSION_WEIGHT.CHECK_STATE <> '1'")

            Dim dt As DataTable = _
                typDba.ExecRTbl(sb.ToString())

            Call setupDataTable(dtMoshiukeruList)
            For Each dr As DataRow In dt.Rows
                Dim sbWork As New StringBuilder

                sbWork.Append(dr.Item("SHOKUIN_NAME").ToString())
                sbWork.Append(":")
                sbWork.Append(dr.Item("ENTRY_FUNCTION").ToString())
                sbWork.Append("[")
                sbWork.Append(cstDIMENSION_WEIGHT)
                sbWork.Append("]")
                ' After this call returns inside GetGaikanMoshiukeru, dtMoshiukeruList holds the
                ' lines of all eight checks in call order.
                dtMoshiukeruList.Rows.Add(New Object() {sbWork.ToString()})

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

#End Region

#Region " 外観検査2　メソッド "

    ''' <summary>
    ''' Runs the same eight checks in the same order as the other overload, but each one reads rows
    ''' already held in dsShokaiList, one DataTable per check looked up by name. Tables(name) gives
    ''' Nothing for a name the DataSet lacks, and the per-check method then fails on Select with a
    ''' NullReferenceException, which is logged and rethrown and ends the run.
    ''' </summary>
    Public Sub GetGaikanMoshiukeru( _
            ByRef typDba As DBAccess _
            , ByVal dsShokaiList As DataSet _
            , ByVal lngOptionNo As Long _
            , ByRef dtMoshiukeruList As DataTable _
        )

        ' lngOptionNo is the only filter value passed on; rows are not narrowed by any other key
        ' here, so dsShokaiList has to hold only the rows meant to be listed.
        Try

            log4.Info("開始")

            ' Only lngOptionNo is logged, because the DataSet carries the other inputs.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            '可視光線透過率
            GetKashikosen( _
                typDba _
                , dsShokaiList.Tables("CHECK_KASHIKOSEN") _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            '回転部分突出
            GetKaitentoshutu( _
                typDba _
                , dsShokaiList.Tables("CHECK_KAITENTOSHUTSU") _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            '近接排気騒音
            GetKinso( _
                typDba _
                , dsShokaiList.Tables("CHECK_KINSO") _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            '最低地上高
            GetSaiteichijoko( _
                typDba _
                , dsShokaiList.Tables("CHECK_SAITEICHIJOKO") _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            '色度計
            GetShikidokei( _
                typDba _
                , dsShokaiList.Tables("CHECK_SHIKIDOKEI") _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            'JWLマーク
            GetJwlMark( _
                typDba _
                , dsShokaiList.Tables("CHECK_JWL_MARK") _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            'クリップナット
            GetClipnut( _
                typDba _
                , dsShokaiList.Tables("CHECK_CLIPNUT") _
                , lngOptionNo _
                , dtMoshiukeruList _
                )

            '寸法重量等調査
            GetDimensionWeight( _
                typDba _
                , dsShokaiList.Tables("CHECK_DIMENSION_WEIGHT") _
                , lngOptionNo _
                , dtMoshiukeruList _
                )


        Catch ex As DBException
            ' As in the other overload, any failure is logged at Fatal and rethrown unchanged.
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
    ''' Lists entries from a preloaded table. DataTable.Select picks the rows; then
    ''' Utility.ChangeShokuinID and Utility.ChangeMCode turn each row's ID and function code into
    ''' text, each given typDba. The table must have OPTION_NO, CHECK_STATE, ENTRY_SHOKUIN_ID and
    ''' ENTRY_FUNCTION columns, because Select and Item throw on a missing column.
    ''' </summary>
    Public Sub GetKashikosen( _
        ByRef typDba As DBAccess _
        , ByVal dtShokaiList As DataTable _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim drw As DataRow()
            Dim sbListItem As StringBuilder
            Dim drShokai As DataRow

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            ' The filter compares OPTION_NO with the text from Utility.AddSQuot and CHECK_STATE
            ' with the number 1. Unlike the SQL overload, there is no IS_YUKO test here, so the
            ' rows in dtShokaiList alone decide which entries count. lngOptionNo 3 builds the
            ' filter from "3" passed through AddSQuot.
            drw = dtShokaiList.Select("OPTION_NO = " & Utility.AddSQuot(lngOptionNo.ToString()) & " AND CHECK_STATE <> 1")

            ' setupDataTable runs after Select, so if the filter throws, the list table is neither
            ' created nor changed by this call.
            Call setupDataTable(dtMoshiukeruList)
            For Each drShokai In drw
                sbListItem = New StringBuilder

                ' The ID is passed as text; a DBNull ID reaches ChangeShokuinID as an empty
                ' string.
                sbListItem.Append(Utility.ChangeShokuinID(typDba, drShokai.Item("ENTRY_SHOKUIN_ID").ToString))
                sbListItem.Append(":")
                ' The group 'C010' and the final argument 0 are passed as they stand; 'C010' is
                ' the same group the SQL overload joins on, so both overloads take the function
                ' text from one code group.
                sbListItem.Append(Utility.ChangeMCode(typDba, "C010", drShokai.Item("ENTRY_FUNCTION").ToString, 0))
                sbListItem.Append("[")
                sbListItem.Append(cstKASHIKOSEN)
                sbListItem.Append("]")
                ' The line has the same name:function[label] shape as the SQL overload's, so a
                ' caller cannot tell which source built it.
                dtMoshiukeruList.Rows.Add(New Object() {sbListItem.ToString()})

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
    ''' Same steps as the DataSet-based GetKashikosen, applied to the CHECK_KAITENTOSHUTSU table and
    ''' tagged with cstKAITENTOSHUTSU.
    ''' </summary>
    Public Sub GetKaitentoshutu( _
        ByRef typDba As DBAccess _
        , ByVal dtShokaiList As DataTable _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim drw As DataRow()
            Dim sbListItem As StringBuilder
            Dim drShokai As DataRow

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            ' The filter text is the same in all eight DataSet methods; only the table passed in
            ' differs.
            drw = dtShokaiList.Select("OPTION_NO = " & Utility.AddSQuot(lngOptionNo.ToString()) & " AND CHECK_STATE <> 1")

            Call setupDataTable(dtMoshiukeruList)
            For Each drShokai In drw
                sbListItem = New StringBuilder

                ' Each row triggers its own ChangeShokuinID and ChangeMCode calls with typDba, so
                ' the work grows with the number of matching rows.
                sbListItem.Append(Utility.ChangeShokuinID(typDba, drShokai.Item("ENTRY_SHOKUIN_ID").ToString))
                sbListItem.Append(":")
                sbListItem.Append(Utility.ChangeMCode(typDba, "C010", drShokai.Item("ENTRY_FUNCTION").ToString, 0))
                sbListItem.Append("[")
                sbListItem.Append(cstKAITENTOSHUTSU)
                sbListItem.Append("]")
                dtMoshiukeruList.Rows.Add(New Object() {sbListItem.ToString()})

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
    ''' Same steps applied to the CHECK_KINSO table, tagged with cstKINSO.
    ''' </summary>
    Public Sub GetKinso( _
        ByRef typDba As DBAccess _
        , ByVal dtShokaiList As DataTable _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim drw As DataRow()
            Dim sbListItem As StringBuilder
            Dim drShokai As DataRow

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            ' When no row matches, Select returns an empty array, the loop does nothing, and the
            ' list only gets prepared.
            drw = dtShokaiList.Select("OPTION_NO = " & Utility.AddSQuot(lngOptionNo.ToString()) & " AND CHECK_STATE <> 1")

            Call setupDataTable(dtMoshiukeruList)
            For Each drShokai In drw
                sbListItem = New StringBuilder

                sbListItem.Append(Utility.ChangeShokuinID(typDba, drShokai.Item("ENTRY_SHOKUIN_ID").ToString))
                sbListItem.Append(":")
                sbListItem.Append(Utility.ChangeMCode(typDba, "C010", drShokai.Item("ENTRY_FUNCTION").ToString, 0))
                sbListItem.Append("[")
                sbListItem.Append(cstKINSO)
                sbListItem.Append("]")
                dtMoshiukeruList.Rows.Add(New Object() {sbListItem.ToString()})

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
    ''' Same steps applied to the CHECK_SAITEICHIJOKO table, tagged with cstSAITEICHIJOKO.
    ''' </summary>
    Public Sub GetSaiteichijoko( _
        ByRef typDba As DBAccess _
        , ByVal dtShokaiList As DataTable _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim drw As DataRow()
            Dim sbListItem As StringBuilder
            Dim drShokai As DataRow

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            drw = dtShokaiList.Select("OPTION_NO = " & Utility.AddSQuot(lngOptionNo.ToString()) & " AND CHECK_STATE <> 1")

            ' On the fourth call in the sequence, this keeps the table the earlier checks filled,
            ' so their lines stay ahead of this check's.
            Call setupDataTable(dtMoshiukeruList)
            For Each drShokai In drw
                sbListItem = New StringBuilder

                sbListItem.Append(Utility.ChangeShokuinID(typDba, drShokai.Item("ENTRY_SHOKUIN_ID").ToString))
                sbListItem.Append(":")
                sbListItem.Append(Utility.ChangeMCode(typDba, "C010", drShokai.Item("ENTRY_FUNCTION").ToString, 0))
                sbListItem.Append("[")
                sbListItem.Append(cstSAITEICHIJOKO)
                sbListItem.Append("]")
                dtMoshiukeruList.Rows.Add(New Object() {sbListItem.ToString()})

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
    ''' Same steps applied to the CHECK_SHIKIDOKEI table, tagged with cstSHIKIDOKEI.
    ''' </summary>
    Public Sub GetShikidokei( _
        ByRef typDba As DBAccess _
        , ByVal dtShokaiList As DataTable _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim drw As DataRow()
            Dim sbListItem As StringBuilder
            Dim drShokai As DataRow

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            drw = dtShokaiList.Select("OPTION_NO = " & Utility.AddSQuot(lngOptionNo.ToString()) & " AND CHECK_STATE <> 1")

            Call setupDataTable(dtMoshiukeruList)
            For Each drShokai In drw
                sbListItem = New StringBuilder

                sbListItem.Append(Utility.ChangeShokuinID(typDba, drShokai.Item("ENTRY_SHOKUIN_ID").ToString))
                sbListItem.Append(":")
                ' ChangeMCode receives the code as text; a DBNull ENTRY_FUNCTION reaches it as an
                ' empty string.
                sbListItem.Append(Utility.ChangeMCode(typDba, "C010", drShokai.Item("ENTRY_FUNCTION").ToString, 0))
                sbListItem.Append("[")
                sbListItem.Append(cstSHIKIDOKEI)
                sbListItem.Append("]")
                dtMoshiukeruList.Rows.Add(New Object() {sbListItem.ToString()})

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
    ''' Same steps applied to the CHECK_JWL_MARK table, tagged with cstJWL_MARK.
    ''' </summary>
    Public Sub GetJwlMark( _
        ByRef typDba As DBAccess _
        , ByVal dtShokaiList As DataTable _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim drw As DataRow()
            Dim sbListItem As StringBuilder
            Dim drShokai As DataRow

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            drw = dtShokaiList.Select("OPTION_NO = " & Utility.AddSQuot(lngOptionNo.ToString()) & " AND CHECK_STATE <> 1")

            Call setupDataTable(dtMoshiukeruList)
            For Each drShokai In drw
                sbListItem = New StringBuilder

                sbListItem.Append(Utility.ChangeShokuinID(typDba, drShokai.Item("ENTRY_SHOKUIN_ID").ToString))
                sbListItem.Append(":")
                sbListItem.Append(Utility.ChangeMCode(typDba, "C010", drShokai.Item("ENTRY_FUNCTION").ToString, 0))
                sbListItem.Append("[")
                sbListItem.Append(cstJWL_MARK)
                sbListItem.Append("]")
                ' The line is added to the shared list; dtShokaiList itself is only read and never
                ' changed.
                dtMoshiukeruList.Rows.Add(New Object() {sbListItem.ToString()})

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
    ''' Same steps applied to the CHECK_CLIPNUT table, tagged with cstCLIPNUT.
    ''' </summary>
    Public Sub GetClipnut( _
        ByRef typDba As DBAccess _
        , ByVal dtShokaiList As DataTable _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim drw As DataRow()
            Dim sbListItem As StringBuilder
            Dim drShokai As DataRow

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            drw = dtShokaiList.Select("OPTION_NO = " & Utility.AddSQuot(lngOptionNo.ToString()) & " AND CHECK_STATE <> 1")

            Call setupDataTable(dtMoshiukeruList)
            For Each drShokai In drw
                sbListItem = New StringBuilder

                sbListItem.Append(Utility.ChangeShokuinID(typDba, drShokai.Item("ENTRY_SHOKUIN_ID").ToString))
                sbListItem.Append(":")
                sbListItem.Append(Utility.ChangeMCode(typDba, "C010", drShokai.Item("ENTRY_FUNCTION").ToString, 0))
                sbListItem.Append("[")
                ' The bracketed label is the only part of the line that identifies this check.
                sbListItem.Append(cstCLIPNUT)
                sbListItem.Append("]")
                dtMoshiukeruList.Rows.Add(New Object() {sbListItem.ToString()})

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
    ''' Same steps applied to the CHECK_DIMENSION_WEIGHT table, tagged with cstDIMENSION_WEIGHT; the
    ''' second overload of GetGaikanMoshiukeru calls it last.
    ''' </summary>
    Public Sub GetDimensionWeight( _
        ByRef typDba As DBAccess _
        , ByVal dtShokaiList As DataTable _
        , ByVal lngOptionNo As Long _
        , ByRef dtMoshiukeruList As DataTable _
        )
        Try
            Dim drw As DataRow()
            Dim sbListItem As StringBuilder
            Dim drShokai As DataRow

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngOptionNo", 1) _
                           , "{1}", lngOptionNo.ToString(), 1))

            drw = dtShokaiList.Select("OPTION_NO = " & Utility.AddSQuot(lngOptionNo.ToString()) & " AND CHECK_STATE <> 1")

            Call setupDataTable(dtMoshiukeruList)
            For Each drShokai In drw
                sbListItem = New StringBuilder

                sbListItem.Append(Utility.ChangeShokuinID(typDba, drShokai.Item("ENTRY_SHOKUIN_ID").ToString))
                sbListItem.Append(":")
                sbListItem.Append(Utility.ChangeMCode(typDba, "C010", drShokai.Item("ENTRY_FUNCTION").ToString, 0))
                sbListItem.Append("[")
                sbListItem.Append(cstDIMENSION_WEIGHT)
                sbListItem.Append("]")
                ' With this call, all eight checks of the DataSet overload have appended their
                ' lines in order.
                dtMoshiukeruList.Rows.Add(New Object() {sbListItem.ToString()})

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

#End Region

    ''' <summary>
    ''' Makes sure dt is a DataTable whose first column can hold the String lines, and replaces it
    ''' when it cannot. Because dt is ByRef at every level, the replacement reaches the per-check
    ''' method, GetGaikanMoshiukeru and the original caller. It returns False when a new table was
    ''' made and True when the given one was kept.
    ''' </summary>
    Private Function setupDataTable(ByRef dt As DataTable) As Boolean

        Try

            ' Starts as True and turns False only if the table gets replaced below.
            Dim blnResult As Boolean = True

            log4.Info("開始")

            ' DataTable用意 
            If dt Is Nothing _
            OrElse dt.Constraints.Count > 0 _
            OrElse (dt.Columns.Count > 0 _
             AndAlso Not dt.Columns.Item(0).DataType.IsAssignableFrom(GetType(String))) Then

                ' The replacement drops every row of the old table, and its columns are gone too;
                ' the step below gives the new table its single column.
                dt = New DataTable
                blnResult = False

            End If

            ' Columns.Add() with no arguments adds a column named Column1 of type String, which
            ' matches the String values the callers add. A kept table that already has columns is
            ' left alone, so repeated calls across the eight checks never add a second column.
            If dt.Columns.Count <= 0 Then
                dt.Columns.Add()
            End If

            ' False here means a new table was handed back in place of the one passed in.
            log4.Debug(Replace("戻り値={0}", "{0}", blnResult.ToString()))

            Return blnResult

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
        End Try

    End Function

End Class
