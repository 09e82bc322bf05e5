' 照会応答（本部システム）の代わり。
' 本物は navi_app.common の照会（FormC400 が T_SHINSA_SHOKAI に入れる依頼）に答える外部システムで、
' ここでは手に入らない。このプログラムはその代わりに、この端末の DB の行から答える：
' 新しい依頼（SHOKAI_RESULT が空）ごとに車台番号・シリアル番号・登録番号で T_SHAKEN の車両を探し、
' その審査・計測・確認項目の行を ShokaiManager.ReadXmlFile が読む照会結果XMLとして
' ResultData\hushinsha\（不審車両照会）または ResultData\shinsa\（検査データ照会）に書き、
' SHOKAI_RESULT=0 と SHOKAI_FILE を返す。車両が無ければ 2（データなし）、処理に失敗すれば 9。
' 使い方: ShokaiResponder.exe <VenusSetting.xml>  （DB/Connection と NetworkFolder/ResultData を読む）
Imports MySqlConnector

Module Program

    Private m_strConnection As String
    Private m_strResultData As String

    Sub Main(ByVal args As String())
        Dim xml As New System.Xml.XmlDocument
        xml.Load(args(0))
        m_strConnection = xml.SelectSingleNode("//DB/Connection").InnerText
        m_strResultData = xml.SelectSingleNode("//NetworkFolder/ResultData").InnerText
        Console.WriteLine("照会応答 開始: " & m_strResultData)
        Do
            Try
                For Each drRequest As DataRow In Query("SELECT * FROM T_SHINSA_SHOKAI WHERE SHOKAI_RESULT IS NULL ORDER BY REQUEST_ID").Rows
                    Answer(drRequest)
                Next
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try
            Threading.Thread.Sleep(1000)
        Loop
    End Sub

    ''' <summary>依頼1件に答える</summary>
    Private Sub Answer(ByVal drRequest As DataRow)
        Dim lngResult As Long = 9
        Dim strFile As String = Nothing
        Try
            Dim dtShaken As DataTable = FindShaken(drRequest)
            If dtShaken.Rows.Count = 0 Then
                lngResult = 2
            Else
                strFile = "shokai_" & drRequest("REQUEST_ID").ToString & ".xml"
                Dim strFolder As String = Path.Combine(m_strResultData, If(drRequest("SHOKAI_BUNRUI").ToString = "1", "hushinsha", "shinsa"))
                Directory.CreateDirectory(strFolder)
                MakeResult(dtShaken).WriteXml(Path.Combine(strFolder, strFile), XmlWriteMode.WriteSchema)
                lngResult = 0
            End If
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            strFile = Nothing
        End Try
        Query("UPDATE T_SHINSA_SHOKAI SET SHOKAI_RESULT = @r, SHOKAI_FILE = @f, SHOKAI_DONE_DATE = NOW(), LASTUPDATE = NOW() WHERE REQUEST_ID = @id",
              "@r", lngResult, "@f", strFile, "@id", drRequest("REQUEST_ID"))
        Console.WriteLine("依頼 " & drRequest("REQUEST_ID").ToString & " → " & lngResult & " " & strFile)
    End Sub

    ''' <summary>依頼の車台番号（打刻込み）・原番・シリアル番号・登録番号に合う最新の車両</summary>
    Private Function FindShaken(ByVal drRequest As DataRow) As DataTable
        Dim strFull As String = Key((drRequest("SHADAI_NO_DAKOKU_1").ToString & drRequest("SHADAI_NO").ToString & drRequest("SHADAI_NO_DAKOKU_2").ToString).Replace("-", ""))
        If drRequest("SHADAI_NO").ToString = String.Empty Then strFull = Nothing
        Return Query("SELECT * FROM T_SHAKEN WHERE" &
                     " REPLACE(CONCAT(IFNULL(SHADAI_NO_DAKOKU_1, ''), IFNULL(SHADAI_NO, ''), IFNULL(SHADAI_NO_DAKOKU_2, '')), '-', '') IN (@full, @orig)" &
                     " OR REPLACE(SHADAI_NO_ORIGINAL, '-', '') IN (@full, @orig)" &
                     " OR SERIAL_NO = @serial" &
                     " OR (NO_PLATE_SHIKYOKU = @ps AND NO_PLATE_KANA = @pk AND NO_PLATE_BANGO = @pn AND (@pb IS NULL OR NO_PLATE_BUNRUI = @pb))" &
                     " ORDER BY LASTUPDATE DESC, SHAKEN_ID DESC LIMIT 1",
                     "@full", strFull, "@orig", Key(drRequest("SHADAI_NO_ORIGINAL").ToString.Replace("-", "")),
                     "@serial", Key(drRequest("SERIAL_NO").ToString),
                     "@ps", Key(drRequest("TOROKU_SIKYOKUMEI").ToString), "@pk", Key(drRequest("TOROKU_KANA").ToString),
                     "@pn", Key(drRequest("TOROKU_BANGO").ToString), "@pb", Key(drRequest("TOROKU_BUNRUI").ToString))
    End Function

    ''' <summary>照会結果：車両の審査回と各審査の測定行（審査回と行をそろえる）、確認項目、計測履歴、申し受け</summary>
    Private Function MakeResult(ByVal dtShaken As DataTable) As DataSet
        Dim ds As New DataSet("shokai")
        Dim j As Object = dtShaken.Rows(0)("JIMUSHO_CODE")
        Dim s As Object = dtShaken.Rows(0)("SHAKEN_ID")
        Dim strWhere As String = " WHERE JIMUSHO_CODE = @j AND SHAKEN_ID = @s"

        dtShaken.TableName = "shaken"
        ds.Tables.Add(dtShaken)
        Dim dtHoan As DataTable = Query("SELECT * FROM T_HOAN_SHINSA" & strWhere & " ORDER BY TSUSAN_COUNT", "@j", j, "@s", s)
        dtHoan.TableName = "hoan_shinsa"
        ds.Tables.Add(dtHoan)
        For Each strPair As String In {"wa_shinsa:A", "br_shinsa:B", "sp_shinsa:S", "hl_shinsa:H", "pmds_shinsa:DSPM", "xt_shinsa:X"}
            Dim dtAll As DataTable = Query("SELECT * FROM T_HOAN_SOKUTEI_" & strPair.Split(":"c)(1) & strWhere & " ORDER BY TSUSAN_COUNT, YUKO_FLAG DESC", "@j", j, "@s", s)
            Dim dt As DataTable = dtAll.Clone()
            dt.TableName = strPair.Split(":"c)(0)
            For Each drHoan As DataRow In dtHoan.Rows
                Dim drFound() As DataRow = dtAll.Select("TSUSAN_COUNT = " & drHoan("TSUSAN_COUNT").ToString)
                If drFound.Length > 0 Then
                    dt.ImportRow(drFound(0))
                Else
                    dt.Rows.Add(dt.NewRow())
                End If
            Next
            ds.Tables.Add(dt)
        Next
        For Each strCheck As String In {"SAITEICHIJOKO", "KAITENTOSHUTSU", "KINSO", "SHIKIDOKEI", "KASHIKOSEN", "JWL_MARK", "CLIPNUT", "DIMENSION_WEIGHT", "SHINSA"}
            Dim dt As DataTable = Query("SELECT * FROM T_CHECK_" & strCheck & strWhere & " AND IS_YUKO = '1' ORDER BY OPTION_NO", "@j", j, "@s", s)
            dt.TableName = "check_" & strCheck.ToLower
            ds.Tables.Add(dt)
        Next
        Dim dtRireki As DataTable = Query("SELECT R.*, K.OPTION_NO AS SHOGENID, R.ENTRY_SHOKUIN_ID AS UKETSUKE_SHOKUIN_ID, R.ENTRY_DATE AS UKETSUKE_DATE" &
                                          " FROM T_KEISOKU_RIREKI R LEFT JOIN T_KEISOKU_SHINSA K ON K.JIMUSHO_CODE = R.JIMUSHO_CODE" &
                                          " AND K.SHAKEN_ID = R.SHAKEN_ID AND K.TSUSAN_COUNT = R.TSUSAN_COUNT" &
                                          " WHERE R.JIMUSHO_CODE = @j AND R.SHAKEN_ID = @s ORDER BY R.TSUSAN_COUNT, R.LIST_COUNT", "@j", j, "@s", s)
        dtRireki.TableName = "rireki"
        ds.Tables.Add(dtRireki)
        Dim dtMousiuke As DataTable = Query("SELECT MESSAGE_KIND, CREATE_SHOKUIN_ID, ENTRY_FUNCTION, MESSAGE FROM T_UKEOKURI_MESSAGE" & strWhere & " ORDER BY LIST_ID", "@j", j, "@s", s)
        dtMousiuke.TableName = "mousiuke"
        ds.Tables.Add(dtMousiuke)
        ' 計測オフセットと備考欄の行はこの端末の DB に表が無いため、列だけの表で返す
        ds.Tables.Add(EmptyTable("offset_record", "shogenid,list_id,jimusho_code,shaken_id,tsusan_count,adult,child,offset,is_normal,input_kind"))
        ds.Tables.Add(EmptyTable("bikoran", "shogenid,JIMUSHO_CODE,SHAKEN_ID,TSUSAN_COUNT,LIST_COUNT,PRE_OPTION_NO,IS_YUKO,PARENT_ID,LIST_ID,MOTAS_CODE,EDIT_CHARACTER,CHARACTER_COUNT"))
        Return ds
    End Function

    Private Function EmptyTable(ByVal strName As String, ByVal strColumns As String) As DataTable
        Dim dt As New DataTable(strName)
        For Each strColumn As String In strColumns.Split(","c)
            dt.Columns.Add(strColumn)
        Next
        Return dt
    End Function

    ''' <summary>照合用の値：空なら照合しない（NULL）</summary>
    Private Function Key(ByVal strValue As String) As String
        Return If(strValue.Trim = String.Empty, Nothing, strValue.Trim)
    End Function

    ''' <summary>SQL を値をパラメータにして実行し、結果の表を返す</summary>
    Private Function Query(ByVal strSql As String, ParamArray params As Object()) As DataTable
        Dim dt As New DataTable
        Using conn As New MySqlConnection(m_strConnection)
            conn.Open()
            Using cmd As New MySqlCommand(strSql, conn)
                For i As Integer = 0 To params.Length - 1 Step 2
                    cmd.Parameters.AddWithValue(CStr(params(i)), If(params(i + 1), DBNull.Value))
                Next
                Using da As New MySqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        End Using
        Return dt
    End Function

End Module
