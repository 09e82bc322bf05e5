Imports System.Threading

''' <summary>Test vehicles in the local MariaDB (through TestDb of LibraryTests), and a driver that runs inquiry jobs with their dialogs on Xvfb.</summary>
Public Module Shokai
    Public Const Office As String = "99001"

    ''' <summary>Messages of the FormC90x boxes closed by the last Run.</summary>
    Public Messages As New List(Of String)

    ''' <summary>
    ''' A vehicle of the office with two judged review rounds (× then ○) and one unjudged, side-slip and PM/DS
    ''' measurements, a visual check and a device check on option 1, and one judged measurement history row.
    ''' hantei = False leaves every round and history row unjudged.
    ''' </summary>
    Public Sub InsertVehicle(id As Integer, dakoku As String, chassis As String, serial As String, Optional hantei As Boolean = True)
        Dim k = "'" & Office & "', " & id
        Dim h = If(hantei, "'11'|'0'", "NULL|NULL").Split("|"c)
        Dim w = " WHERE JIMUSHO_CODE = '" & Office & "' AND SHAKEN_ID = " & id
        Exec("DELETE FROM T_SHAKEN" & w, "DELETE FROM T_HOAN_SHINSA" & w, "DELETE FROM T_HOAN_SOKUTEI_A" & w,
             "DELETE FROM T_HOAN_SOKUTEI_DSPM" & w, "DELETE FROM T_CHECK_KINSO" & w, "DELETE FROM T_CHECK_SHINSA" & w,
             "DELETE FROM T_KEISOKU_RIREKI" & w, "DELETE FROM T_KEISOKU_SHINSA" & w,
             "DELETE FROM T_SHINSA_SHOKAI WHERE SERIAL_NO = '" & serial & "' OR SHADAI_NO = '" & chassis & "'",
             "INSERT INTO T_SHAKEN (JIMUSHO_CODE, SHAKEN_ID, SHADAI_NO_DAKOKU_1, SHADAI_NO, SHADAI_NO_DAKOKU_2, SERIAL_NO, " &
             "GENDOKI_KATASHIKI, GENDOKI_DOITSU, OPTION_TOTAL, IS_CREATE_HISTORY, LASTUPDATE) VALUES (" & k & ", '" & dakoku & "', '" & chassis &
             "', '" & dakoku & "', '" & serial & "', '4G63', 2, 1, 1, SYSDATE)",
             "INSERT INTO T_HOAN_SHINSA (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, OPTION_NO, RESULT_A, RESULT_DSPM, HANTEI) VALUES (" & k & ", 1, 1, 20, 10, " & h(0) & ")",
             "INSERT INTO T_HOAN_SHINSA (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, OPTION_NO, RESULT_A, RESULT_DSPM, HANTEI) VALUES (" & k & ", 2, 1, 11, 10, " & h(1) & ")",
             "INSERT INTO T_HOAN_SHINSA (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, OPTION_NO, HANTEI) VALUES (" & k & ", 3, 1, NULL)",
             "INSERT INTO T_HOAN_SOKUTEI_A (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, YUKO_FLAG, IS_KODOKA_DATA, FMT_VER, WA_FTEST, WA_FJG, " &
             "WA_FINOUT, WA_FVALUE, WA_RTEST) VALUES (" & k & ", 1, 1, '0', '0002', '0001', '0002', '0001', '85', '0000')",
             "INSERT INTO T_HOAN_SOKUTEI_A (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, YUKO_FLAG, IS_KODOKA_DATA, FMT_VER, WA_FTEST, WA_FJG, " &
             "WA_FINOUT, WA_FVALUE, WA_RTEST) VALUES (" & k & ", 2, 1, '0', '0002', '0001', '0001', '0001', '25', '0000')",
             "INSERT INTO T_HOAN_SOKUTEI_DSPM (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, YUKO_FLAG, OP_TYPE, OP_JG, OP_AVERAGE, OP_VALUE1, " &
             "OP_VALUE2, OP_VALUE3) VALUES (" & k & ", 2, 1, 1, '0001', '0.35', '0.3', '0.4', '0.35')",
             "INSERT INTO T_CHECK_KINSO (JIMUSHO_CODE, SHAKEN_ID, PAY_COUNT, OPTION_NO, IS_YUKO, CHECK_STATE, ENTRY_SHOKUIN_ID, " &
             "ENTRY_FUNCTION, ENTRY_DATE, MEASURE_VALUE1, MEASURE_VALUE2, AVERAGE_VALUE, REV_COUNT) VALUES (" & k & ", 1, 1, '1', '0', " &
             "'S001', 1, SYSDATE, 90, 92, 91, 3000)",
             "INSERT INTO T_CHECK_SHINSA (JIMUSHO_CODE, SHAKEN_ID, PAY_COUNT, OPTION_NO, IS_YUKO, CHECK_STATE, ENTRY_SHOKUIN_ID, " &
             "ENTRY_FUNCTION, JUDGE_POSITION) VALUES (" & k & ", 1, 1, '1', '0', 'S001', 1, 2)",
             "INSERT INTO T_KEISOKU_SHINSA (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, OPTION_NO) VALUES (" & k & ", 1, 1)",
             "INSERT INTO T_KEISOKU_RIREKI (JIMUSHO_CODE, SHAKEN_ID, TSUSAN_COUNT, ENTRY_FUNCTION, LIST_COUNT, BODY_LENGTH, HANTEI) " &
             "VALUES (" & k & ", 1, 1, 1, 4690, " & h(1) & ")")
    End Sub

    ''' <summary>Puts the vehicle on the flagged list of another office (AP_CD 2: 保安).</summary>
    Public Sub Flag(dakoku As String, chassis As String)
        Exec("DELETE FROM T_FUSHIN_SHARYO_LIST WHERE SHADAI_NO = '" & chassis & "'",
             "INSERT INTO T_FUSHIN_SHARYO_LIST (JIMUSHO_CODE, AP_CD, SHADAI_NO_DAKOKU_1, SHADAI_NO, SHADAI_NO_DAKOKU_2, REASON, UKETSUKE_DATE) " &
             "VALUES ('99002', 2, '" & dakoku & "', '" & chassis & "', '" & dakoku & "', 1, SYSDATE)")
    End Sub

    ''' <summary>A manager as the caller program sets it up: 保安 terminal of the office, the vehicle's registration id.</summary>
    Public Function Manager(id As Integer) As ShokaiManager
        Dim m As New ShokaiManager
        m.Connection = ConnectionString
        m.Shubetsu = 1
        m.PortNo = 3
        m.JimushoCode = Office
        m.ShakenId = id
        Return m
    End Function

    ''' <summary>
    ''' Runs job on a UI thread of its own (ja-JP, as the office PCs). A timer hands each visible form once to
    ''' onForm (on the UI thread, outside the timer), which returns True when it took the form; message boxes
    ''' FormC901/C902/C903 are closed and their messages kept in Messages.
    ''' </summary>
    Public Function Run(job As Func(Of Long), Optional onForm As Func(Of Form, Boolean) = Nothing, Optional seconds As Integer = 60) As Long
        Dim result As Long
        Dim failure As Exception = Nothing
        Dim taken As New HashSet(Of Form)
        Messages.Clear()
        Dim t As New Thread(
            Sub()
                Dim timer As New Windows.Forms.Timer With {.Interval = 200}
                AddHandler timer.Tick,
                    Sub()
                        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not taken.Contains(x)).ToList()
                            If f.Name Like "FormC90#" Then
                                taken.Add(f)
                                Messages.Add(f.Controls.Find("lblMessage", True)(0).Text)
                                f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
                            ElseIf onForm IsNot Nothing Then
                                Dim form = f
                                taken.Add(f)
                                f.BeginInvoke(New MethodInvoker(Sub() If Not onForm(form) Then taken.Remove(form)))
                            End If
                        Next
                    End Sub
                timer.Start()
                Try
                    result = job()
                Catch ex As Exception
                    failure = ex
                End Try
                timer.Stop()
            End Sub)
        t.CurrentCulture = New Globalization.CultureInfo("ja-JP")
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        If Not t.Join(seconds * 1000) Then Throw New TimeoutException("job did not end in " & seconds & " s")
        If failure IsNot Nothing Then Throw New Exception("job failed", failure)
        Return result
    End Function

    Public Sub Click(f As Control, name As String)
        DirectCast(f.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    Public Function Grid(f As Control, name As String) As DataGridView
        Return DirectCast(f.Controls.Find(name, True)(0), DataGridView)
    End Function

    Public Function Msg(id As String) As String
        Return MessageFileManager.GetMessage(id, Nothing)
    End Function

    ''' <summary>ResultData of the library's VenusSetting.xml.</summary>
    Public Function ResultData() As String
        Dim cfg As New ConfigFileManager
        cfg.ReadConfigFile()
        Return cfg.ResultData
    End Function
End Module
