Imports System.Text
Imports log4net

Public Class TblTFushinSharyoList

    ''' <summary>
    ''' The logger is named after the declaring type, so both search methods log their start, end,
    ''' parameters and failures under this class's name.
    ''' </summary>
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger((System.Reflection.MethodBase.GetCurrentMethod().DeclaringType))

    ''' <summary>
    ''' Written only by the first SelectFushinSharyoList overload: it is cleared near the start of
    ''' each call that gets past the input checks, then may be set by the follow-up queries when the
    ''' type code is 1 or 2.
    ''' </summary>
    Private m_IsKeisokuShinsa As Boolean
    ''' <summary>
    ''' Shares its reset and set points with m_IsKeisokuShinsa. Callers should read both flags right
    ''' after the search whose result they describe.
    ''' </summary>
    Private m_IsHoanShinsa As Boolean
    ''' <summary>
    ''' 0〔実用〕継続、1〔検査〕継続、2〔変更〕継続
    ''' </summary>
    Public Property IsKeisokuShinsa() As Boolean
        Get
            Return m_IsKeisokuShinsa
        End Get
        Set(ByVal value As Boolean)
            m_IsKeisokuShinsa = value
        End Set
    End Property

    ''' <summary>
    ''' 3〔還付〕
    ''' </summary>
    Public Property IsHoanShinsa() As Boolean
        Get
            Return m_IsHoanShinsa
        End Get
        Set(ByVal value As Boolean)
            m_IsHoanShinsa = value
        End Set
    End Property

    ''' <summary>
    ''' Finds listed vehicles that were registered by other offices, matched on frame number,
    ''' original frame number or serial number. The type code picks the search: 1 or 2 adds AP_CD
    ''' filters and follow-up queries that set the two flags. Any other value, including the default
    ''' 0, runs one query and leaves both flags False. The result comes from the newest receipt
    ''' first.
    ''' </summary>
    Public Function SelectFushinSharyoList(ByRef typDba As DBAccess, ByVal strShadaiNo As String, ByVal strShadaiNoOriginal As String, ByVal strSerialNo As String, ByVal strJimushoCode As String, Optional ByVal lngShubetsu As Long = 0) As DataTable
        ' Stays Nothing unless the first or third query in the type 1/2 path returns rows, so that
        ' path can return Nothing when nothing matches.
        Dim dt As DataTable = Nothing
        Dim ret As DataTable

        ' These hold the stamped frame-number parts of the newest row from the first type 1/2
        ' query. They are reused as literals in the cross-check query.
        Dim strShadai_No_Dakoku_1 As String = ""
        Dim strShadaiNo1 As String = ""
        Dim strShadai_No_Dakoku_2 As String = ""
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShadaiNo"), "{1}", strShadaiNo))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShadaiNoOriginal"), "{1}", strShadaiNoOriginal))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strSerialNo"), "{1}", strSerialNo))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode"), "{1}", strJimushoCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngShubetsu"), "{1}", lngShubetsu.ToString))
            ' A missing accessor is rejected before any query is built. The Finally block still
            ' logs the end.
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            ' Both early returns happen before the flags are reset, so IsKeisokuShinsa and
            ' IsHoanShinsa keep whatever values an earlier call left in them.
            If Utility.IsNull(strJimushoCode) Then
                Return Nothing

                '車台番号、原動機形式及び車体番号がだれも入力されていない場合
            ElseIf Utility.IsNull(strShadaiNo) And Utility.IsNull(strShadaiNoOriginal) And Utility.IsNull(strSerialNo) Then
                ' Without at least one identifier the WHERE clause would only exclude the caller's
                ' office and would match almost the whole list.
                Return Nothing
            End If

            Dim buf As New StringBuilder()
            ' Resetting here makes the flags describe only this search. Otherwise a hit from an
            ' earlier vehicle would carry over.
            m_IsKeisokuShinsa = False
            m_IsHoanShinsa = False

            ' Plain search path: one query and no flag changes.
            If (lngShubetsu <> 1) And (lngShubetsu <> 2) Then
                buf.AppendLine("SELECT *")
                buf.AppendLine(" FROM  T_FUSHIN_SHARYO_LIST")
                ' Rows from the caller's own office are excluded, and rows with no office code are
                ' kept. In SQL, NULL <> 'x' is not true, so without the IS NULL test those rows
                ' would drop out.
                buf.AppendLine(" WHERE (JIMUSHO_CODE IS NULL OR JIMUSHO_CODE <> " & Utility.AddSQuot(strJimushoCode) & ")")

                ' The identifiers are checked in a fixed order: both frame numbers, then the plain
                ' frame number, then the original frame number, then the serial number. So the
                ' serial number is used only when both frame numbers are empty. Hyphens are
                ' removed on both sides: an entry of "AB-123" matches a stored prefix "AB", number
                ' "12" and suffix "3".
                If (Not Utility.IsNull(strShadaiNo)) And (Not Utility.IsNull(strShadaiNoOriginal)) Then
                    buf.AppendLine("  AND (")
                    buf.AppendLine("        (")
                    buf.AppendLine("          REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("            = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("          OR")
                    buf.AppendLine("          REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("            = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("        )")
                    buf.AppendLine("        OR")
                    buf.AppendLine("        (")
                    buf.AppendLine("          REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("          OR")
                    buf.AppendLine("          REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("        )")
                    buf.AppendLine("      )")
                ElseIf Not Utility.IsNull(strShadaiNo) Then
                    buf.AppendLine("  AND (")
                    buf.AppendLine("        REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("          = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("        OR")
                    buf.AppendLine("        REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("          = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("      )")
                ElseIf Not Utility.IsNull(strShadaiNoOriginal) Then
                    buf.AppendLine("  AND (")
                    buf.AppendLine("        REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("        OR")
                    buf.AppendLine("        REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("      )")
                Else
                    ' Reached only when both frame numbers are empty. The earlier guard ensures
                    ' strSerialNo then has a value.
                    buf.AppendLine("  AND SERIAL_NO = " & Utility.AddSQuot(strSerialNo))
                End If
                ' Append adds no line break, so each fragment starts with a space. Dropping the
                ' spaces would produce "ORDER BYUKETSUKE_DATE".
                buf.Append(" ORDER BY")
                buf.Append("  UKETSUKE_DATE")
                buf.Append("  DESC")

                ' Returns the table directly, bypassing ret and dt.
                Return typDba.ExecRTbl(buf.ToString)
            ElseIf (lngShubetsu = 1) Or (lngShubetsu = 2) Then
                buf.AppendLine("SELECT *")
                buf.AppendLine(" FROM  T_FUSHIN_SHARYO_LIST")
                ' "1 = 1" lets the optional AP_CD filter start with AND.
                buf.AppendLine(" WHERE  1 = 1 ")
                ' Type 1 first looks for AP_CD 2 rows and type 2 for AP_CD 3 rows. The second and
                ' third queries then use the other AP_CD value.
                If (lngShubetsu = 1) Then
                    buf.AppendLine(" AND AP_CD = 2 ")
                End If
                If (lngShubetsu = 2) Then
                    buf.AppendLine(" AND AP_CD = 3 ")
                End If
                ' Same office exclusion and identifier precedence as the plain path, but limited
                ' to the chosen AP_CD.
                buf.AppendLine("  AND (JIMUSHO_CODE IS NULL OR JIMUSHO_CODE <> " & Utility.AddSQuot(strJimushoCode) & ")")

                If (Not Utility.IsNull(strShadaiNo)) And (Not Utility.IsNull(strShadaiNoOriginal)) Then
                    buf.AppendLine("  AND (")
                    buf.AppendLine("        (")
                    buf.AppendLine("          REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("            = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("          OR")
                    buf.AppendLine("          REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("            = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("        )")
                    buf.AppendLine("        OR")
                    buf.AppendLine("        (")
                    buf.AppendLine("          REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("          OR")
                    buf.AppendLine("          REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("        )")
                    buf.AppendLine("      )")
                ElseIf Not Utility.IsNull(strShadaiNo) Then
                    buf.AppendLine("  AND (")
                    buf.AppendLine("        REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("          = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("        OR")
                    buf.AppendLine("        REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("          = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("      )")
                ElseIf Not Utility.IsNull(strShadaiNoOriginal) Then
                    buf.AppendLine("  AND (")
                    buf.AppendLine("        REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("        OR")
                    buf.AppendLine("        REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("      )")
                Else
                    buf.AppendLine("  AND SERIAL_NO = " & Utility.AddSQuot(strSerialNo))
                End If
                buf.Append(" ORDER BY")
                buf.Append("  UKETSUKE_DATE")
                buf.Append("  DESC")
                Dim Dttemp As DataTable = Nothing

                Dttemp = typDba.ExecRTbl(buf.ToString)
                ' A hit sets the flag for this AP_CD: type 1 finding AP_CD 2 sets IsHoanShinsa,
                ' and type 2 finding AP_CD 3 sets IsKeisokuShinsa. These rows become the result
                ' unless the third query also finds rows.
                If Dttemp.Rows.Count >= 1 Then
                    Select Case lngShubetsu
                        Case 1
                            m_IsHoanShinsa = True
                        Case 2
                            m_IsKeisokuShinsa = True
                    End Select
                    ' Only row 0, the newest receipt, is used for the cross-check. A DBNull part
                    ' becomes an empty string through ToString.
                    strShadai_No_Dakoku_1 = Dttemp.Rows(0)("SHADAI_NO_DAKOKU_1").ToString()
                    strShadaiNo1 = Dttemp.Rows(0)("SHADAI_NO").ToString()
                    strShadai_No_Dakoku_2 = Dttemp.Rows(0)("SHADAI_NO_DAKOKU_2").ToString()
                    dt = Dttemp

                    ' The buffer is cleared so the cross-check query does not carry over the first
                    ' query's text.
                    buf.Remove(0, buf.Length)
                    buf.AppendLine("SELECT *")
                    buf.AppendLine(" FROM T_FUSHIN_SHARYO_LIST")
                    ' The AP_CD value goes on the next line. The line break between them is
                    ' ordinary whitespace in SQL.
                    buf.AppendLine(" WHERE AP_CD = ")
                    If (lngShubetsu = 1) Then
                        buf.AppendLine(" 3 ")
                    End If
                    If (lngShubetsu = 2) Then
                        buf.AppendLine(" 2 ")
                    End If
                    buf.AppendLine(" AND")
                    ' Checks for a row with the other AP_CD whose stamped number matches the found
                    ' row exactly, after hyphens are removed. This query has no office filter, so
                    ' rows from the caller's office also count.
                    buf.AppendLine(" REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '') = ")
                    buf.AppendLine("   REPLACE(" & Utility.AddSQuot(strShadai_No_Dakoku_1))
                    buf.AppendLine("   || " & Utility.AddSQuot(strShadaiNo1))
                    buf.AppendLine("   || " & Utility.AddSQuot(strShadai_No_Dakoku_2) & ", '-', '')")
                    buf.AppendLine(" ORDER BY")
                    buf.AppendLine("  UKETSUKE_DATE DESC")
                    Dttemp = typDba.ExecRTbl(buf.ToString)
                    ' Example: type 1, first query finds an AP_CD 2 row for "AB123", and an AP_CD
                    ' 3 row for "AB123" exists. Then both IsHoanShinsa and IsKeisokuShinsa end up
                    ' True.
                    If Dttemp.Rows.Count >= 1 Then
                        Select Case lngShubetsu
                            Case 1
                                m_IsKeisokuShinsa = True
                            Case 2
                                m_IsHoanShinsa = True
                        End Select
                    End If

                End If
                ' The third query runs whether or not the first query found anything. Clearing the
                ' buffer keeps it independent of the earlier queries.
                buf.Remove(0, buf.Length)

                ' Searches the other AP_CD with the caller's original identifiers and the office
                ' exclusion. Unlike the cross-check, it does not depend on the first query's row.
                buf.AppendLine("SELECT *")
                buf.AppendLine(" FROM T_FUSHIN_SHARYO_LIST")
                ' "1 = 1 AND" is followed directly by the AP_CD condition, so this query needs
                ' type 1 or 2 to be valid SQL.
                buf.AppendLine(" WHERE  1 = 1 AND ")
                If (lngShubetsu = 1) Then
                    buf.AppendLine(" AP_CD = 3 ")
                End If
                If (lngShubetsu = 2) Then
                    buf.AppendLine(" AP_CD = 2 ")
                End If
                buf.AppendLine("  AND (JIMUSHO_CODE IS NULL OR JIMUSHO_CODE <> " & Utility.AddSQuot(strJimushoCode) & ")")

                If (Not Utility.IsNull(strShadaiNo)) And (Not Utility.IsNull(strShadaiNoOriginal)) Then
                    buf.AppendLine("  AND (")
                    buf.AppendLine("        (")
                    buf.AppendLine("          REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("            = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("          OR")
                    buf.AppendLine("          REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("            = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("        )")
                    buf.AppendLine("        OR")
                    buf.AppendLine("        (")
                    buf.AppendLine("          REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("          OR")
                    buf.AppendLine("          REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("        )")
                    buf.AppendLine("      )")
                ElseIf Not Utility.IsNull(strShadaiNo) Then
                    buf.AppendLine("  AND (")
                    buf.AppendLine("        REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("          = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("        OR")
                    buf.AppendLine("        REPLACE(SHADAI_NO_DAKOKU_1 || SHADAI_NO || SHADAI_NO_DAKOKU_2, '-', '')")
                    buf.AppendLine("          = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("      )")
                ElseIf Not Utility.IsNull(strShadaiNoOriginal) Then
                    buf.AppendLine("  AND (")
                    buf.AppendLine("        REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNo) & ", '-', '')")
                    buf.AppendLine("        OR")
                    buf.AppendLine("        REPLACE(SHADAI_NO_ORIGINAL, '-', '') = REPLACE(" & Utility.AddSQuot(strShadaiNoOriginal) & ", '-', '')")
                    buf.AppendLine("      )")
                Else
                    buf.AppendLine("  AND SERIAL_NO = " & Utility.AddSQuot(strSerialNo))
                End If
                buf.Append(" ORDER BY")
                buf.Append("  UKETSUKE_DATE")
                buf.Append("  DESC")
                Dim Dttemp2 As DataTable = typDba.ExecRTbl(buf.ToString)
                ' A hit sets the flag for the other AP_CD and replaces dt. When both queries
                ' match, the caller gets these rows, not the first query's rows.
                If Dttemp2.Rows.Count >= 1 Then
                    Select Case (lngShubetsu)
                        Case 2
                            m_IsHoanShinsa = True
                        Case 1
                            m_IsKeisokuShinsa = True
                    End Select
                    '複数の申請を行って、検査を受検してしまっている（申請をどっちも行っているなら、２行返ってくる）
                    dt = Dttemp2
                End If


            End If
            ' The result is the third query's rows if any, otherwise the first query's rows,
            ' otherwise Nothing. Example: type 2 with only an AP_CD 3 match returns that table
            ' with IsKeisokuShinsa True.
            ret = dt

        Catch ex As DBException
            ' Database errors and other errors are logged the same way and then thrown again to
            ' the caller.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' Runs on early returns and on exceptions too, so every "開始" log entry is paired with
            ' "終了".
            log4.Info("終了")
        End Try
        ' Reached only from the type 1/2 path. The plain path returns from inside the Try block.
        Return ret

    End Function

    ''' <summary>
    ''' 手入力の不正車両情報を検索します。
    ''' </summary>
    Public Function SelectFushinSharyoList(ByRef typDba As DBAccess, ByVal strJimushoCode As String) As DataTable
        ' Stays Nothing when the office code is empty.
        Dim ret As DataTable

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode"), "{1}", strJimushoCode))
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            ' An empty office code returns Nothing. This happens after the accessor check, so a
            ' missing accessor still throws first.
            If Utility.IsNull(strJimushoCode) Then
                Return Nothing
            Else
                Dim buf As New StringBuilder()

                ' Returns only SHAKEN_ID values: the records of the caller's office whose vehicle
                ' appears in the list under another office or under no office.
                buf.AppendLine("SELECT")
                buf.AppendLine("     A.SHAKEN_ID")
                buf.AppendLine("FROM")
                buf.AppendLine("     T_SHAKEN    A")
                ' DISTINCT and GROUP BY on the same five columns collapse duplicate list rows.
                ' Even so, a T_SHAKEN row can appear once for each distinct list entry it matches.
                buf.AppendLine("     INNER JOIN (")
                buf.AppendLine("             SELECT DISTINCT")
                buf.AppendLine("                   SHADAI_NO_DAKOKU_1")
                buf.AppendLine("                 , SHADAI_NO")
                buf.AppendLine("                 , SHADAI_NO_DAKOKU_2")
                buf.AppendLine("                 , SHADAI_NO_ORIGINAL")
                buf.AppendLine("                 , SERIAL_NO")
                buf.AppendLine("            FROM")
                buf.AppendLine("                T_FUSHIN_SHARYO_LIST")
                buf.AppendLine("            WHERE")
                ' Same rule as the other overload: rows with a NULL office are kept, and the
                ' caller's own entries are left out.
                buf.AppendLine("                (JIMUSHO_CODE IS NULL OR JIMUSHO_CODE <> " & Utility.AddSQuot(strJimushoCode) & ")")
                buf.AppendLine("            GROUP BY")
                buf.AppendLine("                  SHADAI_NO_DAKOKU_1")
                buf.AppendLine("                , SHADAI_NO")
                buf.AppendLine("                , SHADAI_NO_DAKOKU_2")
                buf.AppendLine("                , SHADAI_NO_ORIGINAL")
                buf.AppendLine("                , SERIAL_NO")
                buf.AppendLine("            ) B")
                ' Matches when the hyphen-free stamped numbers are equal, when the hyphen-free
                ' original numbers are equal, or when the serial numbers are equal. Any one of
                ' these is enough to join.
                buf.AppendLine("     ON  (( REPLACE(B.SHADAI_NO_DAKOKU_1 || B.SHADAI_NO || B.SHADAI_NO_DAKOKU_2, '-', '')")
                buf.AppendLine("         = REPLACE(A.SHADAI_NO_DAKOKU_1 || A.SHADAI_NO || A.SHADAI_NO_DAKOKU_2, '-', '')")
                buf.AppendLine("     OR  REPLACE(B.SHADAI_NO_ORIGINAL, '-', '' ) = REPLACE(A.SHADAI_NO_ORIGINAL, '-', '') )")
                ' The serial test is ORed outside the inner parentheses. Rows with equal serial
                ' numbers join even when their frame numbers differ.
                buf.AppendLine("     OR  B.SERIAL_NO = A.SERIAL_NO)  ")
                ' The filter is on the T_SHAKEN side, so the search is limited to the caller's
                ' office records.
                buf.AppendLine("WHERE A.JIMUSHO_CODE = " & Utility.AddSQuot(strJimushoCode))

                ret = typDba.ExecRTbl(buf.ToString)
            End If

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

        ' Holds the query result, or Nothing for an empty office code.
        Return ret
    End Function

End Class
