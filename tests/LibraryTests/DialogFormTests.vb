Imports System.Globalization
Imports System.Reflection
Imports System.Threading
Imports System.Drawing

''' <summary>FormC500, C600, C700, the C901–C905 message boxes, frmShokenScan (ShokenDamon) and BaseForm as a caller opens them.</summary>
Public Class DialogFormTests

    Private Shared Function Check(f As Control, name As String) As CheckBox
        ' DirectCast throws InvalidCastException when the named control is not a CheckBox.
        Return DirectCast(Find(f, name), CheckBox)
    End Function

    <Fact>
    Public Sub CheckListReadsTheChecksAndShowsTheDetailOfARow()
        ' Clears then seeds one row in each of three check tables for SHAKEN_ID 95001, each with a
        ' different entry time, so reruns start from the same data.
        TestDb.Exec("DELETE FROM T_CHECK_SAITEICHIJOKO WHERE SHAKEN_ID = 95001", "DELETE FROM T_CHECK_KINSO WHERE SHAKEN_ID = 95001",
                    "DELETE FROM T_CHECK_KASHIKOSEN WHERE SHAKEN_ID = 95001",
                    "INSERT INTO T_CHECK_KASHIKOSEN (JIMUSHO_CODE, SHAKEN_ID, PAY_COUNT, OPTION_NO, IS_YUKO, ENTRY_SHOKUIN_ID, ENTRY_DATE, FRONT_SIDE, LEFT_SIDE, RIGHT_SIDE) " &
                    "VALUES ('001', 95001, 1, 1, '1', 'PW0001', TO_DATE('2026/12/15 11:00:00', 'YYYY/MM/DD HH24:MI:SS'), 71, 72, 73)",
                    "INSERT INTO T_CHECK_SAITEICHIJOKO (JIMUSHO_CODE, SHAKEN_ID, PAY_COUNT, OPTION_NO, IS_YUKO, ENTRY_SHOKUIN_ID, ENTRY_DATE, MEASURE_VALUE) " &
                    "VALUES ('001', 95001, 1, 1, '1', 'PW0001', TO_DATE('2026/12/15 09:00:00', 'YYYY/MM/DD HH24:MI:SS'), 12)",
                    "INSERT INTO T_CHECK_KINSO (JIMUSHO_CODE, SHAKEN_ID, PAY_COUNT, OPTION_NO, IS_YUKO, ENTRY_SHOKUIN_ID, ENTRY_DATE, MEASURE_VALUE1, MEASURE_VALUE2, AVERAGE_VALUE, REV_COUNT) " &
                    "VALUES ('001', 95001, 1, 1, '1', 'PW0001', TO_DATE('2026/12/15 10:00:00', 'YYYY/MM/DD HH24:MI:SS'), 90, 92, 91, 3000)")
        Dim f As New FormC500(New DBAccess(TestDb.ConnectionString), "H500：確認項目一覧")
        ' These four keys select the seeded rows when the form loads them through the DBAccess
        ' given above.
        f.JiMuSyoCode = "001" : f.ShaKenID = "95001" : f.PayCount = "1" : f.OptionNo = "1"
        Dim rows As New List(Of String)
        Dim panel As String = Nothing
        ' The callback runs while the modal dialog is open; it collects each grid row as "item
        ' name/entry date".
        OnDialog(Of FormC500)(Sub(c500)
                                  Dim grid = DirectCast(Find(c500, "dgvList"), DataGridView)
                                  For Each r As DataGridViewRow In grid.Rows
                                      rows.Add(r.Cells("txtKoumokuName").Value.ToString() & "/" & r.Cells("txtTourokuDate").Value.ToString())
                                  Next
                                  ' A click on 詳細 of the first row (可視光線透過率): the cell becomes current, then CellClick.
                                  grid.CurrentCell = grid("btnSyousaiHyouji", 0)
                                  ' OnCellClick is protected, so it is invoked by reflection with
                                  ' the btnSyousaiHyouji column index and row 0, after that cell
                                  ' was made current.
                                  panel = AnswerMessage(Of FormC901)(Sub() GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).
                                      Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns("btnSyousaiHyouji").Index, 0)})) & "|"
                                  ' Appends the names of the visible group boxes, then the six
                                  ' Gaikan5 label texts, all separated by "|".
                                  panel &= String.Join("|", c500.Controls.OfType(Of GroupBox)().Where(Function(p) p.Visible).Select(Function(p) p.Name)) & "|" &
                                          String.Join("|", {"lblGaikan5Cell4", "lblGaikan5Val1", "lblGaikan5Cell5", "lblGaikan5Val2", "lblGaikan5Cell6", "lblGaikan5Val3"}.Select(Function(n) Find(c500, n).Text))
                                  ' Pressing btnBack ends the dialog, and ShowDialog then returns
                                  ' OK.
                                  Click(c500, "btnBack")
                              End Sub)
        Assert.Equal(DialogResult.OK, f.ShowDialog())
        ' Rows come out by entry time, latest first, whichever table they came from.
        Assert.Equal({"可視光線透過率/2026/12/15 11:00:00", "近接排気騒音/2026/12/15 10:00:00", "最低地上高/2026/12/15 09:00:00"}, rows)
        ' No error box; its panel alone, with the front reading, the right one beside 右 and the left one beside 左.
        Assert.Equal("|pnlKashikosen|可視光線透過率|71 %|右|73 %|左|72 %", panel)

        ' Second case: no database. The rows are handed in through SanSyoJouHou as a table with
        ' these columns, and one given row must produce exactly one grid row.
        Dim given = New DataTable()
        For Each c In "Gaikanmei,EntryDate,EntryShokuninmei,KakuninDate,KakuninShokuninmei,GaikanShubetsuCode,Hyojichi1,Hyojichi2,Hyojichi3,Hyojichi4,Hyojichi5,Hyojichi6".Split(","c)
            given.Columns.Add(c)
        Next
        given.Rows.Add("最低地上高", "2026/12/14 08:00:00", "", "", "", "1", "15", "", "", "", "", "")
        Dim shown As New FormC500(Nothing, "K500：確認項目一覧", "YES", 2)
        shown.SanSyoJouHou = given
        Dim count = -1
        OnDialog(Of FormC500)(Sub(c500)
                                  count = DirectCast(Find(c500, "dgvList"), DataGridView).Rows.Count
                                  Click(c500, "btnBack")
                              End Sub)
        shown.ShowDialog()
        Assert.Equal(1, count)
    End Sub

    <Fact>
    Public Sub StampMarkPadFillsMarksAndChecksTheResult()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("ja-JP")
        Dim f As New FormC600(New DBAccess(TestDb.ConnectionString), "H510", 1)
        f.DakokuTaisyou = "" : f.Dakoku_1 = "" : f.Dakoku_2 = ""
        Dim seen As New List(Of String)
        OnDialog(Of FormC600)(Sub(c600)
                                  Dim text = Find(c600, "txtDakokuTaisyouData")
                                  Dim marks = Function() Find(c600, "lblDakoku1").Text & Find(c600, "lblDakoku2").Text
                                  ' With rbbKantou checked, the first two option boxes read 品川 and
                                  ' 練馬 and the third is hidden.
                                  Check(c600, "rbbKantou").Checked = True
                                  seen.Add(Find(c600, "chkSikyoku1").Text & "," & Find(c600, "chkSikyoku2").Text & "," & Find(c600, "chkSikyoku3").Visible)
                                  ' Checking the second option puts 練 into both mark labels.
                                  Check(c600, "chkSikyoku2").Checked = True
                                  seen.Add(marks())
                                  ' Checking chkKuniSelect changes the marks to 国 with the second
                                  ' label empty, and clears rbbKantou.
                                  Check(c600, "chkKuniSelect").Checked = True
                                  seen.Add(marks() & "," & Check(c600, "rbbKantou").Checked)
                                  ' "AB!1" is rejected with C200-E104. The 20-character text with
                                  ' 関東 and the first option is rejected with C510-E001.
                                  text.Text = "AB!1"
                                  Click(c600, "btnOK")
                                  seen.Add(Find(c600, "lblMessage").Text)
                                  text.Text = "ABCDEFGHIJKLMNOPQRST"
                                  Check(c600, "chkKuniSelect").Checked = False
                                  Check(c600, "rbbKantou").Checked = True
                                  Check(c600, "chkSikyoku1").Checked = True
                                  Click(c600, "btnOK")
                                  seen.Add(Find(c600, "lblMessage").Text)
                                  Click(c600, "btnCancle")
                                  Check(c600, "chkKuniSelect").Checked = True
                                  ' The final value 12-AB shows that btnCancle emptied the field
                                  ' and that the two number buttons typed 1 and 2.
                                  Click(c600, "btnSuuti1") : Click(c600, "btnSuuti2")
                                  text.Text &= "-AB"
                                  Click(c600, "btnOK")
                              End Sub)
        Assert.Equal(DialogResult.OK, f.ShowDialog())
        Assert.Equal({"品川,練馬,False", "練練", "国,False", Msg("C200-E104"), Msg("C510-E001")}, seen)
        ' Only the accepted input is stored: Dakoku_1 is 国, DakokuTaisyou is 12-AB and Dakoku_2
        ' stays empty.
        Assert.Equal("国|12-AB|", f.Dakoku_1 & "|" & f.DakokuTaisyou & "|" & f.Dakoku_2)
    End Sub

    <Fact>
    Public Sub HoldReasonsJoinAndStopAt160Bytes()
        Dim f As New FormC700("H700")
        Dim seen As New List(Of String)
        OnDialog(Of FormC700)(Sub(c700)
                                  ' The first reason alone gives 原動機相違, and chkRiyu3_1 stays
                                  ' disabled.
                                  Check(c700, "chkRiyu1_1").Checked = True
                                  seen.Add(f.Horyu_riyu & "," & Find(c700, "chkRiyu3_1").Enabled)
                                  ' Checking chkRiyu1_14 enables chkRiyu3_1, and checking that
                                  ' adds its text to Horyu_riyu.
                                  Check(c700, "chkRiyu1_14").Checked = True
                                  Check(c700, "chkRiyu3_1").Checked = True
                                  seen.Add(Find(c700, "chkRiyu3_1").Enabled & "," & f.Horyu_riyu.Contains("軌道用車輪及びガイド車輪"))
                                  ' Checking the remaining reasons goes past the limit, so
                                  ' C200-E006 appears. Horyu_riyu stays between 150 and 160 bytes
                                  ' in Shift_JIS.
                                  For i = 2 To 13
                                      Check(c700, "chkRiyu1_" & i).Checked = True
                                  Next
                                  seen.Add(Find(c700, "lblMessage").Text)
                                  Click(c700, "btnOK")
                              End Sub)
        Assert.Equal(DialogResult.OK, f.ShowDialog())
        Assert.Equal({"原動機相違,False", "True,True", Msg("C200-E006")}, seen)
        Assert.InRange(System.Text.Encoding.GetEncoding(932).GetByteCount(f.Horyu_riyu), 150, 160)
    End Sub

    ''' <summary>Shows a message box through show, reads it and presses the named button (or raises key).</summary>
    Private Shared Function Box(Of T As Form)(show As Func(Of DialogResult), button As String, Optional key As Keys = Keys.None) As String
        ' The dialog handler is registered before show() runs, so it picks up the box show opens.
        Dim seen As String = Nothing
        OnDialog(Of T)(Sub(f)
                           Dim m = Find(f, "lblMessage")
                           ' Records window title | display title | message | whether the message
                           ' is red | the button's caption.
                           seen = f.Text & "|" & Find(f, "lblDispTitle").Text & "|" & m.Text & "|" & (m.ForeColor = Color.Red) & "|" & Find(f, button).Text
                           If key = Keys.None Then
                               Click(f, button)
                           Else
                               ' For a key, the form's protected OnKeyUp is raised instead of
                               ' clicking the button, so the result shows which DialogResult that
                               ' key gives.
                               GetType(Control).GetMethod("OnKeyUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {New KeyEventArgs(key)})
                           End If
                       End Sub)
        ' The DialogResult from show comes first, followed by what the dialog displayed.
        Return show().ToString() & "|" & seen
    End Function

    <Fact>
    Public Sub MessageBoxesShowTextCodeColourAndTheirButtons()
        Dim rep = {"保安"}
        Dim text = Msg("C010-E001", "保安")
        ' With C010-E001 and these flags, the code follows the message on its own line in
        ' parentheses and the text is red; F1 ends the box with OK, and the button reads 終了.
        Assert.Equal("OK|H097：通信エラー|通信エラー|" & text & vbCrLf & "(C010-E001)|True|終了",
                     Box(Of FormC901)(Function() FormC901.Show("H097：通信エラー", "通信エラー", "C010-E001", rep, True, True), "btnOK", Keys.F1))
        Assert.Equal("Cancel|H902：確認|確認|" & Msg("C999-E002") & "|False|戻る",
                     Box(Of FormC902)(Function() FormC902.Show("H902：確認", "確認", "C999-E002"), "btnCancel", Keys.F2))
        Assert.Equal("OK|K903：警告|警告|" & Msg("C400-E001") & "|False|戻る",
                     Box(Of FormC903)(Function() FormC903.Show("K903：警告", "警告", "C400-E001", Nothing, False, False, 0), "btnOK"))
        Assert.Equal("Cancel|K904：確認|確認|" & Msg("C500-E001") & "|False|受付２へ",
                     Box(Of FormC904)(Function() FormC904.Show("K904：確認", "確認", "C500-E001", Nothing, False, False, 1, 0), "btnCancel"))
        Assert.Equal("OK|K905：確認|確認|" & Msg("C500-E001") & "|False|確認",
                     Box(Of FormC905)(Function() FormC905.Show("K905：確認", "確認", "C500-E001"), "btnOK"))
        ' An empty message code makes FormC903.Show throw ArgumentNullException.
        Assert.Throws(Of ArgumentNullException)(Function() FormC903.Show("K903", "警告", ""))
    End Sub

    <Fact>
    Public Sub OfficialCorrectionReasonsComeFromTheMaster()
        Dim dba As New DBAccess(TestDb.ConnectionString)
        Dim owner As New Form()
        owner.Show()
        Dim seen As String = Nothing
        Dim handler As EventHandler = Nothing
        handler = Sub(s, e)
                      ' The dialog is matched by its Name, frmShokenScan, because the test does
                      ' not reference its type.
                      Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Name = "frmShokenScan" AndAlso x.Visible)
                      If f Is Nothing Then Return
                      RemoveHandler Application.Idle, handler
                      ' DoEvents lets the dialog finish loading its reasons before they are read.
                      Application.DoEvents()
                      ' Before any choice, the first and third reasons come from the master;
                      ' chkRiyu_4 and btnCancelOk are disabled.
                      seen = f.Text & "|" & Find(f, "chkRiyu_1").Text & "," & Find(f, "chkRiyu_3").Text & "," & Find(f, "chkRiyu_4").Enabled & "," & Find(f, "btnCancelOk").Enabled
                      ' Checking chkRiyu_2 and the free-text box chkRiyu_99 returns msgs as
                      ' {"書類の誤記", "その他の理由"}.
                      Check(f, "chkRiyu_2").Checked = True
                      Check(f, "chkRiyu_99").Checked = True
                      Find(f, "txtRiyu").Text = "その他の理由"
                      Click(f, "btnCancelOk")
                  End Sub
        AddHandler Application.Idle, handler
        Dim msgs As String() = Nothing
        Assert.Equal(DialogResult.OK, ShokenDamon.Show(owner, "K350：職権訂正確認", msgs, dba))
        ' A master that cannot be read reaches the caller instead of a dialog without its reasons.
        handler = Sub(s, e)
                      Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Name = "frmShokenScan" AndAlso x.Visible)
                      If f IsNot Nothing Then f.Close()
                  End Sub
        AddHandler Application.Idle, handler
        Try
            ' Pointing at a database that does not exist makes the master read fail, and that
            ' failure must come out of Show as DBException.
            Assert.Throws(Of DBException)(Function() ShokenDamon.Show(owner, "K350", msgs, New DBAccess(TestDb.ConnectionString.Replace("Database=navi", "Database=none"))))
        Finally
            RemoveHandler Application.Idle, handler
        End Try
        owner.Close()
        Assert.Equal("K350：職権訂正確認|打刻の誤読,入力の誤り,False,False", seen)
        Assert.Equal({"書類の誤記", "その他の理由"}, msgs)
        ' With no owner, Show returns DialogResult.None.
        Assert.Equal(DialogResult.None, ShokenDamon.Show(Nothing, "K350", msgs, dba))
    End Sub

    <Fact>
    Public Sub BaseFormShowsTitleTraceAndClock()
        Dim f As New BaseForm()
        ' The second entry's True flag shows that caption in blue; no third entry is given, so
        ' rdBtnTrace_2 is hidden.
        f.lstTraceCaption(0) = New BaseForm.strctListTraceCaption("受付", False)
        f.lstTraceCaption(1) = New BaseForm.strctListTraceCaption("審査", True)
        f.Show()
        f.SetTitle("審査結果", "H100：審査結果")
        Dim trace0 = Find(f, "rdBtnTrace_0"), trace1 = Find(f, "rdBtnTrace_1")
        Assert.Equal("H100：審査結果|審査結果", f.Text & "|" & Find(f, "lblTitle").Text)
        Assert.Equal("受付|審査|True|False", trace0.Text & "|" & trace1.Text & "|" & (trace1.ForeColor = Color.Blue) & "|" & Find(f, "rdBtnTrace_2").Visible)
        Dim clock = Find(f, "lblDateTime")
        Dim until = Now.AddSeconds(3)
        ' Pumps messages for up to three seconds until the clock label is filled, then checks that
        ' its first ten characters are today's date in yyyy/MM/dd.
        While clock.Text = "" AndAlso Now < until
            Application.DoEvents()
            Thread.Sleep(50)
        End While
        Assert.Equal(Now.ToString("yyyy/MM/dd"), clock.Text.Substring(0, 10))
        f.Close()
    End Sub
End Class
