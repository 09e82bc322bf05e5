''' <summary>ShokaiManager's inquiry jobs against MariaDB and the inquiry responder stand-in, with their forms on Xvfb.</summary>
Public Class ShokaiManagerTests

    <Fact>
    Public Sub FlaggedVehicleInquiryOpensFormC800WithTheVehiclesRounds()
        ' Stamp marks and chassis number make 25 bytes, more than the 23 of the inquiry condition.
        InsertVehicle(99101, "*", "TSTLONGCHASSIS-0000001", "S99101")
        ' Lists the chassis under office 99002, which is not the manager's 99001, so the vehicle
        ' is flagged.
        Flag("*", "TSTLONGCHASSIS-0000001")
        Dim m = Manager(99101)
        Dim condition = "", rounds As New List(Of String), sideSlip = "", moshiuke As New List(Of String)
        ' FormC300 is answered with its inquiry button, and FormC800 is read and then closed; any
        ' other form returns False, so Run offers it again on a later tick.
        Dim ret = Run(Function() m.StartFushinSharyoShokai("H300", "H400", "H900"),
                      Function(f)
                          Select Case f.Name
                              Case "FormC300"
                                  Click(f, "btnShokai")
                              Case "FormC800"
                                  condition = f.Controls.Find("lblCondition", True)(0).Text
                                  For Each r As DataGridViewRow In Grid(f, "dgvKaisu").Rows
                                      ' Cells 0, 3 and 5 of each round row are joined as round
                                      ' number, verdict and mark, for example "1:不適合:×".
                                      rounds.Add(r.Cells(0).Value & ":" & r.Cells(3).Value & ":" & r.Cells(5).Value)
                                  Next
                                  ' Columns 2 and 3 of the first result row; round 2 stores
                                  ' WA_FVALUE '25', which the form shows as 2.5 mm/m.
                                  sideSlip = Grid(f, "dgvResult").Item(2, 0).Value & Grid(f, "dgvResult").Item(3, 0).Value
                                  moshiuke.AddRange(DirectCast(f.Controls.Find("lstMoshiuke", True)(0), ListBox).Items.Cast(Of String))
                                  ' Closing FormC800 ends the inquiry, which then returns CANCEL.
                                  f.Close()
                              Case Else
                                  Return False
                          End Select
                          Return True
                      End Function)
        ' No FormC90x box was closed during the run.
        Assert.Empty(Messages)
        Assert.Equal(CommonConst.Result.CANCEL, ret)
        ' The condition label keeps the whole 25-byte number with its stamp marks.
        Assert.Contains("車台番号:*TSTLONGCHASSIS-0000001* シリアル番号:", condition)
        ' The unjudged third round is left out; the newest round is shown with its side-slip result.
        Assert.Equal({"1:不適合:×", "2:適合:○訂"}, rounds.ToArray())
        Assert.Equal("○IN   2.5 mm/m", sideSlip)
        ' One note ends a longer line; the other stands as a line of its own.
        Assert.Contains(moshiuke, Function(s) s.EndsWith("[近接排気騒音確認要]"))
        Assert.Contains("[原動機同一性未確認]", moshiuke)
        ' The responder answered this inquiry with result 0, and its file exists under
        ' ResultData's hushinsha folder.
        Dim answer = Query("SELECT SHOKAI_RESULT, SHOKAI_FILE FROM T_SHINSA_SHOKAI WHERE SHADAI_NO = 'TSTLONGCHASSIS-0000001'")
        Assert.Equal("0", answer.Rows(0)("SHOKAI_RESULT").ToString)
        Assert.True(IO.File.Exists(Path.Combine(ResultData(), "hushinsha", answer.Rows(0)("SHOKAI_FILE").ToString)))
    End Sub

    <Fact>
    Public Sub OnlyAListedVehicleIsFlagged()
        InsertVehicle(99102, "", "TST-99102", "S99102")
        Flag("", "TST-99102")
        Dim flagged = Manager(99102)
        ' A listed vehicle gives YES and sets IsHoanShinsa.
        Assert.Equal(CommonConst.Result.YES, flagged.JudgeFushinSharyo())
        Assert.True(flagged.IsHoanShinsa)
        InsertVehicle(99103, "", "TST-99103", "S99103")
        ' With no list row for 99103, both the check and the inquiry give NO.
        Exec("DELETE FROM T_FUSHIN_SHARYO_LIST WHERE SHADAI_NO = 'TST-99103'")
        Assert.Equal(CommonConst.Result.NO, Manager(99103).JudgeFushinSharyo())
        Assert.Equal(CommonConst.Result.NO, Run(Function() Manager(99103).StartFushinSharyoShokai("H300", "H400", "H900")))
    End Sub

    <Fact>
    Public Sub StartShokaiNeedsAChassisSerialOrWholePlate()
        ' A pool of one connection: a lookup that kept its connection would leave none for the next.
        Dim m As New ShokaiManager With {.Connection = ConnectionString & ";Maximum Pool Size=1;Connection Timeout=5", .Shubetsu = 1, .PortNo = 3}
        ' With nothing that identifies the vehicle, the job returns CANCEL.
        Assert.Equal(CommonConst.Result.CANCEL, Run(Function() m.StartShokai("H200", "H400", "H900")))
        ' A plate office alone is not a whole plate, so the result stays CANCEL.
        m.NoPlateShikyoku = "品川"
        Assert.Equal(CommonConst.Result.CANCEL, Run(Function() m.StartShokai("H200", "H400", "H900")))
        ' Run clears Messages first, so this checks only the second call's box: one C500-E001.
        Assert.Equal({Msg("C500-E001")}, Messages.ToArray())
    End Sub

    <Fact>
    Public Sub OrdinaryInquiryAfterTheStaffCardReadsBothReviewAndMeasurementResults()
        InsertVehicle(99104, "", "TST-99104", "S99104")
        ' What StartShokai does after FormC200 has read the card: FormC400, ReadXmlFile, FormC800 modeless.
        Dim m = Manager(99104), reread = 0, rounds = 0
        Dim ret = Run(Function()
                          Dim dba As New DBAccess(ConnectionString)
                          ' FormC400 gets a connection opened by the test, which is closed once
                          ' the dialog has ended.
                          dba.Open()
                          Dim c400 As New FormC400(dba, "H400", "H900")
                          c400.SerialNo = "S99104"
                          c400.Dakoku_1 = ""
                          c400.Dakoku_2 = ""
                          ' Bunrui 2 is the same value that Ask inserts for its requests.
                          c400.ShokaiBunrui = 2
                          c400.ShokuinId = "S001"
                          c400.FilePath = ResultData() & "shinsa\"
                          ' A dialog closed with anything other than OK ends the job with -1.
                          If c400.ShowDialog() <> DialogResult.OK Then Return -1
                          dba.Close()
                          m.XmlFile = c400.XmlFile
                          m.ShokaiShinsaBunrui = 1
                          ' OrElse reads a second time only after the first read succeeded; either
                          ' failure gives -2.
                          If Not m.ReadXmlFile("H900") OrElse Not m.ReadXmlFile("H900") Then Return -2
                          reread = m.GaikanJyoho(0).Rows.Count
                          Dim c800 As New FormC800(ConnectionString)
                          c800.WorkType = 10
                          c800.setShokaiData = m.XmlData
                          c800.GaikanJyoho = m.GaikanJyoho
                          c800.KikisinsaJoho = m.ShinsaJyoho
                          ' Shown modeless, so the job goes on at once to count the grid and close
                          ' the form.
                          c800.Show()
                          ' Two rows, because rounds 1 and 2 are judged and round 3 is not.
                          rounds = Grid(c800, "dgvKaisu").Rows.Count
                          c800.Close()
                          ' Bunrui 0 reads the same file again, this time for its measurement
                          ' history instead of the review results.
                          m.ShokaiShinsaBunrui = 0
                          Return If(m.ReadXmlFile("H900"), 0, -3)
                      End Function)
        Assert.Empty(Messages)
        Assert.Equal(0, ret)
        ' A second read of the same result leaves one visual check, not two.
        Assert.Equal(1, reread)
        Assert.Equal(2, rounds)
        ' These come from the history row InsertVehicle writes: HANTEI '0' and BODY_LENGTH 4690.
        Assert.Equal("0", m.KeisokuRireki(0).Hantei)
        Assert.Equal(4690, m.KeisokuRireki(0).Body_length)
    End Sub

    <Fact>
    Public Sub ReadXmlFileWithoutJudgedRowsShowsE011OrE012()
        InsertVehicle(99105, "", "TST-99105", "S99105", hantei:=False)
        ' A vehicle without any review round or measurement history.
        Exec("DELETE FROM T_SHAKEN WHERE JIMUSHO_CODE = '" & Office & "' AND SHAKEN_ID = 99106",
             "DELETE FROM T_SHINSA_SHOKAI WHERE SERIAL_NO = 'S99106'",
             "INSERT INTO T_SHAKEN (JIMUSHO_CODE, SHAKEN_ID, SERIAL_NO, IS_CREATE_HISTORY) VALUES ('" & Office & "', 99106, 'S99106', 1)")
        For Each serial In {"S99105", "S99106"}
            Dim m = Manager(99105)
            m.XmlFile = Path.Combine(ResultData(), "shinsa", Ask(serial))
            m.ShokaiShinsaBunrui = 1
            ' ReadXmlFile returns False, which maps to 0; with bunrui 1 the box is E011, and with
            ' bunrui 0 below it is E012.
            Assert.Equal(0, Run(Function() If(m.ReadXmlFile("H900"), 1, 0)))
            Assert.Equal({Msg("C500-E011")}, Messages.ToArray())
            m.ShokaiShinsaBunrui = 0
            Assert.Equal(0, Run(Function() If(m.ReadXmlFile("H900"), 1, 0)))
            Assert.Equal({Msg("C500-E012")}, Messages.ToArray())
        Next
    End Sub

    <Fact>
    Public Sub ResponderAnswersNoDataForAnUnknownVehicle()
        ' Removing old requests lets Ask read the row it inserts.
        Exec("DELETE FROM T_SHINSA_SHOKAI WHERE SERIAL_NO = 'S99999'")
        ' For an unknown serial the responder names no file and sets the result to 2.
        Assert.Equal("", Ask("S99999"))
        Assert.Equal("2", Query("SELECT SHOKAI_RESULT FROM T_SHINSA_SHOKAI WHERE SERIAL_NO = 'S99999'").Rows(0)(0).ToString)
    End Sub

    ''' <summary>Inserts a request as FormC400 does and returns the responder's result file once it has answered.</summary>
    Private Function Ask(serial As String) As String
        ' REQUEST_ID comes from the sequence's NEXTVAL, and SHOKAI_BUNRUI is 2.
        Exec("INSERT INTO T_SHINSA_SHOKAI (REQUEST_ID, SERIAL_NO, SHOKAI_BUNRUI, SHOKAI_DATE) VALUES (SEQ_T_SHINSA_SHOKAI.NEXTVAL, '" & serial & "', 2, SYSDATE)")
        ' Polls up to 60 times at 500 ms, about 30 seconds, before giving up.
        For i = 1 To 60
            ' Takes the first row for the serial, so callers delete older request rows beforehand.
            Dim row = Query("SELECT SHOKAI_RESULT, SHOKAI_FILE FROM T_SHINSA_SHOKAI WHERE SERIAL_NO = '" & serial & "'").Rows(0)
            ' An empty SHOKAI_RESULT means no answer has come yet.
            If row("SHOKAI_RESULT").ToString <> "" Then Return row("SHOKAI_FILE").ToString
            Threading.Thread.Sleep(500)
        Next
        Throw New TimeoutException("no answer for " & serial)
    End Function
