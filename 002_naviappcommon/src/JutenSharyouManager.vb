' Builds a list of notice sentences for a vehicle by looking up its model code and chassis number
' in several tables, then adds one formatted text row per match to a DataTable that the caller
' supplies. GetJutenMoshiukeru is the entry point. With a model code it calls GetSideslip,
' GetRecall and GetFutekigo in that order, and with a chassis number it then calls
' GetFushinsharyo, so rows arrive grouped in that sequence. Every lookup sends SQL text through
' the shared DBAccess via ExecRTbl and writes only into the column "申受け文", which the caller's
' table must already have. Each method logs its start and end through the shared log4 logger, and
' logs any failure as fatal before rethrowing it.
Option Strict On
Option Explicit On 

Imports System.Text
Imports log4net
Public Class JutenSharyouManager

#Region "メンバー変数"

    ''' <summary>
    ''' The logger is named after the declaring class and shared by every method of an instance;
    ''' being ReadOnly, it is fixed when the instance is built.
    ''' </summary>
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

#End Region
#Region "受入れ処理"


    ''' <summary>
    ''' 不適合、特別企画、不審車両の受入れ処理
    ''' </summary>
    ''' <param name="typDba">データベース接続クラス</param>
    ''' <param name="strKatashiki">型式</param>
    ''' <remarks>受入れ処理</remarks>
    Public Sub GetJutenMoshiukeru(ByRef typDba As DBAccess _
                                   , ByVal strKatashiki As String _
                                   , ByVal strShadaiNo As String _
                                   , ByVal strJimushoCode As String _
                                   , ByVal lngShakenID As Long _
                                   , ByVal lngTsusanCount As Long _
                                   , ByRef dtMoshiukeruList As DataTable)
        ' strMsg holds the model code for the rest of the method, and the three model-code lookups
        ' below receive it rather than strKatashiki.
        Dim strMsg As String = String.Empty
        Try
            log4.Info("開始")
            ' Each parameter line is built by putting the name into {0} and the value into {1},
            ' e.g. "パラメータ strKatashiki=ABC"; at Debug level it appears only when the logger is
            ' configured to show that level.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strKatashiki"), "{1}", strKatashiki))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShadaiNo"), "{1}", strShadaiNo))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode"), "{1}", strJimushoCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngShakenID"), "{1}", lngShakenID.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngTsusanCount"), "{1}", lngTsusanCount.ToString))

            '型式が存在する場合
            strMsg = strKatashiki

            ' With neither a model code nor a chassis number there is nothing to search for, so
            ' dtMoshiukeruList is returned untouched.
            If strMsg = String.Empty And strShadaiNo = String.Empty Then

                ' Leaving from inside Try still runs the Finally block, so "終了" is logged on this
                ' path too.
                Exit Sub

            End If

            '型式があった場合不適合、特別企画を受入れる
            If strMsg <> String.Empty Then
                'サイドスリップ特例を受入れる
                GetSideslip(typDba, strMsg, dtMoshiukeruList)

                'リコールを受入れる
                GetRecall(typDba, strMsg, dtMoshiukeruList)

                '不適合を受入れる
                GetFutekigo(typDba, strMsg, dtMoshiukeruList)

            End If
            '車台番号があった場合不審車両を受入れる
            If strShadaiNo <> String.Empty Then
                ' This check is independent of the model-code branch, so a vehicle with both
                ' values can get rows from all four lookups, and these rows come last.
                GetFushinsharyo(typDba, strShadaiNo, dtMoshiukeruList)


            End If
        Catch exDB As DBException
            ' Both handlers log at Fatal and rethrow, so the caller sees the failure; rows already
            ' added by earlier lookups remain in dtMoshiukeruList because each was committed as it
            ' was added.
            log4.Fatal("エクセプション", exDB)
            Throw exDB
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub
#End Region
#Region "サイドスリップ特例の受入れ処理"

    ''' <summary>
    ''' Adds one row for each T_JUTENSHARYO_SIDESLIP record whose KATASHIKI equals the given model
    ''' code, and each row holds a bracketed text of name, model, alias, side-slip value and
    ''' remarks. The table is passed ByRef, but only rows are added to it; the reference itself is
    ''' not replaced.
    ''' </summary>
    Public Sub GetSideslip(ByRef typDba As DBAccess, _
                           ByVal strKatashiki As String, _
                        ByRef dtMoshiukeruList As DataTable)

        Dim dt As DataTable
        Dim lngcount As Long

        Dim strSql As New StringBuilder
        Dim dr As DataRow
        Dim drBase As DataRow
        Dim sb As StringBuilder
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strKatashiki"), "{1}", strKatashiki))


            'シーケンス
            strSql.Append(" SELECT")
            strSql.Append("  SHAMEI,")
            strSql.Append("  KATASHIKI,")
            strSql.Append("  ALIAS,")
            strSql.Append("  SIDESLIP_VALUE,")
            strSql.Append("  BIKO")
            strSql.Append(" FROM")
            strSql.Append("  T_JUTENSHARYO_SIDESLIP")
            strSql.Append(" WHERE")
            ' The model code is wrapped by Utility.AddSQuot before being spliced into the WHERE
            ' clause, and the whole statement is sent as one string to ExecRTbl.
            strSql.Append("  KATASHIKI = " & Utility.AddSQuot(strKatashiki))

            dt = typDba.ExecRTbl(strSql.ToString)
            lngcount = dt.Rows.Count

            'レコードがない場合、終了
            If lngcount = 0 Then

                ' When nothing matches, the method returns early without touching
                ' dtMoshiukeruList.
                Exit Sub

            End If

            '一件取得
            For Each drBase In dt.Rows

                ' A fresh builder per record keeps each row's text separate; column values go in
                ' through their string form, so a DBNull column shows as empty, e.g. a null BIKO
                ' gives "備考:]".
                sb = New StringBuilder

                'サイドスリップ特例
                sb.AppendFormat("サイドスリップ特例[車名:{0}、型式:{1}、通称名:{2}、横滑り量:{3}、備考:{4}]", _
                              drBase.Item("SHAMEI"), _
                              drBase.Item("KATASHIKI"), _
                              drBase.Item("ALIAS"), _
                              drBase.Item("SIDESLIP_VALUE"), _
                              drBase.Item("BIKO"))


                'DataTableに行を追加
                dr = dtMoshiukeruList.NewRow

                ' The target table must already contain a column named "申受け文"; setting a column
                ' that does not exist throws, and that error is logged and rethrown.
                dr("申受け文") = sb.ToString

                ' AcceptChanges follows every Add, which leaves each row Unchanged, so a caller
                ' looking at RowState or GetChanges will not see these rows as added; it also
                ' commits any other pending edits in the table.
                dtMoshiukeruList.Rows.Add(dr)

                '変更を確定する
                dtMoshiukeruList.AcceptChanges()

            Next

        Catch exDB As DBException
            log4.Fatal("エクセプション", exDB)
            Throw exDB
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub
#End Region
#Region "リコール届出の受入れ処理"
    ''' <summary>
    ''' Follows the same flow as GetSideslip but reads T_JUTENSHARYO_RECALL. Each field is first
    ''' turned into a string and passed through Utility.GetLeftSJIS, with lengths 20, 20 and 40 and
    ''' a full-width space argument, before it is formatted.
    ''' </summary>
    Public Sub GetRecall(ByRef typDba As DBAccess, _
                           ByVal strKatashiki As String, _
                        ByRef dtMoshiukeruList As DataTable)

        Dim dt As DataTable
        Dim lngcount As Long

        Dim strSql As New StringBuilder
        Dim dr As DataRow
        Dim sb As StringBuilder
        Dim strBiko As String
        Dim strRecallNo As String
        Dim strTroublePart As String

        Dim drBase As DataRow
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strKatashiki"), "{1}", strKatashiki))

            'シーケンス
            strSql.Append(" SELECT")
            strSql.Append("  KATASHIKI,")
            strSql.Append("  RECALL_NO,")
            strSql.Append("  TROUBLE_PART,")
            strSql.Append("  BIKO")
            strSql.Append(" FROM")
            strSql.Append("  T_JUTENSHARYO_RECALL")
            strSql.Append(" WHERE")
            strSql.Append("  KATASHIKI = " & Utility.AddSQuot(strKatashiki))
            

            dt = typDba.ExecRTbl(strSql.ToString)
            lngcount = dt.Rows.Count

            'レコードがない場合、終了
            If lngcount = 0 Then

                Exit Sub

            End If

            '一件取得
            For Each drBase In dt.Rows

                ' ToString on a DBNull column gives an empty string, so a null field becomes ""
                ' instead of failing.
                strRecallNo = drBase.Item("RECALL_NO").ToString
                strTroublePart = drBase.Item("TROUBLE_PART").ToString
                strBiko = drBase.Item("BIKO").ToString

                sb = New StringBuilder

                'リコール届出
                sb.AppendFormat("リコール対象[リコール届出番号:{0}、不具合の部位:{1}、備考:{2}]", _
                                Utility.GetLeftSJIS(strRecallNo, 20, "　"), _
                                Utility.GetLeftSJIS(strTroublePart, 20, "　"), _
                                Utility.GetLeftSJIS(strBiko, 40, "　"))

                'DataTableに行を追加
                dr = dtMoshiukeruList.NewRow
                dr("申受け文") = sb.ToString
                dtMoshiukeruList.Rows.Add(dr)

                '変更を確定する
                dtMoshiukeruList.AcceptChanges()

            Next

        Catch exDB As DBException
            log4.Fatal("エクセプション", exDB)
            Throw exDB
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub
#End Region
#Region "不適合の受入れ処理"
    ''' <summary>
    ''' For each T_JUTENSHARYO_FUTEKIGO row of the model, up to three location codes are each
    ''' resolved to a readable path through M_FUTEKIGO, and the three texts are joined into one row.
    ''' A code that is empty or matches nothing leaves its slot blank, but the row is still added;
    ''' for example, if only code 1 resolves, to "X", the row reads "不適合多数[不適合箇所:X、、]".
    ''' </summary>
    Public Sub GetFutekigo(ByRef typDba As DBAccess, _
                           ByVal strKatashiki As String, _
                        ByRef dtMoshiukeruList As DataTable)

        Dim dt As DataTable
        Dim lngcount As Long
        Dim strFutekigo1 As String = String.Empty
        Dim strFutekigo2 As String = String.Empty
        Dim strFutekigo3 As String = String.Empty
        Dim strSql As New StringBuilder
        Dim dr As DataRow
        Dim sb As StringBuilder
        Dim strLocalCode1 As String
        Dim strLocalCode2 As String
        Dim strLocalCode3 As String
        Dim drBase As DataRow
        Dim dtFutekigo01 As DataTable
        Dim drFutekigo01 As DataRow
        Dim dtFutekigo02 As DataTable
        Dim drFutekigo02 As DataRow
        Dim dtFutekigo03 As DataTable
        Dim drFutekigo03 As DataRow
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strKatashiki"), "{1}", strKatashiki))

            'シーケンス
            strSql.Append(" SELECT")
            strSql.Append("  KATASHIKI,")
            strSql.Append("  LOCAL_CODE1,")
            strSql.Append("  LOCAL_CODE2,")
            strSql.Append("  LOCAL_CODE3")
            strSql.Append(" FROM")
            strSql.Append("  T_JUTENSHARYO_FUTEKIGO")
            strSql.Append(" WHERE")
            strSql.Append("  KATASHIKI = " & Utility.AddSQuot(strKatashiki))

            dt = typDba.ExecRTbl(strSql.ToString)
            lngcount = dt.Rows.Count

            'レコードがない場合、終了
            If lngcount = 0 Then

                Exit Sub

            End If

            '一件取得
            For Each drBase In dt.Rows
                ' These are reset for each record so that text from the previous record never
                ' carries into this record's row.
                strFutekigo1 = String.Empty : strFutekigo2 = String.Empty : strFutekigo3 = String.Empty

                ' Doubling single quotes lets each code sit inside the '{0}' literals of the
                ' lookup SQL without closing the literal early.
                strLocalCode1 = drBase.Item("LOCAL_CODE1").ToString.Replace("'", "''")
                strLocalCode2 = drBase.Item("LOCAL_CODE2").ToString.Replace("'", "''")
                strLocalCode3 = drBase.Item("LOCAL_CODE3").ToString.Replace("'", "''")

                'LOCAL_CODE1
                If Utility.IsNull(strLocalCode1) = False Then

                    ' The same StringBuilder is reused, so it is cleared first to drop the
                    ' previous query (the model-code query or the previous code's lookup).
                    strSql.Remove(0, strSql.Length)
                    strSql.Append(" SELECT Distinct")
                    ' The text joins four levels: A, '－', B, then C, '－', D, with C or D turned
                    ' into empty text when it is '－' or '→'. For example, A='X', B='Y', C='→',
                    ' D='Z' gives "X－Y－Z"; there is no separator between B and C.
                    strSql.Append("  A.LIST_TEXT  || '－' || B.LIST_TEXT ||")
                    strSql.Append("   DECODE(C.LIST_TEXT, '－', '', '→', '', C.LIST_TEXT) || '－' ||")
                    strSql.Append("   DECODE(D.LIST_TEXT, '－', '', '→', '', D.LIST_TEXT)  AS LIST_TEXT")
                    strSql.Append(" FROM")
                    strSql.Append("  M_FUTEKIGO A")
                    ' Left joins keep the top-level row even when a lower level has no match, so a
                    ' code whose lower parts match nothing can still produce text.
                    strSql.Append(" Left Join M_FUTEKIGO B")
                    strSql.Append(" On B.PARENT_ID = A.LIST_ID")
                    strSql.Append("  And B.LIST_LEVEL = 1")
                    ' The code is sliced by fixed positions: characters 1-2 pick A (level 0), 3-5
                    ' pick B (level 1), 6-8 pick C (level 2) and 9-11 pick D (level 3), while C's
                    ' NAIYO_GROUP is characters 1-2 and D's is characters 3-5. For "01002003004"
                    ' this gives A='01', B='002', C='003', D='004', C group '01' and D group
                    ' '002'.
                    strSql.AppendFormat("  And B.LIST_ID = Substr('{0}',3,3)", strLocalCode1)
                    strSql.Append("  And B.NAIYO_GROUP = 0")
                    strSql.Append("  And B.TYPE_CODE = A.TYPE_CODE")
                    strSql.Append(" Left Join M_FUTEKIGO C")
                    strSql.Append(" On C.PARENT_ID = B.LIST_ID")
                    strSql.Append("  And C.LIST_LEVEL = 2")
                    strSql.AppendFormat("  And C.LIST_ID = Substr('{0}',6,3)", strLocalCode1)
                    strSql.AppendFormat("  And C.NAIYO_GROUP = Substr('{0}',1,2)", strLocalCode1)
                    strSql.Append("  And C.TYPE_CODE = A.TYPE_CODE")
                    strSql.Append(" Left Join M_FUTEKIGO D")
                    strSql.Append(" On D.PARENT_ID = C.LIST_ID")
                    strSql.Append("  And D.LIST_LEVEL = 3")
                    strSql.AppendFormat("  And D.LIST_ID = Substr('{0}',9,3)", strLocalCode1)
                    strSql.AppendFormat("  And D.NAIYO_GROUP = Substr('{0}',3,3)", strLocalCode1)
                    strSql.Append("  And D.TYPE_CODE = A.TYPE_CODE")
                    strSql.Append(" Where A.PARENT_ID = 0")
                    strSql.Append("  And A.LIST_LEVEL = 0")
                    strSql.AppendFormat("  And A.LIST_ID = Substr('{0}',1,2)", strLocalCode1)
                    strSql.Append("  And A.TYPE_CODE =")
                    ' All four levels share a TYPE_CODE chosen from the code's prefix. If the
                    ' first two characters are '01' it is 22; otherwise a first five characters of
                    ' '90101' to '90106' give 28, 29, 30, 31, 32 and 27 respectively, and anything
                    ' else gives 99. "01002003004" gives 22, and "90103..." gives 30.
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 2), '01', 22,", strLocalCode1)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90101', 28,", strLocalCode1)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90102', 29,", strLocalCode1)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90103', 30,", strLocalCode1)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90104', 31,", strLocalCode1)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90105', 32,", strLocalCode1)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90106', 27,", strLocalCode1)
                    ' This closes the seven nested Decode calls opened above; if a prefix is added
                    ' or removed, the count of ')' must be changed to match.
                    strSql.AppendFormat("                99)))))))")

                    dtFutekigo01 = New DataTable
                    dtFutekigo01 = typDba.ExecRTbl(strSql.ToString)

                    If dtFutekigo01.Rows.Count > 0 Then

                        ' Only the first row's LIST_TEXT is used; Distinct removes identical
                        ' texts, but when several different texts come back, the one used depends
                        ' on the order in which the database returns them.
                        drFutekigo01 = typDba.ExecRTbl(strSql.ToString).Rows(0)
                        strFutekigo1 = drFutekigo01.Item("LIST_TEXT").ToString

                    End If
                End If

                'LOCAL_CODE2
                If Utility.IsNull(strLocalCode2) = False Then

                    ' LOCAL_CODE2 and LOCAL_CODE3 use the identical query with their own code, so
                    ' any change to the lookup must be made in all three copies.
                    strSql.Remove(0, strSql.Length)
                    strSql.Append(" SELECT Distinct")
                    strSql.Append("  A.LIST_TEXT  || '－' || B.LIST_TEXT ||")
                    strSql.Append("   DECODE(C.LIST_TEXT, '－', '', '→', '', C.LIST_TEXT) || '－' ||")
                    strSql.Append("   DECODE(D.LIST_TEXT, '－', '', '→', '', D.LIST_TEXT)  AS LIST_TEXT")
                    strSql.Append(" FROM")
                    strSql.Append("  M_FUTEKIGO A")
                    strSql.Append(" Left Join M_FUTEKIGO B")
                    strSql.Append(" On B.PARENT_ID = A.LIST_ID")
                    strSql.Append("  And B.LIST_LEVEL = 1")
                    strSql.AppendFormat("  And B.LIST_ID = Substr('{0}',3,3)", strLocalCode2)
                    strSql.Append("  And B.NAIYO_GROUP = 0")
                    strSql.Append("  And B.TYPE_CODE = A.TYPE_CODE")
                    strSql.Append(" Left Join M_FUTEKIGO C")
                    strSql.Append(" On C.PARENT_ID = B.LIST_ID")
                    strSql.Append("  And C.LIST_LEVEL = 2")
                    strSql.AppendFormat("  And C.LIST_ID = Substr('{0}',6,3)", strLocalCode2)
                    strSql.AppendFormat("  And C.NAIYO_GROUP = Substr('{0}',1,2)", strLocalCode2)
                    strSql.Append("  And C.TYPE_CODE = A.TYPE_CODE")
                    strSql.Append(" Left Join M_FUTEKIGO D")
                    strSql.Append(" On D.PARENT_ID = C.LIST_ID")
                    strSql.Append("  And D.LIST_LEVEL = 3")
                    strSql.AppendFormat("  And D.LIST_ID = Substr('{0}',9,3)", strLocalCode2)
                    strSql.AppendFormat("  And D.NAIYO_GROUP = Substr('{0}',3,3)", strLocalCode2)
                    strSql.Append("  And D.TYPE_CODE = A.TYPE_CODE")
                    strSql.Append(" Where A.PARENT_ID = 0")
                    strSql.Append("  And A.LIST_LEVEL = 0")
                    strSql.AppendFormat("  And A.LIST_ID = Substr('{0}',1,2)", strLocalCode2)
                    strSql.Append("  And A.TYPE_CODE =")
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 2), '01', 22,", strLocalCode2)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90101', 28,", strLocalCode2)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90102', 29,", strLocalCode2)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90103', 30,", strLocalCode2)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90104', 31,", strLocalCode2)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90105', 32,", strLocalCode2)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90106', 27,", strLocalCode2)
                    strSql.AppendFormat("                99)))))))")

                    dtFutekigo02 = New DataTable
                    dtFutekigo02 = typDba.ExecRTbl(strSql.ToString)

                    If dtFutekigo02.Rows.Count > 0 Then
                        drFutekigo02 = typDba.ExecRTbl(strSql.ToString).Rows(0)
                        strFutekigo2 = drFutekigo02.Item("LIST_TEXT").ToString
                    End If

                End If

                'LOCAL_CODE3
                If Utility.IsNull(strLocalCode3) = False Then

                    strSql.Remove(0, strSql.Length)
                    strSql.Append(" SELECT Distinct")
                    strSql.Append("  A.LIST_TEXT  || '－' || B.LIST_TEXT ||")
                    strSql.Append("   DECODE(C.LIST_TEXT, '－', '', '→', '', C.LIST_TEXT) || '－' ||")
                    strSql.Append("   DECODE(D.LIST_TEXT, '－', '', '→', '', D.LIST_TEXT)  AS LIST_TEXT")
                    strSql.Append(" FROM")
                    strSql.Append("  M_FUTEKIGO A")
                    strSql.Append(" Left Join M_FUTEKIGO B")
                    strSql.Append(" On B.PARENT_ID = A.LIST_ID")
                    strSql.Append("  And B.LIST_LEVEL = 1")
                    strSql.AppendFormat("  And B.LIST_ID = Substr('{0}',3,3)", strLocalCode3)
                    strSql.Append("  And B.NAIYO_GROUP = 0")
                    strSql.Append("  And B.TYPE_CODE = A.TYPE_CODE")
                    strSql.Append(" Left Join M_FUTEKIGO C")
                    strSql.Append(" On C.PARENT_ID = B.LIST_ID")
                    strSql.Append("  And C.LIST_LEVEL = 2")
                    strSql.AppendFormat("  And C.LIST_ID = Substr('{0}',6,3)", strLocalCode3)
                    strSql.AppendFormat("  And C.NAIYO_GROUP = Substr('{0}',1,2)", strLocalCode3)
                    strSql.Append("  And C.TYPE_CODE = A.TYPE_CODE")
                    strSql.Append(" Left Join M_FUTEKIGO D")
                    strSql.Append(" On D.PARENT_ID = C.LIST_ID")
                    strSql.Append("  And D.LIST_LEVEL = 3")
                    strSql.AppendFormat("  And D.LIST_ID = Substr('{0}',9,3)", strLocalCode3)
                    strSql.AppendFormat("  And D.NAIYO_GROUP = Substr('{0}',3,3)", strLocalCode3)
                    strSql.Append("  And D.TYPE_CODE = A.TYPE_CODE")
                    strSql.Append(" Where A.PARENT_ID = 0")
                    strSql.Append("  And A.LIST_LEVEL = 0")
                    strSql.AppendFormat("  And A.LIST_ID = Substr('{0}',1,2)", strLocalCode3)
                    strSql.Append("  And A.TYPE_CODE =")
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 2), '01', 22,", strLocalCode3)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90101', 28,", strLocalCode3)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90102', 29,", strLocalCode3)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90103', 30,", strLocalCode3)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90104', 31,", strLocalCode3)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90105', 32,", strLocalCode3)
                    strSql.AppendFormat("                    Decode(Substr('{0}', 1, 5), '90106', 27,", strLocalCode3)
                    strSql.AppendFormat("                99)))))))")

                    dtFutekigo03 = New DataTable
                    dtFutekigo03 = typDba.ExecRTbl(strSql.ToString)

                    If dtFutekigo03.Rows.Count > 0 Then
                        drFutekigo03 = typDba.ExecRTbl(strSql.ToString).Rows(0)
                        strFutekigo3 = drFutekigo03.Item("LIST_TEXT").ToString
                    End If
                End If

                ' The row is built and added even when all three slots are empty, giving
                ' "不適合多数[不適合箇所:、、]".
                sb = New StringBuilder

                '不適合
                sb.AppendFormat("不適合多数[不適合箇所:{0}、{1}、{2}]", strFutekigo1, strFutekigo2, strFutekigo3)
                dr = dtMoshiukeruList.NewRow
                dr("申受け文") = sb.ToString
                dtMoshiukeruList.Rows.Add(dr)

                '変更を確定する
                dtMoshiukeruList.AcceptChanges()

            Next

        Catch exDB As DBException
            log4.Fatal("エクセプション", exDB)
            Throw exDB
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub
#End Region
#Region "不審車両の受入れ処理"
    ''' <summary>
    ''' Adds one row for each T_JUTENSHARYO_TSUHO record whose SHADAI_NO equals the chassis number,
    ''' showing only its remarks passed through Utility.GetLeftSJIS with length 40. Instead of
    ''' returning early on no match, it wraps the loop in a count check; either way, nothing is
    ''' added when no record matches.
    ''' </summary>
    Public Sub GetFushinsharyo(ByRef typDba As DBAccess, _
                               ByVal strShadaiNo As String _
                               , ByRef dtMoshiukeruList As DataTable)

        Dim dt As DataTable
        Dim lngcount As Long

        Dim strSql As New StringBuilder
        Dim dr As DataRow
        Dim sb As StringBuilder
        Dim drBase As DataRow
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShadaiNo"), "{1}", strShadaiNo))

            '不審車両
            strSql.Append(" SELECT")
            strSql.Append("  SHADAI_NO,")
            strSql.Append("  BIKO")
            strSql.Append(" FROM")
            strSql.Append("  T_JUTENSHARYO_TSUHO")
            strSql.Append(" WHERE")
            strSql.Append("  SHADAI_NO = " & Utility.AddSQuot(strShadaiNo))


            dt = typDba.ExecRTbl(strSql.ToString)
            lngcount = dt.Rows.Count

            '取得結果あり
            If lngcount > 0 Then

                '一件取得
                For Each drBase In dt.Rows

                    sb = New StringBuilder

                    '不審車両
                    sb.AppendFormat("不審車両[備考:{0}]", Utility.GetLeftSJIS(drBase.Item("BIKO").ToString, 40, "　"))


                    'DataTableに行を追加
                    dr = dtMoshiukeruList.NewRow

                    dr("申受け文") = sb.ToString

                    dtMoshiukeruList.Rows.Add(dr)

                    '変更を確定する
                    dtMoshiukeruList.AcceptChanges()

                Next

            End If

        Catch exDB As DBException
            log4.Fatal("エクセプション", exDB)
            Throw exDB
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub
#End Region
End Class

#Region "列挙定数"

#End Region
