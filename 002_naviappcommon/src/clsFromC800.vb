' Turns one stored vehicle-test record into rows of a four-column DataGridView: row number, label,
' judgment mark and formatted value. setShinsa takes a test ID from 27 to 32 and hands the record
' to one section builder. That builder reserves its fixed number of rows through setDVGCount and
' then fills them in a fixed order. Builders read four-digit code strings and scaled integers from
' named columns and turn them into text through the change* formatters, which add units and fall
' back to "－" for empty input. Each method logs entry and exit, and rethrows any exception after
' logging it.
Option Explicit On

Imports log4net


''' <summary>
''' Holds no per-record state besides the connection string, so one instance can fill grids for any
''' number of records. Each builder either rebuilds the grid or appends to it, depending on its
''' blnFlg argument, so several sections can be stacked in one grid by calling builders one after
''' another with blnFlg True.
''' </summary>
Public Class clsFromC800

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Logger
    ''' </summary>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 定数定義
    ''' </summary>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Const cstVALUE_0000 As String = "0000"
    ''' <summary>
    ''' Code strings that record columns are compared against with exact, ordinal String.Equals.
    ''' Column values come in through ToString, so a DBNull column reads as an empty string and
    ''' matches none of these codes; callers then fall through to the "－" branches.
    ''' </summary>
    Private Const cstVALUE_0001 As String = "0001"
    Private Const cstVALUE_0002 As String = "0002"
    Private Const cstVALUE_0003 As String = "0003"
    ''' <summary>
    ''' "0004" and "0005" are used only when setShinsa_X maps XT_REGULATION to the letters E and F;
    ''' the other codes appear throughout the builders and formatters.
    ''' </summary>
    Private Const cstVALUE_0004 As String = "0004"
    Private Const cstVALUE_0005 As String = "0005"

    ''' <summary>
    ''' Placed in the judgment column of the left/right difference rows in setShinsa_B.
    ''' cstHIDARI_FUSOKU is used when the difference code is "0001" and cstMIGI_FUSOKU when it is
    ''' "0002", in both cases only when the matching TEST column is "0001".
    ''' </summary>
    Private Const cstMIGI_FUSOKU As String = "右不足"
    Private Const cstHIDARI_FUSOKU As String = "左不足"


    ''' <summary>
    ''' Set once by the constructor and read only in setShinsa, where a DBAccess is built from it on
    ''' each call; the builders and formatters never use it.
    ''' </summary>
    Private strDbConn As String = String.Empty

    ''' <summary>
    ''' Only stores the connection string for later use by setShinsa. Nothing else is prepared, so
    ''' the builders can be called directly on a new instance without going through setShinsa.
    ''' </summary>
    Public Sub New(ByRef strDbConnInfo As String)

        Try
            log4.Info("開始")

            strDbConn = strDbConnInfo

        Catch ue As DBException
            ' Catch clauses are tried in order, so the DBException branch must stay above the
            ' general one to be reached. Both branches log at Fatal level and rethrow, so the
            ' caller still receives the exception.
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' Runs on every exit path, including early returns and rethrows, so each 開始 log line
            ' is paired with a 終了 line; the same pattern is used in every method of the class.
            log4.Info("終了")
        End Try


    End Sub

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 補変検査
    ''' </summary>
    ''' <param name="intShinsaID"></param>
    ''' <param name="dttData"></param>
    ''' <param name="dgvData"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Public Sub setShinsa(ByVal intShinsaID As Integer, ByVal dttData As DataTable, ByRef dgvData As DataGridView, Optional ByVal intWorkType As Integer = 99)
        ' rowShinsa is always the first row of dttData. Only setShinsa_A receives the whole table,
        ' because it also reads the second row.
        Dim rowShinsa As DataRow
        Dim wkCntnr As String = String.Empty


        Dim db As DBAccess
        Dim utl As New clsHoanHenshu

        ' The DBAccess is created before the Try block, so an exception from its constructor is
        ' not logged by the Catch blocks below and reaches the caller without the 開始/終了 lines.
        db = New DBAccess(strDbConn)

        Try
            log4.Info("開始")
            ' Log text is built by substituting the placeholders with Replace rather than
            ' String.Format; the same idiom is used for every parameter and return-value log in
            ' the class.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intWorkType"), "{1}", intWorkType.ToString()))

            ' Throws if dttData has no rows; the exception is logged and rethrown by the Catch
            ' blocks, and the grid has not been changed at that point.
            rowShinsa = dttData.Rows(0)

            ' Two per-test codes, compared with IS_KODOKA_DATA after dispatch. Both start as "99",
            ' and each Case below overwrites one or both slots. For ID 28, for example, the slots
            ' end as "3" and "99"; for ID 32 they end as "4" and "99".
            Dim IsObj(1) As String
            IsObj(0) = "99"
            IsObj(1) = "99"

            ' Relabels column 3 on every call, so the grid must already have at least four
            ' columns. The builders write columns 0 to 3 as well.
            dgvData.Columns.Item(3).HeaderText = "値"

            ' AndAlso short-circuits, so YUKO_FLAG is read only when intWorkType is 9 or less;
            ' with the default 99 the column need not exist at all. Emptying the grid here matters
            ' chiefly when no builder runs afterwards, such as an ID outside 27 to 32 or a PM/DS
            ' record whose OP_TYPE is unusable. The builders called below pass blnFlg False and
            ' clear the grid themselves.
            If intWorkType <= 9 AndAlso String.Equals(rowShinsa.Item("YUKO_FLAG").ToString, String.Empty) Then
                'データが無く、検査モードDBクリア指定がされている場合、初期化する。
                dgvData.RowCount = 0
            End If

            ' Each Case calls its builder with blnFlg left False, so the grid is cleared and
            ' rebuilt for that section alone. An ID not listed here leaves the grid as it was
            ' after the reset step above.
            Select Case intShinsaID
                Case 27
                    ' PM/DS section. IsObj keeps both "99" defaults, and ID 27 is also excluded
                    ' from the IS_KODOKA_DATA check below.
                    Call setShinsa_PMDS(rowShinsa, dgvData)

                Case 28
                    ' Passes the whole table rather than rowShinsa, because setShinsa_A reads
                    ' wheelbase and ground-height values from the table's second row.
                    Call setShinsa_A(dttData, dgvData)
                    IsObj(0) = "3"

                Case 29
                    ' IDs 29, 30 and 31 set the same pair of codes, "3" and "5".
                    Call setShinsa_B(rowShinsa, dgvData)
                    IsObj(0) = "3"
                    IsObj(1) = "5"

                Case 30
                    Call setShinsa_S(rowShinsa, dgvData)
                    IsObj(0) = "3"
                    IsObj(1) = "5"

                Case 31
                    Call setShinsa_H(rowShinsa, dgvData)
                    IsObj(0) = "3"
                    IsObj(1) = "5"

                Case 32
                    ' Exhaust-gas section; only the first slot changes, to "4".
                    Call setShinsa_X(rowShinsa, dgvData)
                    IsObj(0) = "4"

            End Select

            ' IS_KODOKA_DATA is read for every ID except 27, including unlisted IDs, so those rows
            ' must carry that column; DataRow.Item throws when the column name is absent. The
            ' first AndAlso stops evaluation for ID 27. The remaining tests are exact string
            ' matches against "1" and the two IsObj slots.
            If intShinsaID <> 27 AndAlso String.Equals(rowShinsa.Item("IS_KODOKA_DATA").ToString, "1") = False _
               AndAlso String.Equals(rowShinsa.Item("IS_KODOKA_DATA").ToString, IsObj(0)) = False _
               AndAlso String.Equals(rowShinsa.Item("IS_KODOKA_DATA").ToString, IsObj(1)) = False Then
                '幅行時除くA型、PM/DS
                'HC
            End If

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' テスト結果セット(A)
    ''' </summary>
    ''' <param name="dttData"></param>
    ''' <param name="dgvData"></param>
    ''' <param name="blnFlg"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Public Sub setShinsa_A(ByVal dttData As DataTable, ByRef dgvData As DataGridView, Optional ByVal blnFlg As Boolean = False)
        ' intCnt is the grid row being written. It starts at 0 when rebuilding, or at the current
        ' row count when appending, and advances once after each row except the last.
        Dim intCnt As Integer = 0
        Dim rowShinsa_A As DataRow = Nothing
        Dim rowShinsa_C As DataRow = Nothing

        Try
            log4.Info("開始")

            ' Needs at least two rows. The first carries the WA_ and FMT_VER columns; the second
            ' carries the SP_ wheelbase and height columns used for FMT_VER "0000" and "0001". A
            ' one-row table makes Rows(1) throw before any grid row is touched.
            rowShinsa_A = dttData.Rows(0)
            rowShinsa_C = dttData.Rows(1)
            'データグリッドに件数分の行を作成
            If blnFlg Then
                ' The start index is read before setDVGCount adds rows, so it equals the index of
                ' the first appended row. Reading it after that call would point past the new rows
                ' and make the first .Item write fail.
                intCnt = dgvData.Rows.Count
            Else
                intCnt = 0
            End If
            ' Reserves exactly the seven rows written below, indexes intCnt to intCnt+6. Adding a
            ' row to this section means raising this count too, or the last .Item call runs past
            ' the end of the grid.
            Call setDVGCount(7, dgvData, blnFlg)

            With dgvData
                .Item(1, intCnt).Value = "前輪サイドスリップ測定値"
                ' WA_FTEST "0000" blanks both judgment and value. Otherwise the judgment comes
                ' from WA_FJG, and the value is shown only when that code is not "0000", "0003" or
                ' empty. For example, WA_FJG "0001", WA_FINOUT "0002" and WA_FVALUE "25" give ○
                ' and "OUT   2.5 mm/m".
                If String.Equals(rowShinsa_A.Item("WA_FTEST").ToString, cstVALUE_0000) = True Then
                    .Item(2, intCnt).Value = "－"
                    .Item(3, intCnt).Value = "－"
                Else
                    .Item(2, intCnt).Value = Me.changeHantei(rowShinsa_A.Item("WA_FJG").ToString)
                    ' The Or operators evaluate every comparison, which costs only extra ToString
                    ' calls. The empty-string test keeps a missing judgment from showing a value,
                    ' even though changeHantei already shows "－" for it.
                    If String.Equals(rowShinsa_A.Item("WA_FJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowShinsa_A.Item("WA_FJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowShinsa_A.Item("WA_FJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeMMM(rowShinsa_A.Item("WA_FINOUT").ToString, rowShinsa_A.Item("WA_FVALUE").ToString)
                    End If
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "後輪サイドスリップ測定値"
                ' Same rules as the front row, using the WA_R columns: the test flag gates both
                ' columns, and the judgment code gates the IN/OUT value.
                If String.Equals(rowShinsa_A.Item("WA_RTEST").ToString, cstVALUE_0000) = True Then
                    .Item(2, intCnt).Value = "－"
                    .Item(3, intCnt).Value = "－"
                Else
                    .Item(2, intCnt).Value = Me.changeHantei(rowShinsa_A.Item("WA_RJG").ToString)
                    If String.Equals(rowShinsa_A.Item("WA_RJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowShinsa_A.Item("WA_RJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowShinsa_A.Item("WA_RJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeMMM(rowShinsa_A.Item("WA_RINOUT").ToString, rowShinsa_A.Item("WA_RVALUE").ToString)
                    End If
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "ホイールベース測定値"
                .Item(2, intCnt).Value = "－"
                ' Record formats "0000" and "0001" take the wheelbase from the second row's SP_
                ' columns. Any other FMT_VER value, including empty, takes it from the first row's
                ' WA_ columns. Mode 1 of changeMM shows the plain number, so "2650" appears as
                ' "2650 mm".
                If String.Equals(rowShinsa_A.Item("FMT_VER").ToString, cstVALUE_0000) = True _
                   Or String.Equals(rowShinsa_A.Item("FMT_VER").ToString, cstVALUE_0001) = True Then
                    .Item(3, intCnt).Value = Me.changeMM(rowShinsa_C.Item("SP_MEASURE_WHEELBASE").ToString, 1)
                Else
                    .Item(3, intCnt).Value = Me.changeMM(rowShinsa_A.Item("WA_MEASURE_WHEELBASE").ToString, 1)

                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "ホイールベース設定値"
                .Item(2, intCnt).Value = "－"
                ' Same format switch as the measured wheelbase above, reading the set value
                ' instead.
                If String.Equals(rowShinsa_A.Item("FMT_VER").ToString, cstVALUE_0000) = True _
                   Or String.Equals(rowShinsa_A.Item("FMT_VER").ToString, cstVALUE_0001) = True Then
                    .Item(3, intCnt).Value = Me.changeMM(rowShinsa_C.Item("SP_SET_WHEELBASE").ToString, 1)
                Else
                    .Item(3, intCnt).Value = Me.changeMM(rowShinsa_A.Item("WA_SET_WHEELBASE").ToString, 1)

                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "最低地上高"
                ' The two format groups fill different columns. Older formats put the measured
                ' height from the second row in the value column and leave the judgment as "－".
                ' Newer formats put a detected/not-detected text from WA_DHEIGHT in the judgment
                ' column and leave the value as "－".
                If String.Equals(rowShinsa_A.Item("FMT_VER").ToString, cstVALUE_0000) = True _
                   Or String.Equals(rowShinsa_A.Item("FMT_VER").ToString, cstVALUE_0001) = True Then
                    .Item(2, intCnt).Value = "－"
                    If String.Equals(rowShinsa_C.Item("SP_HEIGHT").ToString, String.Empty) = True Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeMM(rowShinsa_C.Item("SP_HEIGHT").ToString, 1)
                    End If
                Else
                    .Item(2, intCnt).Value = Me.changeKenchi(rowShinsa_A.Item("WA_DHEIGHT").ToString)
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "前輪サイドスリップ判定基準値"
                .Item(2, intCnt).Value = "－"
                ' WA_FREGULATION is shown as a symmetric tolerance around zero. changeMMM2 also
                ' turns the literal "NONE" into "－", so that marker does not reach CInt.
                .Item(3, intCnt).Value = Me.changeMMM2(rowShinsa_A.Item("WA_FREGULATION").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "後輪サイドスリップ判定基準値"
                .Item(2, intCnt).Value = "－"
                ' Last of the seven rows, so intCnt is not advanced after it.
                .Item(3, intCnt).Value = Me.changeMMM2(rowShinsa_A.Item("WA_RREGULATION").ToString)
            End With

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' テスト結果セット(B)
    ''' </summary>
    ''' <param name="rowWork"></param>
    ''' <param name="dgvData"></param>
    ''' <param name="blnFlg"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Public Sub setShinsa_B(ByVal rowWork As DataRow, ByRef dgvData As DataGridView, Optional ByVal blnFlg As Boolean = False)
        Dim intCnt As Integer = 0

        Try
            log4.Info("開始")

            If blnFlg Then
                intCnt = dgvData.Rows.Count
            Else
                intCnt = 0
            End If
            ' Reserves 73 rows, the exact number written below. They are 11 total and axle-weight
            ' rows, 11 rows for the front-front axle, 10 for each of the other three main-brake
            ' axles, and 7 for each of the three parking-brake axles. Any row added or removed
            ' below must be matched here.
            Call setDVGCount(73, dgvData, blnFlg)

            With dgvData
                .Item(1, intCnt).Value = "主ブレーキ"
                ' Overall judgment codes go through changeHantei with its default flag, so "0003"
                ' shows as ○(手動), "0001" as ○ and "0002" as ×.
                .Item(2, intCnt).Value = Me.changeHantei(rowWork.Item("BR_FB_AJG").ToString)
                .Item(3, intCnt).Value = "－"
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ総和"
                .Item(2, intCnt).Value = "－"
                ' Brake force totals are whole numbers in daN, right-aligned to four characters:
                ' "512" becomes " 512 daN".
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBTOTAL_VALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ総和率"
                .Item(2, intCnt).Value = "－"
                ' Rates are stored in hundredths: "450" becomes 4.5 and prints as "4.50 N/kg",
                ' because the pattern forces two decimal places.
                .Item(3, intCnt).Value = Me.changeNKg2(rowWork.Item("BR_FBTOTAL_RATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ"
                ' The parking-brake block of three rows mirrors the main-brake block above it,
                ' using the BR_PB columns.
                .Item(2, intCnt).Value = Me.changeHantei(rowWork.Item("BR_PB_AJG").ToString)
                .Item(3, intCnt).Value = "－"
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ総和"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_PBTOTAL_VALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ総和率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeNKg2(rowWork.Item("BR_PBTOTAL_RATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "前前輪軸重量"
                .Item(2, intCnt).Value = "－"
                ' Axle weights print as whole kilograms. An empty column gives "－". A non-numeric
                ' one makes CInt throw, which is logged and rethrown, leaving the rows written so
                ' far in place.
                .Item(3, intCnt).Value = Me.changeKG(rowWork.Item("BR_WE_FFVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "前後輪軸重量"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeKG(rowWork.Item("BR_WE_FRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "後前輪軸重量"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeKG(rowWork.Item("BR_WE_RFVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "後後輪軸重量"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeKG(rowWork.Item("BR_WE_RRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "車両重量"
                .Item(2, intCnt).Value = "－"
                ' The vehicle weight closes the eleven summary rows; the per-axle step rows
                ' follow.
                .Item(3, intCnt).Value = Me.changeKG(rowWork.Item("BR_WE_VALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前前輪和率[判定基準値]"
                .Item(2, intCnt).Value = "－"
                ' Rate rows pair a measured value with its judgment standard in brackets, both in
                ' hundredths: "450" and "400" give "4.50 [4.00] N/kg". An empty standard prints as
                ' [－]; an empty measured value prints "－" alone.
                .Item(3, intCnt).Value = Me.changeNKg(rowWork.Item("BR_FBSTEP_FFRATE").ToString, rowWork.Item("BR_REGULATION_FBFFRATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前前輪－左制動力"
                .Item(2, intCnt).Value = "－"
                ' Left and right braking forces per axle use the same daN formatter as the totals.
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBSTEP_FFLVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前前輪－右制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBSTEP_FFRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前前輪－左スリップ率"
                .Item(2, intCnt).Value = "－"
                ' Slip rates go through changeDot1, which shows the stored integer at a hundredth
                ' of its size with one decimal place and a percent sign.
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_FBSTEP_FFLSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前前輪－右スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_FBSTEP_FFRSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前前輪－タイヤロック検知"
                ' Tyre-lock detection fills the judgment column. "0000" and "0001" give the two
                ' detection texts; anything else gives "－".
                .Item(2, intCnt).Value = Me.changeKenchi(rowWork.Item("BR_FBSTEP_FFLOCK").ToString)
                .Item(3, intCnt).Value = "－"
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前前輪左右差"
                ' The shortage label is shown only when BR_FB_FFTEST is "0001". For any other test
                ' code, or a difference code other than "0001" or "0002", the judgment is "－"
                ' while the value column is still filled.
                If String.Equals(rowWork.Item("BR_FB_FFTEST").ToString, cstVALUE_0001) = True _
                   And String.Equals(rowWork.Item("BR_FBDIFF_FFLR").ToString, cstVALUE_0001) = True Then
                    .Item(2, intCnt).Value = cstHIDARI_FUSOKU

                ElseIf String.Equals(rowWork.Item("BR_FB_FFTEST").ToString, cstVALUE_0001) = True _
                   And String.Equals(rowWork.Item("BR_FBDIFF_FFLR").ToString, cstVALUE_0002) = True Then
                    .Item(2, intCnt).Value = cstMIGI_FUSOKU

                Else
                    .Item(2, intCnt).Value = "－"

                End If
                ' Unlike the other three axles, the front-front axle has one row for the raw
                ' difference force and another for the difference rate.
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBDIFF_FFVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前前輪左右差率[判定基準値]"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeNKg(rowWork.Item("BR_FBDIFF_FFRATE").ToString, rowWork.Item("BR_REGULATION_FBFFDIFF").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前前輪ひきずり率"
                .Item(2, intCnt).Value = "－"
                ' Drag rate uses the single-value N/kg formatter, with no bracketed standard; the
                ' left and right drag forces follow in daN.
                .Item(3, intCnt).Value = Me.changeNKg2(rowWork.Item("BR_FBDRAG_FFRATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前前輪ひきずり左"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBDRAG_FFLVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前前輪ひきずり右"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBDRAG_FFRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前後輪和率[判定基準値]"
                .Item(2, intCnt).Value = "－"
                ' Same eleven-row pattern minus the separate difference-force row, using the FR
                ' columns and their own BR_REGULATION standards.
                .Item(3, intCnt).Value = Me.changeNKg(rowWork.Item("BR_FBSTEP_FRRATE").ToString, rowWork.Item("BR_REGULATION_FBFRRATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前後輪－左制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBSTEP_FRLVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前後輪－右制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBSTEP_FRRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前後輪－左スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_FBSTEP_FRLSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前後輪－右スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_FBSTEP_FRRSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前後輪－タイヤロック検知"
                .Item(2, intCnt).Value = Me.changeKenchi(rowWork.Item("BR_FBSTEP_FRLOCK").ToString)
                .Item(3, intCnt).Value = "－"
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前後輪左右差率[判定基準値]"
                ' For this axle, the shortage label sits on the difference-rate row itself,
                ' because there is no separate difference-force row.
                If String.Equals(rowWork.Item("BR_FB_FRTEST").ToString, cstVALUE_0001) = True _
                   And String.Equals(rowWork.Item("BR_FBDIFF_FRLR").ToString, cstVALUE_0001) = True Then
                    .Item(2, intCnt).Value = cstHIDARI_FUSOKU
                ElseIf String.Equals(rowWork.Item("BR_FB_FRTEST").ToString, cstVALUE_0001) = True _
                   And String.Equals(rowWork.Item("BR_FBDIFF_FRLR").ToString, cstVALUE_0002) = True Then
                    .Item(2, intCnt).Value = cstMIGI_FUSOKU
                Else
                    .Item(2, intCnt).Value = "－"
                End If
                .Item(3, intCnt).Value = Me.changeNKg(rowWork.Item("BR_FBDIFF_FRRATE").ToString, rowWork.Item("BR_REGULATION_FBFRDIFF").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前後輪ひきずり率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeNKg2(rowWork.Item("BR_FBDRAG_FRRATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前後輪ひきずり左"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBDRAG_FRLVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ前後輪ひきずり右"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBDRAG_FRRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後前輪和率[判定基準値]"
                .Item(2, intCnt).Value = "－"
                ' Same row pattern as the front-rear axle, using the RF columns.
                .Item(3, intCnt).Value = Me.changeNKg(rowWork.Item("BR_FBSTEP_RFRATE").ToString, rowWork.Item("BR_REGULATION_FBRFRATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後前輪－左制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBSTEP_RFLVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後前輪－右制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBSTEP_RFRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後前輪－左スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_FBSTEP_RFLSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後前輪－右スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_FBSTEP_RFRSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後前輪－タイヤロック検知"
                .Item(2, intCnt).Value = Me.changeKenchi(rowWork.Item("BR_FBSTEP_RFLOCK").ToString)
                .Item(3, intCnt).Value = "－"
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後前輪左右差率[判定基準値]"
                If String.Equals(rowWork.Item("BR_FB_RFTEST").ToString, cstVALUE_0001) = True _
                   And String.Equals(rowWork.Item("BR_FBDIFF_RFLR").ToString, cstVALUE_0001) = True Then
                    .Item(2, intCnt).Value = cstHIDARI_FUSOKU
                ElseIf String.Equals(rowWork.Item("BR_FB_RFTEST").ToString, cstVALUE_0001) = True _
                   And String.Equals(rowWork.Item("BR_FBDIFF_RFLR").ToString, cstVALUE_0002) = True Then
                    .Item(2, intCnt).Value = cstMIGI_FUSOKU
                Else
                    .Item(2, intCnt).Value = "－"
                End If
                .Item(3, intCnt).Value = Me.changeNKg(rowWork.Item("BR_FBDIFF_RFRATE").ToString, rowWork.Item("BR_REGULATION_FBRFDIFF").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後前輪ひきずり率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeNKg2(rowWork.Item("BR_FBDRAG_RFRATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後前輪ひきずり左"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBDRAG_RFLVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後前輪ひきずり右"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBDRAG_RFRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後後輪和率[判定基準値]"
                .Item(2, intCnt).Value = "－"
                ' Same pattern for the rear-rear axle, using the RR columns.
                .Item(3, intCnt).Value = Me.changeNKg(rowWork.Item("BR_FBSTEP_RRRATE").ToString, rowWork.Item("BR_REGULATION_FBRRRATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後後輪－左制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBSTEP_RRLVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後後輪－右制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBSTEP_RRRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後後輪－左スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_FBSTEP_RRLSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後後輪－右スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_FBSTEP_RRRSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後後輪－タイヤロック検知"
                .Item(2, intCnt).Value = Me.changeKenchi(rowWork.Item("BR_FBSTEP_RRLOCK").ToString)
                .Item(3, intCnt).Value = "－"
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後後輪左右差率[判定基準値]"
                If String.Equals(rowWork.Item("BR_FB_RRTEST").ToString, cstVALUE_0001) = True _
                   And String.Equals(rowWork.Item("BR_FBDIFF_RRLR").ToString, cstVALUE_0001) = True Then
                    .Item(2, intCnt).Value = cstHIDARI_FUSOKU
                ElseIf String.Equals(rowWork.Item("BR_FB_RRTEST").ToString, cstVALUE_0001) = True _
                   And String.Equals(rowWork.Item("BR_FBDIFF_RRLR").ToString, cstVALUE_0002) = True Then
                    .Item(2, intCnt).Value = cstMIGI_FUSOKU
                Else
                    .Item(2, intCnt).Value = "－"
                End If
                .Item(3, intCnt).Value = Me.changeNKg(rowWork.Item("BR_FBDIFF_RRRATE").ToString, rowWork.Item("BR_REGULATION_FBRRDIFF").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後後輪ひきずり率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeNKg2(rowWork.Item("BR_FBDRAG_RRRATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後後輪ひきずり左"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBDRAG_RRLVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "主ブレーキ後後輪ひきずり右"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_FBDRAG_RRRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ前輪和"
                .Item(2, intCnt).Value = "－"
                ' Parking-brake axle groups have no difference or drag rows. Each group is sum,
                ' sum rate with standard, left and right force, left and right slip, and lock
                ' detection: seven rows.
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_PBSTEP_FVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ前輪和率[判定基準値]"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeNKg(rowWork.Item("BR_PBSTEP_FRATE").ToString, rowWork.Item("BR_REGULATION_PBFRATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ前輪－左制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_PBSTEP_FLVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ前輪－右制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_PBSTEP_FRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ前輪－左スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_PBSTEP_FLSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ前輪－右スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_PBSTEP_FRSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ前輪－タイヤロック検知"
                .Item(2, intCnt).Value = Me.changeKenchi(rowWork.Item("BR_PBSTEP_FLOCK").ToString)
                .Item(3, intCnt).Value = "－"
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後前輪和"
                .Item(2, intCnt).Value = "－"
                ' Rear-front parking group, same seven rows using the RF columns.
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_PBSTEP_RFVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後前輪和率[判定基準値]"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeNKg(rowWork.Item("BR_PBSTEP_RFRATE").ToString, rowWork.Item("BR_REGULATION_PBRFRATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後前輪－左制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_PBSTEP_RFLVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後前輪－右制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_PBSTEP_RFRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後前輪－左スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_PBSTEP_RFLSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後前輪－右スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_PBSTEP_RFRSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後前輪－タイヤロック検知"
                .Item(2, intCnt).Value = Me.changeKenchi(rowWork.Item("BR_PBSTEP_RFLOCK").ToString)
                .Item(3, intCnt).Value = "－"
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後後輪和"
                .Item(2, intCnt).Value = "－"
                ' Rear-rear parking group, using the RR columns; it ends the section.
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_PBSTEP_RRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後後輪和率[判定基準値]"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeNKg(rowWork.Item("BR_PBSTEP_RRRATE").ToString, rowWork.Item("BR_REGULATION_PBRRRATE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後後輪－左制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_PBSTEP_RRLVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後後輪－右制動力"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changedaN(rowWork.Item("BR_PBSTEP_RRRVALUE").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後後輪－左スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_PBSTEP_RRLSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後後輪－右スリップ率"
                .Item(2, intCnt).Value = "－"
                .Item(3, intCnt).Value = Me.changeDot1(rowWork.Item("BR_PBSTEP_RRRSLIP").ToString)
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "駐車ブレーキ後後輪－タイヤロック検知"
                ' Row 73 of the section, so intCnt is not advanced after it.
                .Item(2, intCnt).Value = Me.changeKenchi(rowWork.Item("BR_PBSTEP_RRLOCK").ToString)
                .Item(3, intCnt).Value = "－"

            End With

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' テスト結果セット(S)
    ''' </summary>
    ''' <param name="rowWork"></param>
    ''' <param name="dgvData"></param>
    ''' <param name="blnFlg"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Public Sub setShinsa_S(ByVal rowWork As DataRow, ByRef dgvData As DataGridView, Optional ByVal blnFlg As Boolean = False)
        Dim intCnt As Integer = 0

        Try
            log4.Info("開始")

            If blnFlg Then
                intCnt = dgvData.Rows.Count
            Else
                intCnt = 0
            End If
            ' Reserves the four rows written below: measured speed, standard, detection axle and
            ' judgment range.
            Call setDVGCount(4, dgvData, blnFlg)

            With dgvData
                .Item(1, intCnt).Value = "速度測定値"
                .Item(2, intCnt).Value = Me.changeHantei(rowWork.Item("SP_AJG").ToString)
                ' The speed value is hidden when SP_AJG is "0000", "0003" or empty, and also when
                ' SP_VALUE is empty, so CInt only sees a non-empty value. The value is stored in
                ' tenths: "405" becomes 40.5 and prints as "40.5km/h", with no space before the
                ' unit.
                If String.Equals(rowWork.Item("SP_AJG").ToString, cstVALUE_0000) = True _
                      Or String.Equals(rowWork.Item("SP_AJG").ToString, cstVALUE_0003) = True _
                      Or String.Equals(rowWork.Item("SP_AJG").ToString, String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                ElseIf String.Equals(rowWork.Item("SP_VALUE").ToString, String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                Else
                    'S判定3はヘッダーに判定入り。
                    .Item(3, intCnt).Value = String.Format("{0,4:##0.0}km/h", CInt(rowWork.Item("SP_VALUE").ToString) / 10)
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "速度基準"
                .Item(2, intCnt).Value = "－"
                ' "0000" and "0001" select the labels of the two standards. SP_REGULATION also
                ' picks which pair of limit columns the last row reads.
                If String.Equals(rowWork.Item("SP_REGULATION").ToString, cstVALUE_0000) = True Then
                    .Item(3, intCnt).Value = "新基準"
                ElseIf String.Equals(rowWork.Item("SP_REGULATION").ToString, cstVALUE_0001) = True Then
                    .Item(3, intCnt).Value = "旧基準"
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "スピード検出"
                .Item(2, intCnt).Value = "－"
                ' Which axle the speed was detected on; unknown codes show "－".
                If String.Equals(rowWork.Item("SP_FRDETECT").ToString, cstVALUE_0000) = True Then
                    .Item(3, intCnt).Value = "前輪検出"
                ElseIf String.Equals(rowWork.Item("SP_FRDETECT").ToString, cstVALUE_0001) = True Then
                    .Item(3, intCnt).Value = "後輪検出"
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "判定基準値"
                .Item(2, intCnt).Value = "－"
                ' Prints the lower and then the upper limit, both in tenths, only when both limit
                ' columns of the selected standard are non-empty. LOW "300" and UP "425" give
                ' "30.0 ～ 42.5 km/h". Not applies to the whole comparison here, so each Not
                ' String.Equals(...) = True means the column is non-empty.
                If String.Equals(rowWork.Item("SP_REGULATION").ToString, cstVALUE_0000) = True _
                   And Not String.Equals(rowWork.Item("SP_NEWREGULATION_UP").ToString, String.Empty) = True _
                   And Not String.Equals(rowWork.Item("SP_NEWREGULATION_LOW").ToString, String.Empty) = True Then
                    .Item(3, intCnt).Value = String.Format("{0,4:##0.0} ～ {1,4:##0.0} km/h", CInt(rowWork.Item("SP_NEWREGULATION_LOW").ToString) / 10, CInt(rowWork.Item("SP_NEWREGULATION_UP").ToString) / 10)
                ElseIf String.Equals(rowWork.Item("SP_REGULATION").ToString, cstVALUE_0001) = True _
                   And Not String.Equals(rowWork.Item("SP_OLDREGULATION_UP").ToString, String.Empty) = True _
                   And Not String.Equals(rowWork.Item("SP_OLDREGULATION_LOW").ToString, String.Empty) = True Then
                    ' The old standard reads its own OLDREGULATION pair; any other SP_REGULATION
                    ' code gives "－" even if limit columns are filled.
                    .Item(3, intCnt).Value = String.Format("{0,4:##0.0} ～ {1,4:##0.0} km/h", CInt(rowWork.Item("SP_OLDREGULATION_LOW").ToString) / 10, CInt(rowWork.Item("SP_OLDREGULATION_UP").ToString) / 10)
                Else
                    .Item(3, intCnt).Value = "－"
                End If

            End With

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' テスト結果セット(H)
    ''' </summary>
    ''' <param name="rowWork"></param>
    ''' <param name="dgvData"></param>
    ''' <param name="blnFlg"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Public Sub setShinsa_H(ByVal rowWork As DataRow, ByRef dgvData As DataGridView, Optional ByVal blnFlg As Boolean = False)
        Dim intCnt As Integer = 0

        Try
            log4.Info("開始")

            If blnFlg Then
                intCnt = dgvData.Rows.Count
            Else
                intCnt = 0
            End If
            ' Reserves the sixteen rows written below: two header rows, four rows per lamp side
            ' and three standard rows per side.
            Call setDVGCount(16, dgvData, blnFlg)

            With dgvData
                .Item(1, intCnt).Value = "ヘッドライト検査"
                .Item(2, intCnt).Value = "－"
                ' HL_MODE "0000" selects the HL_UP_ columns and "0001" the HL_DWN_ columns
                ' throughout this section. Any other mode turns every mode-dependent value into
                ' "－". This first row also uses HL_DWN_LCUTOFF to tell the two low-beam variants
                ' apart.
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    .Item(3, intCnt).Value = "走行用前照灯"
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True _
                    And String.Equals(rowWork.Item("HL_DWN_LCUTOFF").ToString, cstVALUE_0000) = True Then
                    .Item(3, intCnt).Value = "すれ違い用前照灯（カットオフ無し）"
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True _
                    And String.Equals(rowWork.Item("HL_DWN_LCUTOFF").ToString, cstVALUE_0001) = True Then
                    .Item(3, intCnt).Value = "すれ違い用前照灯（カットオフ有り）"
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "ヘッドライト形式"
                .Item(2, intCnt).Value = "－"
                ' Lamp layout code. It also chooses between the ...VALUE2 and ...VALUE4 luminance
                ' standards further down.
                If String.Equals(rowWork.Item("HL_TYPE").ToString, cstVALUE_0000) = True Then
                    .Item(3, intCnt).Value = "2灯,二輪の1灯"
                ElseIf String.Equals(rowWork.Item("HL_TYPE").ToString, cstVALUE_0001) = True Then
                    .Item(3, intCnt).Value = "4灯,二輪の2灯"
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "左前照灯"
                ' The lamp row's judgment comes from the side's JG code. Its value is the mounting
                ' height with the 取付高さ prefix from changeMM mode 0, so "850" shows as "取付高さ  850
                ' mm". Only code "0003" hides the height; "0000" or empty still show it.
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    .Item(2, intCnt).Value = Me.changeHantei(rowWork.Item("HL_UP_LJG").ToString)
                    If String.Equals(rowWork.Item("HL_UP_LJG").ToString, cstVALUE_0003) = True Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeMM(rowWork.Item("HL_UP_LHEIGHT").ToString)
                    End If
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    .Item(2, intCnt).Value = Me.changeHantei(rowWork.Item("HL_DWN_LJG").ToString)
                    If String.Equals(rowWork.Item("HL_DWN_LJG").ToString, cstVALUE_0003) = True Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeMM(rowWork.Item("HL_DWN_LHEIGHT").ToString)
                    End If
                Else
                    ' Unknown mode: both judgment and value are "－", and no JG or height column is
                    ' read.
                    .Item(2, intCnt).Value = "－"
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "左前照灯光度"
                .Item(2, intCnt).Value = "－"
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    ' Luminance, vertical-aim and horizontal-aim rows are hidden for JG codes
                    ' "0000", "0003" and empty, a stricter test than the height row above.
                    ' Luminance prints as a whole number followed by hcd.
                    If String.Equals(rowWork.Item("HL_UP_LJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_UP_LJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_UP_LJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_UP_LVALUE").ToString)
                    End If
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_LJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_LJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_LJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_DWN_LVALUE").ToString)
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "左前照灯上下"
                .Item(2, intCnt).Value = "－"
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    If String.Equals(rowWork.Item("HL_UP_LJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_UP_LJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_UP_LJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        ' Vertical aim uses changeCM10M with its flag False, so sign codes "0001"
                        ' and "0002" become 上 and 下. Sign "0002" with value "125" gives "下 12.5
                        ' cm/10m".
                        .Item(3, intCnt).Value = Me.changeCM10M(rowWork.Item("HL_UP_LUDSIGN").ToString, rowWork.Item("HL_UP_LUDVALUE").ToString)
                    End If
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_LJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_LJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_LJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeCM10M(rowWork.Item("HL_DWN_LUDSIGN").ToString, rowWork.Item("HL_DWN_LUDVALUE").ToString)
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "左前照灯左右"
                .Item(2, intCnt).Value = "－"
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    If String.Equals(rowWork.Item("HL_UP_LJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_UP_LJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_UP_LJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        ' Horizontal aim passes True, so the same sign codes become 左 and 右. Sign
                        ' "0000" returns the bare value with no direction word.
                        .Item(3, intCnt).Value = Me.changeCM10M(rowWork.Item("HL_UP_LLRSIGN").ToString, rowWork.Item("HL_UP_LLRVALUE").ToString, True)
                    End If
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_LJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_LJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_LJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeCM10M(rowWork.Item("HL_DWN_LLRSIGN").ToString, rowWork.Item("HL_DWN_LLRVALUE").ToString, True)
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                ' The right lamp repeats the four left-lamp rows using the R columns, with the
                ' same hiding rules.
                .Item(1, intCnt).Value = "右前照灯"
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    .Item(2, intCnt).Value = Me.changeHantei(rowWork.Item("HL_UP_RJG").ToString)
                    If String.Equals(rowWork.Item("HL_UP_RJG").ToString, cstVALUE_0003) = True Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeMM(rowWork.Item("HL_UP_RHEIGHT").ToString)
                    End If
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    .Item(2, intCnt).Value = Me.changeHantei(rowWork.Item("HL_DWN_RJG").ToString)
                    If String.Equals(rowWork.Item("HL_DWN_RJG").ToString, cstVALUE_0003) = True Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeMM(rowWork.Item("HL_DWN_RHEIGHT").ToString)
                    End If
                Else
                    .Item(2, intCnt).Value = "－"
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "右前照灯光度"
                .Item(2, intCnt).Value = "－"
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    If String.Equals(rowWork.Item("HL_UP_RJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_UP_RJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_UP_RJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_UP_RVALUE").ToString)
                    End If
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_RJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_RJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_RJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_DWN_RVALUE").ToString)
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "右前照灯上下"
                .Item(2, intCnt).Value = "－"
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    If String.Equals(rowWork.Item("HL_UP_RJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_UP_RJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_UP_RJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeCM10M(rowWork.Item("HL_UP_RUDSIGN").ToString, rowWork.Item("HL_UP_RUDVALUE").ToString)
                    End If
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_RJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_RJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_RJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeCM10M(rowWork.Item("HL_DWN_RUDSIGN").ToString, rowWork.Item("HL_DWN_RUDVALUE").ToString)
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "右前照灯左右"
                .Item(2, intCnt).Value = "－"
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    If String.Equals(rowWork.Item("HL_UP_RJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_UP_RJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_UP_RJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeCM10M(rowWork.Item("HL_UP_RLRSIGN").ToString, rowWork.Item("HL_UP_RLRVALUE").ToString, True)
                    End If
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_RJG").ToString, cstVALUE_0000) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_RJG").ToString, cstVALUE_0003) = True _
                       Or String.Equals(rowWork.Item("HL_DWN_RJG").ToString, String.Empty) Then
                        .Item(3, intCnt).Value = "－"
                    Else
                        .Item(3, intCnt).Value = Me.changeCM10M(rowWork.Item("HL_DWN_RLRSIGN").ToString, rowWork.Item("HL_DWN_RLRVALUE").ToString, True)
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "左前照灯光度判定基準値"
                .Item(2, intCnt).Value = "－"
                ' The high-beam luminance standard is chosen by HL_TYPE: "0000" reads the
                ' ...VALUE2 column and "0001" the ...VALUE4 column. The low-beam standard is
                ' chosen by the cutoff code: "0000" reads ...NCVALUE and "0001" reads ...CVALUE.
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    If String.Equals(rowWork.Item("HL_TYPE").ToString, cstVALUE_0000) = True Then
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_REGULATION_UP_LVALUE2").ToString)
                    ElseIf String.Equals(rowWork.Item("HL_TYPE").ToString, cstVALUE_0001) = True Then
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_REGULATION_UP_LVALUE4").ToString)
                    Else
                        .Item(3, intCnt).Value = "－"
                    End If

                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_LCUTOFF").ToString, cstVALUE_0000) = True Then
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_REGULATION_DWN_LNCVALUE").ToString)
                    ElseIf String.Equals(rowWork.Item("HL_DWN_LCUTOFF").ToString, cstVALUE_0001) = True Then
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_REGULATION_DWN_LCVALUE").ToString)
                    Else
                        .Item(3, intCnt).Value = "－"
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "左前照灯光軸（上下）判定基準値"
                .Item(2, intCnt).Value = "－"
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    ' Only FMT_VER "0002" together with STD_FMT_VER "0101" uses the ...DPVALUE
                    ' column and prints the lower bound as a percent. Every other format prints
                    ' both bounds in cm/10m from ...DVALUE.
                    If String.Equals(rowWork.Item("FMT_VER").ToString, cstVALUE_0002) = True _
                        And String.Equals(rowWork.Item("STD_FMT_VER").ToString, "0101") = True Then
                        .Item(3, intCnt).Value = Me.changeCM10MDot1(rowWork.Item("HL_REGULATION_UP_LUVALUE").ToString, rowWork.Item("HL_REGULATION_UP_LDPVALUE").ToString)
                    Else
                        .Item(3, intCnt).Value = Me.changeDot1_cm_10m(rowWork.Item("HL_REGULATION_UP_LUVALUE").ToString, rowWork.Item("HL_REGULATION_UP_LDVALUE").ToString)
                    End If

                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_LCUTOFF").ToString, cstVALUE_0000) = True Then
                        ' Low-beam vertical standards print a literal minus before the upper
                        ' bound: "10" and "20" give "上 - 1.0 ～下  2.0 cm/10m". The padding to width
                        ' 4 sits between the sign and the digits.
                        .Item(3, intCnt).Value = Me.changeDot1CM10M(rowWork.Item("HL_REGULATION_DWN_LUNCVALUE").ToString, rowWork.Item("HL_REGULATION_DWN_LDNCVALUE").ToString)
                    ElseIf String.Equals(rowWork.Item("HL_DWN_LCUTOFF").ToString, cstVALUE_0001) = True Then
                        .Item(3, intCnt).Value = Me.changeDot1CM10M(rowWork.Item("HL_REGULATION_DWN_LUCVALUE").ToString, rowWork.Item("HL_REGULATION_DWN_LDCVALUE").ToString)
                    Else
                        .Item(3, intCnt).Value = "－"
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "左前照灯光軸（左右）判定基準値"
                .Item(2, intCnt).Value = "－"
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    ' Horizontal standards pass True, printing "左 a ～右 b cm/10m" from the L and R
                    ' limit columns; the high-beam case needs no cutoff choice.
                    .Item(3, intCnt).Value = Me.changeDot1CM10M(rowWork.Item("HL_REGULATION_UP_LLVALUE").ToString, rowWork.Item("HL_REGULATION_UP_LRVALUE").ToString, True)
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_LCUTOFF").ToString, cstVALUE_0000) = True Then
                        .Item(3, intCnt).Value = Me.changeDot1CM10M(rowWork.Item("HL_REGULATION_DWN_LLNCVALUE").ToString, rowWork.Item("HL_REGULATION_DWN_LRNCVALUE").ToString, True)
                    ElseIf String.Equals(rowWork.Item("HL_DWN_LCUTOFF").ToString, cstVALUE_0001) = True Then
                        .Item(3, intCnt).Value = Me.changeDot1CM10M(rowWork.Item("HL_REGULATION_DWN_LLCVALUE").ToString, rowWork.Item("HL_REGULATION_DWN_LRCVALUE").ToString, True)
                    Else
                        .Item(3, intCnt).Value = "－"
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "右前照灯光度判定基準値"
                .Item(2, intCnt).Value = "－"
                ' The right-side luminance standard follows the same HL_TYPE and cutoff switch as
                ' the left one, but reads the R standard columns.
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    If String.Equals(rowWork.Item("HL_TYPE").ToString, cstVALUE_0000) = True Then
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_REGULATION_UP_RVALUE2").ToString)
                    ElseIf String.Equals(rowWork.Item("HL_TYPE").ToString, cstVALUE_0001) = True Then
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_REGULATION_UP_RVALUE4").ToString)
                    Else
                        .Item(3, intCnt).Value = "－"
                    End If
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_LCUTOFF").ToString, cstVALUE_0000) = True Then
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_REGULATION_DWN_RNCVALUE").ToString)
                    ElseIf String.Equals(rowWork.Item("HL_DWN_LCUTOFF").ToString, cstVALUE_0001) = True Then
                        .Item(3, intCnt).Value = Me.changeHCD(rowWork.Item("HL_REGULATION_DWN_RCVALUE").ToString)
                    Else
                        .Item(3, intCnt).Value = "－"
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "右前照灯光軸（上下）判定基準値"
                .Item(2, intCnt).Value = "－"
                ' Right vertical and horizontal standards follow the left-side rules, with the
                ' low-beam variant chosen by HL_DWN_RCUTOFF.
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    If String.Equals(rowWork.Item("FMT_VER").ToString, cstVALUE_0002) = True _
                        And String.Equals(rowWork.Item("STD_FMT_VER").ToString, "0101") = True Then
                        .Item(3, intCnt).Value = Me.changeCM10MDot1(rowWork.Item("HL_REGULATION_UP_RUVALUE").ToString, rowWork.Item("HL_REGULATION_UP_RDPVALUE").ToString)
                    Else
                        .Item(3, intCnt).Value = Me.changeDot1_cm_10m(rowWork.Item("HL_REGULATION_UP_RUVALUE").ToString, rowWork.Item("HL_REGULATION_UP_RDVALUE").ToString)
                    End If
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_RCUTOFF").ToString, cstVALUE_0000) = True Then
                        .Item(3, intCnt).Value = Me.changeDot1CM10M(rowWork.Item("HL_REGULATION_DWN_RUNCVALUE").ToString, rowWork.Item("HL_REGULATION_DWN_RDNCVALUE").ToString)
                    ElseIf String.Equals(rowWork.Item("HL_DWN_RCUTOFF").ToString, cstVALUE_0001) = True Then
                        .Item(3, intCnt).Value = Me.changeDot1CM10M(rowWork.Item("HL_REGULATION_DWN_RUCVALUE").ToString, rowWork.Item("HL_REGULATION_DWN_RDCVALUE").ToString)
                    Else
                        .Item(3, intCnt).Value = "－"
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "右前照灯光軸（左右）判定基準値"
                .Item(2, intCnt).Value = "－"
                If String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0000) = True Then
                    .Item(3, intCnt).Value = Me.changeDot1CM10M(rowWork.Item("HL_REGULATION_UP_RLVALUE").ToString, rowWork.Item("HL_REGULATION_UP_RRVALUE").ToString, True)
                ElseIf String.Equals(rowWork.Item("HL_MODE").ToString, cstVALUE_0001) = True Then
                    If String.Equals(rowWork.Item("HL_DWN_RCUTOFF").ToString, cstVALUE_0000) = True Then
                        .Item(3, intCnt).Value = Me.changeDot1CM10M(rowWork.Item("HL_REGULATION_DWN_RLNCVALUE").ToString, rowWork.Item("HL_REGULATION_DWN_RRNCVALUE").ToString, True)
                    ElseIf String.Equals(rowWork.Item("HL_DWN_RCUTOFF").ToString, cstVALUE_0001) = True Then
                        .Item(3, intCnt).Value = Me.changeDot1CM10M(rowWork.Item("HL_REGULATION_DWN_RLCVALUE").ToString, rowWork.Item("HL_REGULATION_DWN_RRCVALUE").ToString, True)
                    Else
                        .Item(3, intCnt).Value = "－"
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If

            End With

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' テスト結果セット(X,Y,L)
    ''' </summary>
    ''' <param name="rowWork"></param>
    ''' <param name="dgvData"></param>
    ''' <param name="blnFlg"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Public Sub setShinsa_X(ByVal rowWork As DataRow, ByRef dgvData As DataGridView, Optional ByVal blnFlg As Boolean = False)
        Dim intCnt As Integer = 0
        Dim strWork As String

        Try
            log4.Info("開始")

            If blnFlg Then
                intCnt = dgvData.Rows.Count
            Else
                intCnt = 0
            End If
            ' Reserves the five rows written below: two readings, vehicle class and two standards.
            Call setDVGCount(5, dgvData, blnFlg)

            With dgvData
                .Item(1, intCnt).Value = "一酸化炭素測定値"
                .Item(2, intCnt).Value = Me.changeHantei(rowWork.Item("XT_CO_JG").ToString)
                ' JG "0003" or an empty value hides the CO reading. Otherwise changeDot2 shows the
                ' stored integer at a hundredth of its size with two decimals, and the "CO  "
                ' prefix is added in front.
                If String.Equals(rowWork.Item("XT_CO_JG").ToString, cstVALUE_0003) = True Then
                    .Item(3, intCnt).Value = "－"
                ElseIf String.Equals(rowWork.Item("XT_CO_VALUE").ToString, String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                ElseIf Not String.Equals(rowWork.Item("XT_CO_VALUE").ToString, String.Empty) = True Then
                    strWork = Me.changeDot2(rowWork.Item("XT_CO_VALUE").ToString)
                    If Not strWork.Equals("－") Then
                        .Item(3, intCnt).Value = "CO  " & strWork
                    Else
                        .Item(3, intCnt).Value = strWork
                    End If
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "炭化水素測定値"
                .Item(2, intCnt).Value = Me.changeHantei(rowWork.Item("XT_HC_JG").ToString)
                If String.Equals(rowWork.Item("XT_HC_JG").ToString, cstVALUE_0003) = True Then
                    .Item(3, intCnt).Value = "－"
                ElseIf String.Equals(rowWork.Item("XT_HC_VALUE").ToString, String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                ElseIf Not String.Equals(rowWork.Item("XT_HC_VALUE").ToString, String.Empty) = True Then
                    ' HC is a whole number in ppm: "120" prints as "HC   120 ppm".
                    .Item(3, intCnt).Value = String.Format("HC  {0,4:###0} ppm", CInt(rowWork.Item("XT_HC_VALUE").ToString))
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "車種選択"
                .Item(2, intCnt).Value = "－"
                ' XT_REGULATION codes "0000" to "0005" map to the letters A to F in order;
                ' anything else gives "－".
                If String.Equals(rowWork.Item("XT_REGULATION").ToString, cstVALUE_0000) = True Then
                    .Item(3, intCnt).Value = "A"
                ElseIf String.Equals(rowWork.Item("XT_REGULATION").ToString, cstVALUE_0001) = True Then
                    .Item(3, intCnt).Value = "B"
                ElseIf String.Equals(rowWork.Item("XT_REGULATION").ToString, cstVALUE_0002) = True Then
                    .Item(3, intCnt).Value = "C"
                ElseIf String.Equals(rowWork.Item("XT_REGULATION").ToString, cstVALUE_0003) = True Then
                    .Item(3, intCnt).Value = "D"
                ElseIf String.Equals(rowWork.Item("XT_REGULATION").ToString, cstVALUE_0004) = True Then
                    .Item(3, intCnt).Value = "E"
                ElseIf String.Equals(rowWork.Item("XT_REGULATION").ToString, cstVALUE_0005) = True Then
                    .Item(3, intCnt).Value = "F"
                Else
                    .Item(3, intCnt).Value = "－"
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "一酸化炭素判定基準値"
                .Item(2, intCnt).Value = "－"
                ' The standards use the same scaling as the readings, but without the CO/HC
                ' prefixes.
                If String.Equals(rowWork.Item("XT_CO_REGULATION").ToString, String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                Else
                    .Item(3, intCnt).Value = Me.changeDot2(rowWork.Item("XT_CO_REGULATION").ToString)
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "炭化水素判定基準値"
                .Item(2, intCnt).Value = "－"
                If String.Equals(rowWork.Item("XT_HC_REGULATION").ToString, String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                Else
                    .Item(3, intCnt).Value = String.Format("{0,4:###0} ppm", CInt(rowWork.Item("XT_HC_REGULATION").ToString))
                End If

            End With

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' テスト結果セット(OP/DS)
    ''' </summary>
    ''' <param name="rowWork"></param>
    ''' <param name="dgvData"></param>
    ''' <param name="blnFlg"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Public Sub setShinsa_PMDS(ByVal rowWork As DataRow, ByRef dgvData As DataGridView, Optional ByVal blnFlg As Boolean = False)
        Dim intCnt As Integer = 0
        ' Instrument type from OP_TYPE: 1 selects the OP_ columns, and any other number selects
        ' the DS_ columns.
        Dim intOpType As Long = 0

        Try
            log4.Info("開始")

            ' Leaves the grid untouched and returns when OP_TYPE is missing, empty or not numeric.
            ' A DBNull column reads as empty through ToString, so the second test catches it.
            ' Because setDVGCount is not reached, the grid keeps whatever rows it had, unless
            ' setShinsa reset it first; the Finally block still logs the exit.
            If rowWork.Item("OP_TYPE") Is Nothing Then
                Exit Sub
            ElseIf rowWork.Item("OP_TYPE").ToString.Equals(String.Empty) Then
                Exit Sub
            ElseIf Not IsNumeric(rowWork.Item("OP_TYPE").ToString) Then
                Exit Sub
            End If

            ' IsNumeric accepts decimals, and CInt rounds them: "1.5" becomes 2 and is treated as
            ' the DS tester.
            intOpType = CInt(rowWork.Item("OP_TYPE").ToString)

            If blnFlg Then
                intCnt = dgvData.Rows.Count
            Else
                intCnt = 0
            End If
            ' Reserves five rows: the type row, the average and three readings.
            Call setDVGCount(5, dgvData, blnFlg)

            With dgvData
                .Item(1, intCnt).Value = "PM/DS"
                ' Type 1 uses the OP_ judgment and label. Every other type uses DS_JG, and only
                ' type 2 gets the DS tester label. changeHantei is called with False, so judgment
                ' code "0003" shows as ○(目視).
                If intOpType = 1 Then
                    .Item(2, intCnt).Value = Me.changeHantei(rowWork.Item("OP_JG").ToString, False)
                    .Item(3, intCnt).Value = "オパシメータ"
                Else
                    .Item(2, intCnt).Value = Me.changeHantei(rowWork.Item("DS_JG").ToString, False)
                    If intOpType = 2 Then
                        .Item(3, intCnt).Value = "DSテスタ"
                    Else
                        .Item(3, intCnt).Value = "－"
                    End If
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "平均値"
                .Item(2, intCnt).Value = "－"
                ' Opacimeter values are stored as decimals, not scaled, and print with two places:
                ' "0.5" gives "0.50 m-1". DS values print as whole percent: "35" gives "  35 %". A
                ' non-numeric non-empty value makes CSng throw.
                If intOpType = 1 And rowWork.Item("OP_AVERAGE").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                ElseIf intOpType = 1 And Not rowWork.Item("OP_AVERAGE").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = String.Format("{0,4:#0.00} m-1", CSng(rowWork.Item("OP_AVERAGE").ToString))
                ElseIf Not intOpType = 1 And rowWork.Item("DS_AVERAGE").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                Else
                    .Item(3, intCnt).Value = String.Format("{0,4:#0} %", CSng(rowWork.Item("DS_AVERAGE").ToString))
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "測定値１"
                .Item(2, intCnt).Value = "－"
                ' The three reading rows repeat the average row's branching with the VALUE1 to
                ' VALUE3 columns; the third is the last row, so intCnt stops there.
                If intOpType = 1 And rowWork.Item("OP_VALUE1").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                ElseIf intOpType = 1 And Not rowWork.Item("OP_VALUE1").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = String.Format("{0,4:#0.00} m-1", CSng(rowWork.Item("OP_VALUE1").ToString))
                ElseIf Not intOpType = 1 And rowWork.Item("DS_VALUE1").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                Else
                    .Item(3, intCnt).Value = String.Format("{0,4:#0} %", CSng(rowWork.Item("DS_VALUE1").ToString))
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "測定値２"
                .Item(2, intCnt).Value = "－"
                If intOpType = 1 And rowWork.Item("OP_VALUE2").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                ElseIf intOpType = 1 And Not rowWork.Item("OP_VALUE2").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = String.Format("{0,4:#0.00} m-1", CSng(rowWork.Item("OP_VALUE2").ToString))
                ElseIf Not intOpType = 1 And rowWork.Item("DS_VALUE2").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                Else
                    .Item(3, intCnt).Value = String.Format("{0,4:#0} %", CSng(rowWork.Item("DS_VALUE2").ToString))
                End If
                intCnt = intCnt + 1

                .Item(1, intCnt).Value = "測定値３"
                .Item(2, intCnt).Value = "－"
                If intOpType = 1 And rowWork.Item("OP_VALUE3").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                ElseIf intOpType = 1 And Not rowWork.Item("OP_VALUE3").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = String.Format("{0,4:#0.00} m-1", CSng(rowWork.Item("OP_VALUE3").ToString))
                ElseIf Not intOpType = 1 And rowWork.Item("DS_VALUE3").ToString.Equals(String.Empty) = True Then
                    .Item(3, intCnt).Value = "－"
                Else
                    .Item(3, intCnt).Value = String.Format("{0,4:#0} %", CSng(rowWork.Item("DS_VALUE3").ToString))
                End If


            End With

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub


    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' データグリッドに行を作成する
    ''' </summary>
    ''' <param name="intCount"></param>
    ''' <param name="dgvData"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Sub setDVGCount(ByVal intCount As Integer, ByRef dgvData As DataGridView, ByVal blnFlg As Boolean)
        Dim intCnt11 As Integer = 0
        ' First index to initialise: 0 after a rebuild, or the previous row count when appending.
        Dim intBase As Integer = 0

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intCount"), "{1}", intCount.ToString()))

            ' Appending keeps the existing rows and grows RowCount by intCount; rebuilding clears
            ' first. Assigning RowCount adds rows only to a grid without a DataSource, so grids
            ' passed here must be unbound.
            If blnFlg Then
                intBase = dgvData.RowCount
                'データグリッドに件数分の行を作成
                dgvData.RowCount = intBase + intCount
            Else
                'データグリッドの行をクリア
                dgvData.Rows.Clear()
                'データグリッドに件数分の行を作成
                dgvData.RowCount = intCount
            End If

            'データグリッドの行を初期化
            For intCnt11 = intBase To dgvData.RowCount - 1
                ' Numbers only the new rows, 1-based from the top of the grid, so appended
                ' sections continue the count. After a seven-row section, appending four rows
                ' labels them 8 to 11.
                dgvData.Item(0, intCnt11).Value = CStr(intCnt11 + 1)
                ' Left-aligns the value column of each new row; rows that already existed keep
                ' their style.
                dgvData.Item(3, intCnt11).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            Next


        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(判定)
    ''' </summary>
    ''' <param name="strHantei"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeHantei(ByVal strHantei As String, Optional ByVal blnFlg As Boolean = True) As String
        ' Default for every code other than "0001", "0002" and "0003", including empty.
        Dim strRet As String = "－"

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strHantei"), "{1}", strHantei))

            ' "0003" gets one of two ○ variants: the default blnFlg True gives ○(手動), and
            ' setShinsa_PMDS passes False to get ○(目視).
            If String.Equals(strHantei, cstVALUE_0001) = True Then
                'OK
                strRet = "○"
            ElseIf String.Equals(strHantei, cstVALUE_0002) = True Then
                'NG 
                strRet = "×"
            ElseIf String.Equals(strHantei, cstVALUE_0003) = True Then
                '補変OK   
                If blnFlg Then
                    strRet = "○(手動)"
                Else
                    strRet = "○(目視)"
                End If
            Else
                ' Unknown codes return the default "－" early, logging the same way as the normal
                ' path.
                log4.Debug(Replace("戻り値={0}", "{0}", strRet))
                Return strRet
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(検知有り/検知無し)
    ''' </summary>
    ''' <param name="strKenchi"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeKenchi(ByVal strKenchi As String) As String
        Dim strRet As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strKenchi"), "{1}", strKenchi))

            ' Maps "0000" to not-detected and "0001" to detected. Every other value, including
            ' empty, gives "－"; no numeric conversion happens, so this formatter cannot fail on
            ' bad input.
            If String.Equals(strKenchi, cstVALUE_0000) = True Then
                '検知無し
                strRet = "検知無し"
            ElseIf String.Equals(strKenchi, cstVALUE_0001) = True Then
                '検知有り
                strRet = "検知有り"
            Else
                'その他
                strRet = "－"
            End If
            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 補変変換(mm/m)
    ''' </summary>
    ''' <param name="strVal1"></param>
    ''' <param name="strVal2"></param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks>
    ''' 2012.03.16 ワークエリアのバイト数を概略検査報告書と一致するよう変更
    ''' </remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeMMM(ByVal strVal1 As String, ByVal strVal2 As String) As String
        Dim strRet As String = "－"

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal1"), "{1}", strVal1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal2"), "{1}", strVal2))


            ' Only an empty measured value short-circuits; the direction code is checked after
            ' formatting.
            If String.Equals(strVal2, String.Empty) = True Then
                'データなしの場合は終了
                log4.Debug(Replace("戻り値={0}", "{0}", strRet))
                Return strRet
            End If

            ' The value is stored in tenths and is always converted first, so a non-numeric
            ' strVal2 throws even when the direction code would hide it. "25" gives " 2.5 mm/m",
            ' padded to width 4.
            strRet = String.Format("{0,4:##0.0} mm/m", CInt(strVal2) / 10)
            ' Direction "0000" discards the number and shows "－". "0001" and "0002" prefix IN or
            ' OUT, so "0002" with "25" gives "OUT   2.5 mm/m". Any other direction, including
            ' empty, leaves the bare value.
            If String.Equals(strVal1, cstVALUE_0000) = True Then
                '「－」の場合
                strRet = "－"
            ElseIf String.Equals(strVal1, cstVALUE_0001) = True Then
                'INの場合
                strRet = "IN  " & strRet
            ElseIf String.Equals(strVal1, cstVALUE_0002) = True Then
                'OUTの場合
                strRet = "OUT  " & strRet
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 補変変換(度)
    ''' </summary>
    ''' <param name="strVal"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeMMM2(ByVal strVal As String) As String
        Dim changeMMM As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal"), "{1}", strVal))

            ' Empty input and the literal "NONE" both give "－"; any other value must be numeric
            ' for CInt.
            If String.Equals(strVal, String.Empty) = True Then
                '－
                changeMMM = "－"
            ElseIf String.Equals(strVal, "NONE") = True Then
                changeMMM = "－"
            Else
                ' Tenths again: "50" gives "0 ±  5.0 mm/m".
                changeMMM = String.Format("0 ± {0,4:##0.0} mm/m", CInt(strVal) / 10)
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", changeMMM))
            Return changeMMM

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(mm)
    ''' </summary>
    ''' <param name="strVal"></param>
    ''' <param name="intMode">0 - 接頭句「取付高さ」付き、1 – 基準値用（接頭句なし）</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks>
    ''' 2008.09.18 補変以外で測定値の接頭語として「取付高さ」を付加するため引数追加
    ''' 2012.03.16 ワークエリアのバイト数を概略検査報告書と一致するよう変更
    ''' </remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeMM(ByVal strVal As String, Optional ByVal intMode As Integer = 0) As String
        Dim strRet As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal"), "{1}", strVal))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intMode"), "{1}", intMode.ToString))
            ' Empty input gives "－" in both modes, without the prefix.
            If String.Equals(strVal, String.Empty) = True Then
                '－
                strRet = "－"

            Else
                ' Mode 1 is used for wheelbase and ground height, and the default mode 0 for
                ' headlamp heights; any value other than 1 behaves like 0. CInt rounds a decimal
                ' string to a whole number before formatting.
                Select Case intMode
                    Case 1
                        strRet = String.Format("{0,4:###0} mm", CInt(strVal))
                    Case Else
                        strRet = String.Format("取付高さ {0,4:###0} mm", CInt(strVal))
                End Select
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(%)
    ''' </summary>
    ''' <param name="strVal"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeDot1(ByVal strVal As String) As String
        Dim strRet As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal"), "{1}", strVal))

            If String.Equals(strVal, String.Empty) = True Then
                '－
                strRet = "－"
            Else
                ' Divides by 10, passes the result through Utility.ToRoundDown with 0 as its
                ' second argument, converts to Integer, then divides by 10 again. The stored
                ' integer is therefore shown at a hundredth of its size with one decimal place,
                ' and the rounding step sits between the two divisions.
                strRet = String.Format("{0,4:##0.0} %", CInt(Utility.ToRoundDown(CDbl(strVal) / 10.0, 0)) / 10.0)
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(%)
    ''' </summary>
    ''' <param name="strVal"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeDot2(ByVal strVal As String) As String
        Dim strRet As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal"), "{1}", strVal))

            If String.Equals(strVal, String.Empty) = True Then
                '－
                strRet = "－"
            Else
                ' Same two-step scaling as changeDot1, but with 1 as ToRoundDown's second argument
                ' and no Integer conversion, and printed with two decimal places.
                strRet = String.Format("{0,4:#0.00} %", Utility.ToRoundDown(CDbl(strVal) / 10.0, 1) / 10.0)


            End If

            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(cm/10m)
    ''' </summary>
    ''' <param name="strVal1"></param>
    ''' <param name="strVal2"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeCM10M(ByVal strVal1 As String, ByVal strVal2 As String, Optional ByVal blnFlg As Boolean = False) As String
        Dim strRet As String = "－"

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal1"), "{1}", strVal1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal2"), "{1}", strVal2))

            ' If either part is empty, the result is "－" before any conversion, so a sign code
            ' without a value never throws.
            If String.Equals(strVal1, String.Empty) = True _
                Or String.Equals(strVal2, String.Empty) = True Then
                '「－」
                log4.Debug(Replace("戻り値={0}", "{0}", strRet))
                Return strRet
            End If

            ' The magnitude is stored in tenths. Sign "0000" returns it with no direction word.
            strRet = String.Format("{0,4:##0.0} cm/10m", CInt(strVal2) / 10)

            If String.Equals(strVal1, cstVALUE_0000) = True Then
                log4.Debug(Replace("戻り値={0}", "{0}", strRet))
                Return strRet
            End If

            ' blnFlg True labels horizontal aim (左/右) and False labels vertical aim (上/下). Codes
            ' other than "0000", "0001" and "0002" leave the bare value.
            If blnFlg = True Then
                If String.Equals(strVal1, cstVALUE_0001) = True Then
                    '左の場合
                    strRet = "左 " & strRet
                ElseIf String.Equals(strVal1, cstVALUE_0002) = True Then
                    '右の場合
                    strRet = "右 " & strRet
                End If
            Else
                If String.Equals(strVal1, cstVALUE_0001) = True Then
                    '上の場合
                    strRet = "上 " & strRet
                ElseIf String.Equals(strVal1, cstVALUE_0002) = True Then
                    '下の場合
                    strRet = "下 " & strRet
                End If
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(上 % cm/10m～下 % cm/10m)
    ''' </summary>
    ''' <param name="strVal1"></param>
    ''' <param name="strVal2"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeCM10MDot1(ByVal strVal1 As String, ByVal strVal2 As String) As String
        Dim changeCM10M As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal1"), "{1}", strVal1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal2"), "{1}", strVal2))

            If String.Equals(strVal1, String.Empty) = True _
                Or String.Equals(strVal2, String.Empty) = True Then

                changeCM10M = "－"

            Else
                ' The upper bound is in cm/10m and the lower bound in percent, both stored in
                ' tenths: "15" and "5" give "上  1.5 cm/10m～下  0.5 %".
                changeCM10M = String.Format("上 {0,4:##0.0} cm/10m～下 {1,4:##0.0} %", CInt(strVal1) / 10, CInt(strVal2) / 10)

            End If

            log4.Debug(Replace("戻り値={0}", "{0}", changeCM10M))
            Return changeCM10M

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(左 % cm/10m)
    ''' </summary>
    ''' <param name="strVal1"></param>
    ''' <param name="strVal2"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeDot1CM10M(ByVal strVal1 As String, ByVal strVal2 As String, Optional ByVal blnFlg As Boolean = False) As String
        Dim changeCM10M As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal1"), "{1}", strVal1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal2"), "{1}", strVal2))

            ' If either bound is empty, the result is "－"; otherwise both must be numeric for
            ' CInt.
            If String.Equals(strVal1, String.Empty) = True _
                Or String.Equals(strVal2, String.Empty) = True Then

                changeCM10M = "－"

            Else
                ' True gives a left/right range. False gives an up/down range, with a literal
                ' minus written before the first padded value.
                If blnFlg = True Then
                    changeCM10M = String.Format("左 {0,4:##0.0} ～右 {1,4:##0.0} cm/10m", CInt(strVal1) / 10, CInt(strVal2) / 10)
                Else
                    changeCM10M = String.Format("上 -{0,4:##0.0} ～下 {1,4:##0.0} cm/10m", CInt(strVal1) / 10, CInt(strVal2) / 10)
                End If


            End If

            log4.Debug(Replace("戻り値={0}", "{0}", changeCM10M))
            Return changeCM10M


        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(daN)
    ''' </summary>
    ''' <param name="strVal"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changedaN(ByVal strVal As String) As String
        Dim strRet As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal"), "{1}", strVal))

            If String.Equals(strVal, String.Empty) = True Then
                '－
                strRet = "－"
            Else
                ' Whole daN with no scaling. A value with decimals is rounded by CInt, halves
                ' going to the even integer.
                strRet = String.Format("{0,4:###0} daN", CInt(strVal))
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function


    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(NKg) N/kg
    ''' </summary>
    ''' <param name="strVal1"></param>
    ''' <param name="strVal2"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeNKg(ByVal strVal1 As String, ByVal strVal2 As String) As String
        Dim strRet As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal1"), "{1}", strVal1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal2"), "{1}", strVal2))

            ' The bracketed standard may be empty on its own, giving "[－]". An empty measured
            ' value drops the standard entirely.
            If String.Equals(strVal1, String.Empty) = True Then
                '－
                strRet = "－"
            Else
                If strVal2 = String.Empty Then
                    ' Both numbers are in hundredths. The pattern "##.#0" has no zero placeholder
                    ' before the point, so a value under 1, such as "45", prints as " .45".
                    strRet = String.Format("{0,4:##.#0} [－] N/kg", CInt(strVal1) / 100)
                Else
                    strRet = String.Format("{0,4:##.#0} [{1,4:##.#0}] N/kg", CInt(strVal1) / 100, CInt(strVal2) / 100)
                End If
            End If


            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function


    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(kg)
    ''' </summary>
    ''' <param name="strVal"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeKG(ByVal strVal As String) As String
        Dim strRet As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal"), "{1}", strVal))

            If String.Equals(strVal, String.Empty) = True Then
                '－
                strRet = "－"
            Else
                ' Whole kilograms, padded to four characters: "980" gives " 980 kg".
                strRet = String.Format("{0,4:###0} kg", CInt(strVal))
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(hcd)
    ''' </summary>
    ''' <param name="strVal"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeHCD(ByVal strVal As String) As String
        Dim strRet As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal"), "{1}", strVal))

            If String.Equals(strVal, String.Empty) = True Then
                '－
                strRet = "－"
            Else
                ' Whole number followed by hcd. Width 4 is only a minimum, so "15000" prints in
                ' full as "15000 hcd".
                strRet = String.Format("{0,4:###0} hcd", CInt(strVal))
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(NKg2) N/kg(Brakeのみ)
    ''' </summary>
    ''' <param name="strVal"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeNKg2(ByVal strVal As String) As String
        Dim changeKg2 As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal"), "{1}", strVal))

            If String.Equals(strVal, String.Empty) = True Then
                '－
                changeKg2 = "－"
            Else
                ' Hundredths as in changeNKg, but without a standard: "1234" gives "12.34 N/kg".
                changeKg2 = String.Format("{0,4:##.#0} N/kg", CInt(strVal) / 100)
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", changeKg2))
            Return changeKg2

        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function


    ''' --------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 値変換(cm/10m)
    ''' </summary>
    ''' <param name="strVal1"></param>
    ''' <param name="strVal2"></param>
    ''' <remarks></remarks>
    ''' --------------------------------------------------------------------------------------------------
    Private Function changeDot1_cm_10m(ByVal strVal1 As String, ByVal strVal2 As String) As String
        Dim changeCM10M As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal1"), "{1}", strVal1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strVal2"), "{1}", strVal2))

            If String.Equals(strVal1, String.Empty) = True _
                Or String.Equals(strVal2, String.Empty) = True Then
                '「－」
                changeCM10M = "－"
            Else
                ' Both bounds are in tenths, without the minus that changeDot1CM10M adds: "10" and
                ' "20" give "上  1.0 ～下  2.0 cm/10m".
                changeCM10M = String.Format("上 {0,4:##0.0} ～下 {1,4:##0.0} cm/10m", CInt(strVal1) / 10, CInt(strVal2) / 10)
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", changeCM10M))
            Return changeCM10M


        Catch ue As DBException
            log4.Fatal("エクセプション", ue)
            Throw ue
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function


End Class