End Class

''' <summary>The result grid helper FormC800 uses.</summary>
Public Class FormC800HelperTests
    <Fact>
    Public Sub PmdsMeasurementsAreShownAsNumbers()
        Dim dt As New DataTable
        For Each c In {"OP_TYPE", "OP_JG", "OP_AVERAGE", "OP_VALUE1", "OP_VALUE2", "OP_VALUE3", "DS_JG", "DS_AVERAGE", "DS_VALUE1", "DS_VALUE2", "DS_VALUE3"}
            dt.Columns.Add(c)
        Next
        ' Row 0 is type 1 with PM values; its DS columns are left out of Rows.Add and get no
        ' value.
        dt.Rows.Add("1", "0001", "1.2", "1.2", "0.35", "2")
        ' Row 1 is type 2 and has only DS values.
        dt.Rows.Add("2", "", "", "", "", "", "0001", "12.4", "12.4", "30", "7")
        ' The grid itself adds no new-row line.
        Dim grid As New DataGridView With {.AllowUserToAddRows = False}
        For i = 1 To 4
            grid.Columns.Add("c" & i, "c" & i)
        Next
        Dim helper As New clsFromC800(ConnectionString)
        helper.setShinsa_PMDS(dt.Rows(0), grid)
        ' Column 3 of rows 1 to 4 holds the average and then the three values, each with two
        ' decimals and " m-1", so "2" becomes "2.00 m-1".
        Assert.Equal({"1.20 m-1", "1.20 m-1", "0.35 m-1", "2.00 m-1"}, Enumerable.Range(1, 4).Select(Function(i) grid.Item(3, i).Value.ToString).ToArray())
        helper.setShinsa_PMDS(dt.Rows(1), grid)
        ' The second call writes over the same cells; DS values are rounded to whole numbers and
        ' right-aligned in four places before " %", so 12.4 becomes "  12 %" and 7 becomes "   7
        ' %".
        Assert.Equal({"  12 %", "  12 %", "  30 %", "   7 %"}, Enumerable.Range(1, 4).Select(Function(i) grid.Item(3, i).Value.ToString).ToArray())
    End Sub
End Class
