' Collects shared helpers for a Windows Forms client: building SQL literals, converting between
' text-box strings, typed values and database text, binding combo boxes, checking and trimming
' text by Shift_JIS byte width, normalising code columns in fetched rows, validating a CSV check
' digit, and dispatching function keys to controls. Sentinel values link the conversion helpers:
' SetPropValueLong, SetPropValueDouble and SetPropValueDate turn a blank entry into -99999999,
' -100000000 or Date.MinValue, and SetDispValue*, SetDBValue* and AddToDate* turn those back into
' an empty display string or the SQL word NULL. Lookups go through a caller-supplied DBAccess and
' TblMCode against M_CODE, except for one SetComboBox overload that opens and closes its own
' connection. The function-key map is the only mutable shared state; callers fill it through
' functionkeylist before execFunctionKey reads it. Most methods log entry, parameters and result
' through log4net, and rethrow after a Fatal log.
Imports log4net

Imports System.Collections.Generic
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

''' <summary>
''' All members are Shared. Debug messages are built with String.Replace on "{0}" and "{1}"
''' placeholders rather than String.Format, so a parameter value containing braces cannot break the
''' log call.
''' </summary>
Public NotInheritable Class Utility
    '--+-------+---------+---------+---------+---------+---------+---------+---------+


    '-- name
    '      Utility class
    ' 
    '-- description
    '      Utility Class
    ' 

    Private Sub New()
        ' The private constructor, together with NotInheritable, keeps the class from being
        ' instantiated or derived; callers use the Shared members directly.
        Try

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#Region "Field"

    ' ロガー
    Private Shared ReadOnly log4 As ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    'ファンクション定義
    Private Const cstNULL_STRING As String = "NULL"


    '■■■2013/01/08 ADD START "getFunctionKeys","execFunctionキー"ロジックを追加
    Private Shared dicfunctionkeylist As New Dictionary(Of String, Dictionary(Of Keys, String)) 'ファンクションキー定義ディクショナリー

#End Region

#Region "Method"

#Region "Strings"
    '***********************************************************************
    '*  FUNCTION    IsNull
    '*  CONTENTS    値がnullかブランクか判定する
    '*  ARGUMENTS   String
    '*  RETURNS     Boolean
    '***********************************************************************
    Public Shared Function IsNull(ByVal strIn As String) As Boolean
        ' Nothing and String.Empty both count as null, but whitespace does not: " " returns False.
        ' SetPropValueLong, SetPropValueDouble and SetPropValueDate use this test to decide when
        ' to return their blank sentinels.
        Try
            log4.Info("開始")
            ' When strIn is Nothing, String.Replace treats the replacement as empty and simply
            ' removes "{1}", so logging a null argument does not throw.
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strIn").Replace("{1}", strIn))
            If strIn Is Nothing Then
                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", "True"))
                Return True
            ElseIf strIn = String.Empty Then
                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", "True"))
                Return True
            Else
                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", "False"))
                Return False
            End If
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '***********************************************************************
    '*  FUNCTION    AddSQuot
    '*  CONTENTS    文字列の端にシングルコーテーションを付加する
    '*  ARGUMENTS   String
    '*  RETURNS     string
    '***********************************************************************
    Public Shared Function AddSQuot(ByVal strIn As String
                                    ) As String
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strIn").Replace("{1}", strIn))

            log4.Info("終了")
            ' The text is escaped by SafeSqlLiteral before being wrapped, so an input of O'Brien
            ' becomes 'O''Brien', a complete SQL string literal. The lookups near the end of the
            ' file build their WHERE clauses with this.
            Return "'" & Utility.SafeSqlLiteral(strIn) & "'"
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '***********************************************************************
    '*  FUNCTION    AddDQuot
    '*  CONTENTS    文字列の端にダブルコーテーションを付加する
    '*  ARGUMENTS   String
    '*  RETURNS     string
    '***********************************************************************
    Public Shared Function AddDQuot(ByVal strIn As String) As String
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strIn").Replace("{1}", strIn))


            log4.Info("終了")

            ' Chr(34) is the double-quote character. The text is wrapped as it stands, with no
            ' escaping step like the one AddSQuot applies: abc becomes "abc".
            Return Chr(34) & strIn & Chr(34)
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '***********************************************************************
    '*  FUNCTION    AddToDate
    '*  CONTENTS    日付をデータベース書式で返す
    '*  ARGUMENTS   Date
    '*  RETURNS     String
    '***********************************************************************
    Public Shared Function AddToDate(ByVal datIn As Date) As String
        ' Produces a SQL TO_DATE expression including the time, or the bare word NULL. A Date
        ' argument equal to Nothing is the default Date value, Date.MinValue, which is exactly
        ' what SetPropValueDate returns for a blank text box, so a blank field becomes NULL.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "datIn").Replace("{1}", datIn.ToString))

            'ヌルであればNULLを返す

            If datIn = Nothing Then
                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", cstNULL_STRING))
                Return Utility.cstNULL_STRING
            End If

            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", "TO_DATE('" & datIn.ToString("yyyy/MM/dd HH:mm:ss") & "' ,'YYYY/MM/DD HH24:MI:SS')"))
            ' The .NET pattern yyyy/MM/dd HH:mm:ss and the SQL mask YYYY/MM/DD HH24:MI:SS must
            ' describe the same layout; changing one without the other breaks the conversion in
            ' the database.
            Return "TO_DATE('" & datIn.ToString("yyyy/MM/dd HH:mm:ss") & "' ,'YYYY/MM/DD HH24:MI:SS')"
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '2013/02/07 add start
    '***********************************************************************
    '*  FUNCTION    AddToDateYMD
    '*  CONTENTS    日付をデータベース書式で返す
    '*  ARGUMENTS   Date
    '*  RETURNS     String
    '***********************************************************************
    Public Shared Function AddToDateYMD(ByVal datIn As Date) As String
        ' Same as AddToDate except that the time of day is dropped, both from the .NET format and
        ' from the SQL mask, so any time part in datIn is ignored.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "datIn").Replace("{1}", datIn.ToString))

            'ヌルであればNULLを返す

            If datIn = Nothing Then
                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", cstNULL_STRING))
                Return Utility.cstNULL_STRING
            End If

            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", "TO_DATE('" & datIn.ToString("yyyy/MM/dd") & "' ,'YYYY/MM/DD')"))
            ' The .NET pattern yyyy/MM/dd and the SQL mask YYYY/MM/DD must stay aligned with each
            ' other.
            Return "TO_DATE('" & datIn.ToString("yyyy/MM/dd") & "' ,'YYYY/MM/DD')"
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function
    '2013/02/07 add end

#End Region

#Region "入出力データ変換関数群"

    '***********************************************************************
    '*  FUNCTION    SetDispValueLong
    '*  CONTENTS    Long型の値をテキストボックスに表示するための文字列を返す
    '*  ARGUMENTS   Long
    '*  RETURNS     String
    '***********************************************************************
    Public Shared Function SetDispValueLong(ByVal lngValue As Long) As String
        ' -99999999 is the Long blank sentinel produced by SetPropValueLong, so it is shown as an
        ' empty text box. A real value equal to -99999999 cannot be told apart from blank and is
        ' also shown empty.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "lngValue").Replace("{1}", lngValue.ToString))

            '-- データ編集がヌルであれば、空文字を返す
            If lngValue = -99999999 Then
                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", String.Empty))
                Return String.Empty
            End If

            '-- TB表示データ作成
            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", lngValue.ToString))
            Return lngValue.ToString
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '***********************************************************************
    '*  FUNCTION    SetDispValueDouble
    '*  CONTENTS    Double型の値をテキストボックスに表示するための文字列を返す
    '*  ARGUMENTS   Double
    '*  RETURNS     String
    '***********************************************************************
    Public Shared Function SetDispValueDouble(ByVal dblValue As Double,
                                              Optional ByVal intValid As Integer = -1) As String
        ' The Double blank sentinel is -100000000, not the -99999999 used for Long, so values must
        ' go through the matching Long or Double helpers. With intValid = -1 the default ToString
        ' is used; otherwise the value is rounded and shown with exactly intValid decimals.
        Dim strDisp As String = String.Empty
        Dim strFormat As String = String.Empty
        Dim dblRound As Double = 0


        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "dblValue").Replace("{1}", dblValue.ToString))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "intValid").Replace("{1}", intValid.ToString))

            '-- データ編集がヌルであれば、空文字を返す
            If dblValue = -100000000 Then
                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", strDisp))
                Return strDisp
            End If


            '-- 有効桁数指定が'-1'の場合は実数は数字をそのまま設定する。
            If intValid = -1 Then
                ' Default ToString keeps whatever digits the Double has, e.g. 2.5 shows as "2.5".
                strDisp = dblValue.ToString


            Else

                '-- 有効桁数が指定された場合、最終位の端数処理をしてから書式文字を作成する
                strFormat = "F" & intValid.ToString
                ' Rounding happens before formatting so the last digit is rounded half away from
                ' zero by ToHalfAdjust. Example: 3.14159 with intValid 2 gives 3.14 and "F2" shows
                ' "3.14"; 2.5 with intValid 2 shows "2.50" because F2 pads to two decimals.
                dblRound = ToHalfAdjust(dblValue, intValid)
                strDisp = dblRound.ToString(strFormat)

            End If

            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", strDisp))
            Return strDisp

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '***********************************************************************
    '*  FUNCTION    SetPropValueLong
    '*  CONTENTS    TBの値をLong型に変換する
    '*  ARGUMENTS   string
    '*  RETURNS     Long
    '***********************************************************************
    Public Shared Function SetPropValueLong(ByVal strValue As String) As Long
        ' Inverse of SetDispValueLong: blank input returns the sentinel -99999999, which
        ' SetDispValueLong shows as empty and SetDBValueLong writes as NULL.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strValue").Replace("{1}", strValue))

            '-- IsNull関数にセットして、nullであれば、数値である必要が無いのでNull相当値を返す
            If Utility.IsNull(strValue) Then
                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", (-99999999L).ToString))
                Return -99999999L
            End If

            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", strValue))
            ' Long.Parse uses its default integer style, so text such as "1,000" or "1.5" throws a
            ' FormatException, which is logged and rethrown to the caller.
            Return Long.Parse(strValue)
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '***********************************************************************
    '*  FUNCTION    SetPropValueDouble
    '*  CONTENTS    TBの値をDouble型に変換する
    '*  ARGUMENTS   string
    '*  RETURNS     double
    '***********************************************************************
    Public Shared Function SetPropValueDouble(ByVal strValue As String) As Double
        ' Inverse of SetDispValueDouble: blank input returns -100000000, which SetDispValueDouble
        ' shows as empty and SetDBValueDouble turns into NULL.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strValue").Replace("{1}", strValue))

            '-- IsNull関数にセットして、nullであれば、数値である必要が無いのでNull相当値を返す
            If Utility.IsNull(strValue) Then
                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", (-100000000L).ToString))
                Return -100000000
            End If

            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", strValue))
            ' Double.Parse follows the current culture's number format; unparseable text throws,
            ' is logged and rethrown.
            Return Double.Parse(strValue)
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '***********************************************************************
    '*  FUNCTION    SetPropValueDate
    '*  CONTENTS    TBの値をDate型に変換する
    '*  ARGUMENTS   string
    '*  RETURNS     date
    '***********************************************************************
    Public Shared Function SetPropValueDate(ByVal strValue As String) As Date
        ' Blank input returns Date.MinValue, the value AddToDate and AddToDateYMD turn into NULL;
        ' anything else goes through CDate, which throws on text it cannot read as a date.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strValue").Replace("{1}", strValue))

            '-- IsNull関数にセットして、nullであれば、数値である必要が無いのでNull相当値を返す
            If Utility.IsNull(strValue) Then
                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", Date.MinValue.ToString))
                Return Date.MinValue
            End If

            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", strValue))
            Return CDate(strValue)
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '***********************************************************************
    '*  FUNCTION    SetDBValueLong
    '*  CONTENTS    Long型をデータベース書式で返す 
    '*  ARGUMENTS   Long
    '*  RETURNS     String
    '*  PARAMETERS  1:Long型値
    '***********************************************************************
    Public Shared Function SetDBValueLong(ByVal lngValue As Long) As String
        ' The Long sentinel -99999999 becomes the unquoted word NULL; every other value becomes
        ' its digits, also unquoted, ready to be placed into SQL text.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "lngValue").Replace("{1}", lngValue.ToString))

            'Null相当値な場合、「NULL」を返す
            If lngValue = -99999999 Then
                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", cstNULL_STRING))
                Return Utility.cstNULL_STRING
            End If

            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", lngValue.ToString))
            Return lngValue.ToString

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '***********************************************************************
    '*  FUNCTION    SetDBValueDouble
    '*  CONTENTS    Double型をデータベース書式で返す 
    '*  ARGUMENTS   Double
    '*  RETURNS     String
    '*  PARAMETERS  1:Double型値
    '***********************************************************************
    Public Shared Function SetDBValueDouble(ByVal dblValue As Double,
                                            Optional ByVal intValid As Integer = -1) As String
        ' Produces SQL text for a Double: the sentinel -100000000 becomes NULL, -1 for intValid
        ' passes the value through ToString, and any other intValid rounds first.
        Dim strBuff As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "dblValue").Replace("{1}", dblValue.ToString))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "intValid").Replace("{1}", intValid.ToString))

            'Null相当値な場合、「NULL」を返す
            If dblValue = -100000000 Then
                strBuff = Utility.cstNULL_STRING
                '有効桁数指定が'-1'の場合は実数は数字をそのまま設定する。
            ElseIf intValid = -1 Then
                ' The sentinel test runs before the intValid test, so a blank value becomes NULL
                ' whatever intValid is.
                strBuff = dblValue.ToString
            Else
                '有効桁数が指定された場合、最終位の端数処理をしてからDBに設定する
                Dim dblRound As Double = ToHalfAdjust(dblValue, intValid)
                ' No format string is used here, so trailing zeros are dropped: 2.5 with intValid
                ' 2 goes to the database as "2.5", while SetDispValueDouble shows "2.50".
                strBuff = dblRound.ToString
            End If


            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", strBuff))
            Return strBuff

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

#End Region

#Region "GUI関連Util"

    '***********************************************************************
    '*  Sub 
    '*  CONTENTS    コンボボックスにをデータテーブルをセットする
    '*              ※文字列の２次元配列をデータソースにする
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Sub SetComboBox(ByRef cboTarget As ComboBox, ByVal strDataArray As String(,))

        ' Binds a combo box to a two-column string array: the first index selects the row, column
        ' 0 becomes the value and column 1 the displayed text. Extra columns in the second
        ' dimension are ignored.
        Try
            log4.Info("開始")

            'コンボボックスのアイテムをクリアする。
            cboTarget.DataSource = Nothing
            ' DataSource is cleared first because a WinForms ComboBox does not allow its Items
            ' collection to be modified while it is bound.
            cboTarget.Items.Clear()

            'データテーブルを初期化する。
            Dim dltComboList As New DataTable()

            dltComboList.Columns.Add("LIST_CODE", GetType(System.String))
            dltComboList.Columns.Add("LIST_TEXT", GetType(System.String))

            'リストデータ分データテーブルを生成する。
            For i As Integer = strDataArray.GetLowerBound(0) To strDataArray.GetUpperBound(0)
                ' The loop runs from GetLowerBound(0) to GetUpperBound(0), so arrays not based at
                ' zero also work; an array with no rows yields an empty, still bound list.
                Dim dtrCombo As DataRow = dltComboList.NewRow

                dtrCombo.Item("LIST_CODE") = strDataArray(i, 0)
                dtrCombo.Item("LIST_TEXT") = strDataArray(i, 1)

                dltComboList.Rows.Add(dtrCombo)
            Next

            ' AcceptChanges marks the added rows as unchanged, so the bound table holds no pending
            ' row additions.
            dltComboList.AcceptChanges()

            'コンボボックスに生成したデータテーブルをデータソースとして設定する
            cboTarget.DataSource = dltComboList

            ' The member names match the columns created above, so SelectedValue returns column 0
            ' of the array and the list shows column 1.
            cboTarget.DisplayMember = "LIST_TEXT"
            cboTarget.ValueMember = "LIST_CODE"

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try

        log4.Info("終了")
    End Sub

    '***********************************************************************
    '*  Sub 
    '*  CONTENTS    コンボボックスにをデータテーブルをセットする
    '*              ※コード情報テーブルからグループで検索する
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Sub SetComboBox(ByRef cboTarget As ComboBox, ByVal strDbConnection As String, ByVal strGroupId As String, Optional ByVal bolBrankLine As Boolean = False)
        ' This overload owns its connection: it creates and opens a DBAccess from the connection
        ' string, and the Finally block closes it on success and on failure alike.
        Dim typDba As DBAccess = Nothing

        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strDbConnection").Replace("{1}", strDbConnection))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strGroupId").Replace("{1}", strGroupId))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "bolBrankLine").Replace("{1}", bolBrankLine.ToString))

            'コンボボックスのアイテムをクリアする。
            cboTarget.DataSource = Nothing
            cboTarget.Items.Clear()

            ' The DBAccess is created inside Try, so a failure before this assignment leaves
            ' typDba as Nothing and the Finally block skips Close.
            typDba = New DBAccess(strDbConnection)

            typDba.Open()

            'グループ情報から表示対象となる
            Dim dltComboList As DataTable

            Dim typMCode As New TblMCode
            typMCode.Group_id = strGroupId
            dltComboList = typMCode.SelectGroupList(typDba)

            ' The blank row and the DisplayMember/ValueMember settings name LIST_CODE and
            ' LIST_TEXT, so the table returned by SelectGroupList must have those columns.
            If bolBrankLine = True Then
                Dim dtrCombo As DataRow = dltComboList.NewRow
                dtrCombo.Item("LIST_CODE") = String.Empty
                dtrCombo.Item("LIST_TEXT") = String.Empty
                ' Inserted at index 0, before AcceptChanges, so the first entry is an empty choice
                ' whose SelectedValue is an empty string.
                dltComboList.Rows.InsertAt(dtrCombo, 0)
            End If

            dltComboList.AcceptChanges()

            'コンボボックスに生成したデータテーブルをデータソースとして設定する
            cboTarget.DataSource = dltComboList

            cboTarget.DisplayMember = "LIST_TEXT"
            cboTarget.ValueMember = "LIST_CODE"

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        Finally
            ' Close runs in Finally, so the connection is released even when SelectGroupList or
            ' the binding throws.
            If typDba IsNot Nothing Then
                typDba.Close()
            End If
            log4.Info("終了")
        End Try
    End Sub

    '***********************************************************************
    '*  Sub 
    '*  CONTENTS    コンボボックスにをデータテーブルをセットする
    '*              ※コード情報テーブルからグループで検索する
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Sub SetComboBox(ByRef cboTarget As ComboBox, ByRef typDba As DBAccess, ByVal strGroupId As String, Optional ByVal bolBrankLine As Boolean = False)
        ' Uses the caller's DBAccess as given: it neither opens nor closes it, so the caller sets
        ' up the connection state that SelectGroupList sees. The blank-row and binding steps match
        ' the connection-string overload.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strGroupId").Replace("{1}", strGroupId))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "bolBrankLine").Replace("{1}", bolBrankLine.ToString))

            'コンボボックスのアイテムをクリアする。
            cboTarget.DataSource = Nothing
            cboTarget.Items.Clear()

            'グループ情報から表示対象となる
            Dim dltComboList As DataTable

            Dim typMCode As New TblMCode
            typMCode.Group_id = strGroupId
            ' Only the group id is set before the query, so every entry of that group in the code
            ' table becomes a list item.
            dltComboList = typMCode.SelectGroupList(typDba)

            If bolBrankLine = True Then
                Dim dtrCombo As DataRow = dltComboList.NewRow
                dtrCombo.Item("LIST_CODE") = String.Empty
                dtrCombo.Item("LIST_TEXT") = String.Empty
                dltComboList.Rows.InsertAt(dtrCombo, 0)
            End If

            dltComboList.AcceptChanges()

            'コンボボックスに生成したデータテーブルをデータソースとして設定する
            cboTarget.DataSource = dltComboList

            cboTarget.DisplayMember = "LIST_TEXT"
            cboTarget.ValueMember = "LIST_CODE"

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try

        log4.Info("終了")
    End Sub

#End Region

#Region "検索・抽出"

    '***********************************************************************
    '*  Function 
    '*  CONTENTS    
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function GetHanteiLevel(ByRef dba As DBAccess, ByVal strKindID As String) As String
        ' Looks up strKindID in code group C023 and returns its List_text when that text is
        ' numeric; every other outcome returns the default "9".
        Dim strTemp As String = "9"
        Dim strReturn As String = "9"
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strKindID").Replace("{1}", strKindID))

            Dim typMCode As New TblMCode

            typMCode.Group_id = "C023"
            typMCode.List_code = strKindID
            ' A hit count above zero means typMCode now holds the matched row, so List_text can be
            ' read.
            If typMCode.SelectItemList(dba) > 0 Then
                strTemp = typMCode.List_text
                ' A non-numeric List_text, such as "A", is not returned; control falls through to
                ' the default "9", as it does when nothing matches.
                If IsNumeric(strTemp) Then
                    log4.Info("終了")
                    log4.Debug("戻り値={0}".Replace("{0}", strTemp))
                    Return strTemp
                End If
            End If


        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try


        log4.Info("終了")
        log4.Debug("戻り値={0}".Replace("{0}", strReturn))
        Return strReturn
    End Function

    '***********************************************************************
    '*  Function 
    '*  CONTENTS    時刻の番号化
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function GetRoundID(Optional ByVal strTime As String = "") As Integer
        ' Turns a time of day into an ID from 1 to 5. The date part is ignored; only the hours,
        ' minutes and seconds take part.
        Dim dtmTime As Date = Now
        Dim lngJikan As Long

        Try

            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strTime").Replace("{1}", strTime))
            ' An omitted or unparseable strTime keeps Now; a parseable one is converted to Date by
            ' implicit conversion and replaces it.
            If IsDate(strTime) Then
                dtmTime = strTime
            End If

            'Int32にキャストしても良いが、プロパティを合わせるため、キャストを行わない
            lngJikan = CLng(Format(dtmTime, "HHmmss"))

            ' Format HHmmss uses a 24-hour clock and yields one number that compares in time
            ' order: 10:29:59 gives 102959 and ID 1, 10:30:00 gives 103000 and ID 2, 16:14:59
            ' gives 161459 and ID 4, 16:15:00 gives 161500 and falls to Case Else for ID 5. The
            ' ranges are contiguous, so every time maps to exactly one ID.
            Select Case lngJikan

                Case 0 To 102959           '0時～10時29分59秒
                    log4.Info("終了")
                    log4.Debug("戻り値={0}".Replace("{0}", "1"))
                    Return 1

                Case 103000 To 125959      '10時30分00秒～12時59分59秒
                    log4.Info("終了")
                    log4.Debug("戻り値={0}".Replace("{0}", "2"))
                    Return 2

                Case 130000 To 142959      '13時00分00秒～14時29分59秒
                    log4.Info("終了")
                    log4.Debug("戻り値={0}".Replace("{0}", "3"))
                    Return 3

                Case 143000 To 161459      '14時30分00秒～16時14分59秒
                    log4.Info("終了")
                    log4.Debug("戻り値={0}".Replace("{0}", "4"))
                    Return 4

                Case Else '上記以外  16時15分00秒～
                    log4.Info("終了")
                    log4.Debug("戻り値={0}".Replace("{0}", "5"))
                    Return 5

            End Select

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '2013/02/07 add start
    '***********************************************************************
    '*  Function 
    '*  CONTENTS    
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function GetCarType(ByVal IsHoan As Boolean, ByVal strBunrui As String, Optional ByVal strKeijo As String = "", Optional ByVal lngShubetsu As Long = -1, Optional ByVal strYoto As String = "") As Integer
        ' Maps a vehicle classification to a type number from 1 to 12. When IsHoan is True, or
        ' strBunrui is non-empty, strBunrui alone decides; otherwise strKeijo, lngShubetsu and
        ' strYoto decide. Every branch ends in a Return, including each Case Else.
        Dim bolType As Boolean = False
        Dim intType As Integer = -1

        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "IsHoan").Replace("{1}", IsHoan.ToString))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strBunrui").Replace("{1}", strBunrui))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strKeijo").Replace("{1}", strKeijo))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "lngShubetsu").Replace("{1}", lngShubetsu.ToString))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strYoto").Replace("{1}", strYoto))

            ' IsHoan True forces the strBunrui path even when strBunrui is empty; that is the only
            ' way an empty strBunrui reaches it.
            If IsHoan = True Then

                '補完（自検車）の受検申請の場合
                bolType = True

            Else

                ' With IsHoan False, a non-empty strBunrui selects the strBunrui path and an empty
                ' one selects the strKeijo, lngShubetsu and strYoto path.
                If strBunrui.Equals(String.Empty) Then

                    bolType = False

                Else

                    bolType = True

                End If
            End If


            If bolType = True Then
                '自検車
                If IsNumeric(strBunrui) Then
                    ' A numeric code that starts with "0", such as "012" or "05", returns 10
                    ' before any range test, so "05" never lands in the 5 group.
                    If strBunrui.Substring(0, 1).Equals("0") Then
                        log4.Info("終了")
                        log4.Debug("戻り値={0}".Replace("{0}", "10"))
                        Return 10
                    End If

                    ' One- to three-digit codes are grouped by their first digit: 1, 10–19 and
                    ' 100–199 give 1, up to 9, 90–99 and 900–999 giving 9. For example "130" gives
                    ' 1 and "47" gives 4.
                    intType = CInt(strBunrui)
                    Select Case intType
                        Case 1, 10 To 19, 100 To 199
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "1"))
                            Return 1

                        Case 2, 20 To 29, 200 To 299
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "2"))
                            Return 2

                        Case 3, 30 To 39, 300 To 399
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "3"))
                            Return 3

                        Case 4, 40 To 49, 400 To 499
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "4"))
                            Return 4

                        Case 5, 50 To 59, 500 To 599
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "5"))
                            Return 5

                        Case 6, 60 To 69, 600 To 699
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "6"))
                            Return 6

                        Case 7, 70 To 79, 700 To 799
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "7"))
                            Return 7

                        Case 8, 80 To 89, 800 To 899
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "8"))
                            Return 8

                        Case 9, 90 To 99, 900 To 999
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "9"))
                            Return 9

                        ' Numbers outside the listed ranges, such as "1000" or a negative code,
                        ' give 12.
                        Case Else
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "12"))
                            Return 12

                    End Select

                Else
                    ' Reached for non-numeric strBunrui. Empty text, which can only arrive when
                    ' IsHoan is True, and the codes "C", "V" and "L" give 11; any other text gives
                    ' 12.
                    Select Case strBunrui
                        Case String.Empty
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "11"))
                            Return 11

                        Case "C", "V", "L"
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "11"))
                            Return 11

                        Case Else
                            log4.Info("終了")
                            log4.Debug("戻り値={0}".Replace("{0}", "12"))
                            Return 12

                    End Select
                End If
            Else
                ' Keijo codes 004, 005, 120, 122 and 123 give 11 whatever lngShubetsu and strYoto
                ' are; all other values, including the default empty string, go on to the
                ' lngShubetsu and strYoto table.
                Select Case strKeijo
                    Case "004", "005", "120", "122", "123"

                        'ｷｬﾌﾞ
                        log4.Info("終了")
                        log4.Debug("戻り値={0}".Replace("{0}", "11"))
                        Return 11

                    Case Else

                        'バス・トラック
                        Select Case lngShubetsu

                            ' lngShubetsu 1: Yoto 03 and 13 give 1; 02, 12 and 22 give 2; 01, 11
                            ' and 21 give 3; 04 and 14 give 8; 05 gives 9; 40 gives 10; 10, 20 and
                            ' any unlisted code give 12.
                            Case 1
                                Select Case strYoto
                                    Case "01"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "3"))
                                        Return 3

                                    Case "02"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "2"))
                                        Return 2

                                    Case "03"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "1"))
                                        Return 1

                                    Case "04"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "8"))
                                        Return 8

                                    Case "05"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "10"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "20"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "40"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "10"))
                                        Return 10

                                    Case "11"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "3"))
                                        Return 3

                                    Case "21"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "3"))
                                        Return 3

                                    Case "12"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "2"))
                                        Return 2

                                    Case "22"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "2"))
                                        Return 2

                                    Case "13"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "1"))
                                        Return 1

                                    Case "14"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "8"))
                                        Return 8

                                    Case Else
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                End Select

                            ' lngShubetsu 2: Yoto 01, 02, 11, 12, 21 and 22 give 5; 03 and 13 give
                            ' 4; 04 and 14 give 8; 05 gives 9; 40 gives 10; 10, 20 and unlisted
                            ' codes give 12.
                            Case 2
                                Select Case strYoto
                                    Case "01"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "5"))
                                        Return 5

                                    Case "02"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "5"))
                                        Return 5

                                    Case "03"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "4"))
                                        Return 4

                                    Case "04"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "8"))
                                        Return 8

                                    Case "05"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "10"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "20"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "40"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "10"))
                                        Return 10

                                    Case "11"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "5"))
                                        Return 5

                                    Case "21"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "5"))
                                        Return 5

                                    Case "12"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "5"))
                                        Return 5

                                    Case "22"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "5"))
                                        Return 5

                                    Case "13"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "4"))
                                        Return 4

                                    Case "14"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "8"))
                                        Return 8

                                    Case Else
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                End Select

                            ' lngShubetsu 3: every Yoto code gives 9, including unlisted ones,
                            ' except 40, which gives 10 as it does under every lngShubetsu.
                            Case 3
                                Select Case strYoto
                                    Case "01"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "02"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "03"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "04"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "05"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "10"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "20"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "40"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "10"))
                                        Return 10

                                    Case "11"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "21"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "12"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "22"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "13"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "14"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case Else
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                End Select

                            ' Any other lngShubetsu, including the default -1: Yoto 04 and 14 give
                            ' 8, 05 gives 9, 40 gives 10, and every other code gives 12.
                            Case Else

                                Select Case strYoto
                                    Case "01"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "02"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "03"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "04"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "8"))
                                        Return 8

                                    Case "05"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "9"))
                                        Return 9

                                    Case "10"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "20"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "40"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "10"))
                                        Return 10

                                    Case "11"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "21"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "12"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "22"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "13"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                    Case "14"
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "8"))
                                        Return 8

                                    Case Else
                                        log4.Info("終了")
                                        log4.Debug("戻り値={0}".Replace("{0}", "12"))
                                        Return 12

                                End Select
                        End Select
                End Select
            End If

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    '***********************************************************************
    '*  Function    ToRoundDown
    '*  CONTENTS	小数切捨
    '*  ARGUMENTS   Double -- 対象数値
    '*              Integer -- 小数点指定位置
    '*  RETURNS     Double
    '***********************************************************************
    Public Shared Function ToRoundDown(ByVal dblValue As Double,
                                       ByVal intDigits As Integer) As Double
        '小数点指定位置が２だった場合の説明
        '１．数値が０以上の時（例：数値０．１２３４）
        '→　Math.Floor(12.34) / 100   '→12 / 100  '→0.12

        '２．数値が０より小さい時  （例：数値－０．１２３４）
        '→　Math.Ceiling(-12.34) / 100   '→-12 / 100 '→-0.12

        '2011/12/22 start 小数点第何位を作成しなおし
        Dim intBit As Double = System.Math.Pow(10, intDigits)
        ' Truncates toward zero at intDigits decimals by scaling with 10^intDigits. Example with
        ' intDigits 1: 2.79 gives Floor(27.9) = 27, then 2.7; -2.79 gives Ceiling(-27.9) = -27,
        ' then -2.7. Zero takes the Else branch and stays 0. A negative intDigits truncates left
        ' of the point: 157 with -1 gives Floor(15.7) / 0.1 = 150.
        log4.Info("開始")
        log4.Debug("パラメータ {0}={1}".Replace("{0}", "dblValue").Replace("{1}", dblValue.ToString))
        log4.Debug("パラメータ {0}={1}".Replace("{0}", "intDigits").Replace("{1}", intDigits.ToString))
        If dblValue > 0 Then
            log4.Info("終了")
            Return Math.Floor(dblValue * intBit) / intBit
        Else
            log4.Info("終了")
            Return Math.Ceiling(dblValue * intBit) / intBit
        End If
        '2011/12/22 end 小数点第何位を作成しなおし

    End Function

    '***********************************************************************
    '*  Function    ToHalfAdjust
    '*  CONTENTS	四捨五入
    '*  ARGUMENTS   Double -- 対象数値
    '*              Integer -- 小数点指定位置
    '*  RETURNS     Double
    '***********************************************************************
    Public Shared Function ToHalfAdjust(ByVal dblValue As Double,
                                        ByVal intDigits As Integer) As Double

        '2011/12/22 start 小数点第何位を作成しなおし
        Dim intBit As Double = System.Math.Pow(10, intDigits)
        ' Rounds half away from zero at intDigits decimals, using the same 10^intDigits scaling as
        ' ToRoundDown. SetDispValueDouble and SetDBValueDouble call it when an intValid is given.
        log4.Info("開始")
        log4.Debug("パラメータ {0}={1}".Replace("{0}", "dblValue").Replace("{1}", dblValue.ToString))
        log4.Debug("パラメータ {0}={1}".Replace("{0}", "intDigits").Replace("{1}", intDigits.ToString))
        ' Example with intDigits 1: 1.25 gives Floor(12.5 + 0.5) = 13, then 1.3; -1.25 gives
        ' Ceiling(-12.5 - 0.5) = -13, then -1.3. Zero goes to the Else branch, where Ceiling(-0.5)
        ' is 0, so zero stays 0.
        If dblValue > 0 Then
            log4.Info("終了")
            Return CDbl(System.Math.Floor(dblValue * intBit + 0.5) / intBit)

        Else
            log4.Info("終了")
            Return CDbl(System.Math.Ceiling(dblValue * intBit - 0.5) / intBit)
        End If
        '2011/12/22 end 小数点第何位を作成しなおし

    End Function

    '***********************************************************************
    '*  Function    isNumChar
    '*  CONTENTS    数字のみかチェック
    '*  ARGUMENTS   strNum 対象文字列 
    '*  RETURNS     True:数字のみ
    '***********************************************************************
    Public Shared Function isNumChar(ByVal strNum As String) As Boolean

        ' True when the text is one or more ASCII digits and nothing else.
        log4.Info("開始")
        log4.Debug("パラメータ {0}={1}".Replace("{0}", "strNum").Replace("{1}", strNum))

        ' In VB, comparing Nothing with "" is True, so a Nothing argument also returns False here
        ' instead of reaching Regex.IsMatch.
        If strNum = "" Then
            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", "False"))
            Return False
        End If

        ' [0-9] in a .NET pattern is a literal character range, so full-width digits such as "１"
        ' fail, and signs, decimal points and spaces fail too: "12" is True, "-1" and "1.0" are
        ' False.
        If System.Text.RegularExpressions.Regex.IsMatch(strNum, "^[0-9]+$") Then
            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", "True"))
            Return True

        Else
            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", "False"))
            Return False

        End If

    End Function

    '***********************************************************************
    '*  Function    IsZenkaku
    '*  CONTENTS    全角のみかチェック
    '*  ARGUMENTS   strChar 対象文字列 
    '*  RETURNS     True:全角のみ
    '***********************************************************************
    Public Shared Function IsZenkaku(ByVal strChar As String) As Boolean
        ' True when every character is double-byte in Shift_JIS.
        Dim intSize As Integer = 0 'サイズ(バイト数)
        Dim intLeg As Integer = 0 '文字列の長さ(文字数)
        ' The test relies on Shift_JIS encoding full-width characters in two bytes and half-width
        ' ones, half-width katakana included, in one. Example: "ＡＢ" has 2 characters and 4 bytes,
        ' so True; "Aあ" has 2 characters and 3 bytes, so False.
        Dim eng As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")


        log4.Info("開始")
        log4.Debug("パラメータ {0}={1}".Replace("{0}", "strChar").Replace("{1}", strChar))
        ' Nothing compares equal to "" in VB, so both null and empty input return False.
        If strChar = "" Then
            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", "False"))
            Return False
        End If

        '文字数取得
        intLeg = strChar.Length

        'サイズ取得
        intSize = eng.GetByteCount(strChar)

        'サイズの値が2倍ならOK
        If intLeg * 2 = intSize Then
            ' A character the encoding cannot represent is written as a single replacement byte,
            ' so such text also fails the twice-the-length test.
            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", "True"))
            Return True 'OK
        Else
            '半角文字がある
            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", "False"))
            Return False
        End If

    End Function

    '2013/04/02 依頼No.6対応 英数字＋ハイフンのみチェック
    '***********************************************************************
    '*  Function    IsHankakuEiSu
    '*  CONTENTS    半角英数字のみチェック
    '*  ARGUMENTS   strChar 対象文字列
    '*              bolHyphen TRUE：ハイフン有り
    '*  RETURNS     True:半角英数字のみ
    '***********************************************************************
    Public Shared Function IsHankakuEiSu(ByVal strChar As String, Optional ByVal bolHyphen As Boolean = False) As Boolean
        ' Checks for ASCII letters and digits, optionally allowing hyphens. Unlike isNumChar,
        ' empty input returns True.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strChar").Replace("{1}", strChar))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "bolHyphen").Replace("{1}", bolHyphen.ToString))

            ' Sets the function's return variable, but every path below ends in an explicit
            ' Return.
            IsHankakuEiSu = False

            ' Calling Equals on a Nothing argument raises a NullReferenceException, which the
            ' general Catch logs and rethrows.
            If strChar.Equals(String.Empty) Then
                log4.Debug("戻り値={0}".Replace("{0}", "True"))
                Return True
            End If

            ' Without bolHyphen, any hyphen fails the pattern: "AB-12" is False.
            If bolHyphen = False Then
                If System.Text.RegularExpressions.Regex.IsMatch(strChar, "^[0-9a-zA-Z]+$") Then
                    log4.Debug("戻り値={0}".Replace("{0}", "True"))
                    Return True
                Else
                    log4.Debug("戻り値={0}".Replace("{0}", "False"))
                    Return False
                End If
            Else
                'ハイフン置換
                strChar = strChar.Replace("-", "")

                ' Hyphens are removed before matching, so "AB-12" becomes "AB12" and is True. A
                ' string of only hyphens, such as "---", becomes empty and fails the + in the
                ' pattern, so it is False even though the empty string itself returns True above.
                ' CheckString treats that case differently.
                If System.Text.RegularExpressions.Regex.IsMatch(strChar, "^[0-9a-zA-Z]+$") Then
                    log4.Debug("戻り値={0}".Replace("{0}", "True"))
                    Return True
                Else
                    log4.Debug("戻り値={0}".Replace("{0}", "False"))
                    Return False
                End If
            End If
        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally

            log4.Info("終了")

        End Try

    End Function

    '***********************************************************************
    '*  Function 
    '*  CONTENTS    オブジェクトから文字列への変換処理
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function GetStrValue(ByRef objValue As Object) As String

        ' Turns any object into text, with Nothing becoming an empty string.
        log4.Info("開始")

        If objValue Is Nothing Then
            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", String.Empty))
            Return String.Empty
        End If

        log4.Info("終了")
        log4.Debug("戻り値={0}".Replace("{0}", objValue.ToString))

        ' DBNull.Value.ToString returns an empty string, so a database null cell also yields empty
        ' text; other values use their own ToString, e.g. the Integer 5 gives "5". The ByRef
        ' argument is never reassigned.
        Return objValue.ToString
    End Function
    '2013/2/4 計量管理者対応

    '***********************************************************************
    '*  FUNCTION    ChangeSharyoShikibetsuCode
    '*  CONTENTS    編集後車両識別略称を変換
    '*  ARGUMENTS   String
    '*              String
    '*  RETURNS     Boolean
    '***********************************************************************
    Public Shared Function ChangeSharyoShikibetsuCode(ByRef strOriginal As String, ByRef strChange As String) As Boolean
        ' Extracts a 12-character code from a value of at least 15 characters into strChange and
        ' reports whether it did so.
        Dim bolCnv As Boolean = False
        ' strChange is cleared before any test, so on a False return the caller's variable is
        ' empty rather than keeping its old value.
        strChange = String.Empty
        Dim strChg As String = String.Empty

        Try

            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strOriginal").Replace("{1}", strOriginal))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strChange").Replace("{1}", strChange))

            '15桁でない、スキップ
            If strOriginal.Length < 15 Then
                Return bolCnv
            End If
            ' Takes the 12 characters after the first, positions 2 to 13: "X123456789012YZ" gives
            ' "123456789012". Longer inputs are accepted as well, and everything after position 13
            ' is dropped.
            strChg = strOriginal.Substring(1, 12)
            strChange = strChg
            bolCnv = True

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try

        log4.Info("終了")
        log4.Debug("戻り値={0}".Replace("{0}", bolCnv.ToString))

        Return bolCnv
    End Function
    '***********************************************************************
    '*  FUNCTION    CheckUketsukeCode
    '*  CONTENTS    取得レコードに含まれるコード変数のチェック
    '*  ARGUMENTS   ref DataTable
    '***********************************************************************
    Public Shared Sub CheckUketsukeCode(ByRef dtUketsuke As DataTable)
        ' Normalises code columns of row 0 in place, replacing out-of-range or non-numeric values
        ' with defaults. Columns are addressed by position, so changing the column order of the
        ' source query changes which fields are rewritten.
        Dim strCode As String = String.Empty

        Try
            log4.Info("開始")

            '1件もヒットしない場合、無処理で終了
            If dtUketsuke.Rows.Count < 1 Then
                Exit Sub
            End If

            ' Anything other than exactly 26 columns leaves the table untouched, as does an empty
            ' table. Each column's ReadOnly flag is cleared before it is written so the assignment
            ' is allowed.
            If dtUketsuke.Columns.Count <> 26 Then
                Exit Sub
            End If

            '予約識別 1 or 2 or 3 : デフォルト2

            dtUketsuke.Columns(13).ReadOnly = False
            ' Column 13 keeps 1 and 3; any other number, and any non-numeric text (a DBNull cell
            ' trims to ""), becomes 2. For example "5" becomes 2 and " 3 " becomes 3.
            strCode = dtUketsuke.Rows(0)(13).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) = 1 Then
                    dtUketsuke.Rows(0)(13) = 1
                ElseIf CInt(strCode) = 3 Then
                    dtUketsuke.Rows(0)(13) = 3
                Else
                    dtUketsuke.Rows(0)(13) = 2
                End If
            Else
                dtUketsuke.Rows(0)(13) = 2
            End If

            '申請区分 0 or 1 or 2 : デフォルト1
            dtUketsuke.Columns(8).ReadOnly = False
            ' Column 8 keeps 0 to 2 as an Integer; anything else becomes 1. Columns 9, 20, 23 and
            ' 24 below follow the same pattern with ranges 1–4, 0–2, 1–6 and 1–6 and defaults 1,
            ' 0, 1 and 1.
            strCode = dtUketsuke.Rows(0)(8).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) >= 0 And CInt(strCode) <= 2 Then
                    dtUketsuke.Rows(0)(8) = CInt(strCode)
                Else
                    dtUketsuke.Rows(0)(8) = 1
                End If
            Else
                dtUketsuke.Rows(0)(8) = 1
            End If

            '時間区分 1 or 2 or 3 or 4 : デフォルト1
            dtUketsuke.Columns(9).ReadOnly = False
            ' Example for column 9: "4" stays 4, "7" becomes 1, an empty cell becomes 1.
            strCode = dtUketsuke.Rows(0)(9).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) >= 1 And CInt(strCode) <= 4 Then
                    dtUketsuke.Rows(0)(9) = CInt(strCode)
                Else
                    dtUketsuke.Rows(0)(9) = 1
                End If
            Else
                dtUketsuke.Rows(0)(9) = 1
            End If

            '優遇生年月 4桁 : デフォルト空文字
            dtUketsuke.Columns(17).ReadOnly = False
            ' Column 17 keeps trimmed numeric text of up to four characters as a string ("0412"
            ' stays "0412", "12345" becomes empty); non-numeric text also becomes empty. Unlike
            ' most of the checks here, a string is stored rather than an Integer.
            strCode = dtUketsuke.Rows(0)(17).ToString.Trim
            If IsNumeric(strCode) Then
                If strCode.Length <= 4 Then
                    dtUketsuke.Rows(0)(17) = strCode
                Else
                    dtUketsuke.Rows(0)(17) = String.Empty
                End If
            Else
                dtUketsuke.Rows(0)(17) = String.Empty
            End If


            '補完区分 ヌル or 数字 : デフォルト0
            dtUketsuke.Columns(20).ReadOnly = False
            ' Column 20 defaults to 0 rather than 1, so an empty cell ends up as 0.
            strCode = dtUketsuke.Rows(0)(20).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) >= 0 And CInt(strCode) <= 2 Then
                    dtUketsuke.Rows(0)(20) = CInt(strCode)
                Else
                    dtUketsuke.Rows(0)(20) = 0
                End If
            Else
                dtUketsuke.Rows(0)(20) = 0
            End If

            '書留送付区分 ヌル or 数字 : デフォルト1
            dtUketsuke.Columns(23).ReadOnly = False
            ' Columns 23 and 24 share the range 1–6 and the default 1: "6" stays 6, "0" becomes 1.
            strCode = dtUketsuke.Rows(0)(23).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) >= 1 And CInt(strCode) <= 6 Then
                    dtUketsuke.Rows(0)(23) = CInt(strCode)
                Else
                    dtUketsuke.Rows(0)(23) = 1
                End If
            Else
                dtUketsuke.Rows(0)(23) = 1
            End If

            '伝票区分（紙）ヌル or 数字 : デフォルト1
            dtUketsuke.Columns(24).ReadOnly = False
            strCode = dtUketsuke.Rows(0)(24).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) >= 1 And CInt(strCode) <= 6 Then
                    dtUketsuke.Rows(0)(24) = CInt(strCode)
                Else
                    dtUketsuke.Rows(0)(24) = 1
                End If
            Else
                dtUketsuke.Rows(0)(24) = 1
            End If

            '受付時 流水番号 000～999 : デフォルト000
            dtUketsuke.Columns(1).ReadOnly = False
            ' Column 1 stores the trimmed text, not a padded number: "7" stays "7" rather than
            ' becoming "007"; numbers outside 0–999 such as "1000", and non-numeric text, become
            ' "000".
            strCode = dtUketsuke.Rows(0)(1).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) >= 0 And CInt(strCode) <= 999 Then
                    dtUketsuke.Rows(0)(1) = strCode
                Else
                    dtUketsuke.Rows(0)(1) = "000"
                End If
            Else
                dtUketsuke.Rows(0)(1) = "000"
            End If

            '受付時 通し番号 00～99 : デフォルト00
            dtUketsuke.Columns(2).ReadOnly = False
            ' Column 2 works the same way with range 0–99 and default "00": "42" stays "42", "100"
            ' becomes "00".
            strCode = dtUketsuke.Rows(0)(2).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) >= 0 And CInt(strCode) <= 99 Then
                    dtUketsuke.Rows(0)(2) = strCode
                Else
                    dtUketsuke.Rows(0)(2) = "00"
                End If
            Else
                dtUketsuke.Rows(0)(2) = "00"
            End If

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try

        log4.Info("終了")

    End Sub

    '***********************************************************************
    '*  FUNCTION    CheckJukenshaCode
    '*  CONTENTS    取得レコードに含まれるコード変数のチェック
    '*  ARGUMENTS   ref DataTable
    '***********************************************************************
    Public Shared Sub CheckJukenshaCode(ByRef dtRead As DataTable)
        ' Maps flag columns of row 0 in place. Unlike CheckUketsukeCode, several columns are
        ' translated rather than just validated, as traced below.
        Dim strCode As String = String.Empty

        Try
            log4.Info("開始")

            '1件もヒットしない場合、無処理で終了
            If dtRead.Rows.Count < 1 Then
                Exit Sub
            End If

            ' Requires at least 150 columns rather than an exact count; an empty table is also
            ' left untouched.
            If dtRead.Columns.Count < 150 Then
                Exit Sub
            End If

            'tXamine.Columns(25)
            '---------------------------------------------------------------------------------
            '1.	口座申込有無  ヌル or 数字 : デフォルト2

            dtRead.Columns(25).ReadOnly = False
            ' Column 25 keeps "1" and turns every other value, numeric or not, into "2", so it
            ' ends up holding only "1" or "2". Results are stored as strings in this method.
            strCode = dtRead.Rows(0)(25).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) = 1 Then
                    dtRead.Rows(0)(25) = "1"
                Else
                    dtRead.Rows(0)(25) = "2"
                End If
            Else
                dtRead.Rows(0)(25) = "2"
            End If

            'tXamine.Columns(28)
            '---------------------------------------------------------------------------------
            '2.	継続検査台帳要否  ヌル or 数字 : デフォルト1
            dtRead.Columns(28).ReadOnly = False
            ' Columns 28 and 85 invert: numeric 1 becomes "2", any other number becomes "1", and
            ' non-numeric text becomes "1". Calling the method a second time on the same row flips
            ' numeric values back, 1 then "2" then "1".
            strCode = dtRead.Rows(0)(28).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) = 1 Then
                    dtRead.Rows(0)(28) = "2"
                Else
                    dtRead.Rows(0)(28) = "1"
                End If
            Else
                dtRead.Rows(0)(28) = "1"
            End If

            'tXamine.Columns(85)
            '---------------------------------------------------------------------------------
            '3.	条件付表示1  ヌル or 数字 : デフォルト1
            dtRead.Columns(85).ReadOnly = False
            strCode = dtRead.Rows(0)(85).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) = 1 Then
                    dtRead.Rows(0)(85) = "2"
                Else
                    dtRead.Rows(0)(85) = "1"
                End If
            Else
                dtRead.Rows(0)(85) = "1"
            End If

            'tXamine.Columns(91)
            '---------------------------------------------------------------------------------
            '4.	条件付表示2  ヌル or 数字 : デフォルトNothing
            dtRead.Columns(91).ReadOnly = False
            ' Columns 91, 97 and 103 use the same inversion, but non-numeric or empty input
            ' becomes an empty string instead of "1".
            strCode = dtRead.Rows(0)(91).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) = 1 Then
                    dtRead.Rows(0)(91) = "2"
                Else
                    dtRead.Rows(0)(91) = "1"
                End If
            Else
                dtRead.Rows(0)(91) = String.Empty
            End If

            'tXamine.Columns(97)
            '---------------------------------------------------------------------------------
            '5.	条件付表示3  ヌル or 数字 : デフォルトNothing
            dtRead.Columns(97).ReadOnly = False
            strCode = dtRead.Rows(0)(97).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) = 1 Then
                    dtRead.Rows(0)(97) = "2"
                Else
                    dtRead.Rows(0)(97) = "1"
                End If
            Else
                dtRead.Rows(0)(97) = String.Empty
            End If

            'tXamine.Columns(103)
            '---------------------------------------------------------------------------------
            '6.	条件付表示4  ヌル or 数字 : デフォルトNothing
            dtRead.Columns(103).ReadOnly = False
            strCode = dtRead.Rows(0)(103).ToString.Trim
            If IsNumeric(strCode) Then
                If CInt(strCode) = 1 Then
                    dtRead.Rows(0)(103) = "2"
                Else
                    dtRead.Rows(0)(103) = "1"
                End If
            Else
                dtRead.Rows(0)(103) = String.Empty
            End If

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try

        log4.Info("終了")

    End Sub

    '***********************************************************************
    '*  FUNCTION    SafeSqlLiteral
    '*  CONTENTS    委譲された文字列の中にシングルコーテーション「'」が存在した場合に
    '*              そのシングルコーテーションを置換し文字列を返す
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function SafeSqlLiteral(ByVal strInputSql As String) As String
        ' Doubles every single quote so the text can sit inside a SQL string literal: O'Brien
        ' becomes O''Brien. AddSQuot adds the surrounding quotes.
        log4.Info("開始")
        log4.Debug("パラメータ {0}={1}".Replace("{0}", "strInputSql").Replace("{1}", strInputSql))

        log4.Info("終了")
        log4.Debug("戻り値={0}".Replace("{0}", strInputSql.Replace("'", "''")))

        ' The same Replace expression is evaluated twice, once for the log and once for the
        ' result.
        Return strInputSql.Replace("'", "''")
    End Function

    '***********************************************************************
    '*  FUNCTION    SafeSqlLikeClauseLiteral
    '*  CONTENTS    Like節に使えるようににするため、シングルコーテーション、ブラケット、アンダースコア、
    '*              パーセントをエスケープし文字列を返す
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function SafeSqlLikeClauseLiteral(ByVal strInputSql As String) As String
        ' Prepares text for a LIKE pattern by doubling single quotes and wrapping the wildcard
        ' characters in brackets.
        log4.Info("開始")
        log4.Debug("パラメータ {0}={1}".Replace("{0}", "strInputSql").Replace("{1}", strInputSql))

        log4.Info("終了")
        log4.Debug("戻り値={0}".Replace("{0}", strInputSql.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]")))

        ' Order matters: "[" is replaced before "%" and "_", whose replacements introduce new "["
        ' characters that a later "[" step would escape again. Example: 50%_a' becomes
        ' 50[%][_]a''. A closing "]" is left as it is.
        Return strInputSql.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]")
    End Function

    '***********************************************************************
    '*  FUNCTION    CnvWideAlphaNumToNarrow
    '*  CONTENTS    委譲された文字列の中の全角英数字を半角に変換し、
    '*              大文字にした文字列を返す
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function CnvWideAlphaNumToNarrow(ByVal strIn As String) As String
        ' Converts full-width digits, letters, full stop and square brackets to half-width, then
        ' upper-cases the whole string.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strIn").Replace("{1}", strIn))

            ' Runs of full-width digits, lower-case letters and upper-case letters match as whole
            ' runs, and the full stop and brackets match one by one; each match is handed to
            ' toNarrow.
            Dim r As New System.Text.RegularExpressions.Regex("[０-９]+|[ａ-ｚ]+|[Ａ-Ｚ]+|．|［|］")
            Dim me2 As New System.Text.RegularExpressions.MatchEvaluator(AddressOf toNarrow)

            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", r.Replace(strIn, me2).ToUpper))
            ' ToUpper applies to the whole result, including characters the pattern did not touch:
            ' "ａｂ１２．x" becomes "AB12.X".
            Return r.Replace(strIn, me2).ToUpper

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' MatchEvaluator used by CnvWideAlphaNumToNarrow: returns the matched text converted to
    ''' half-width by StrConv with VbStrConv.Narrow.
    ''' </summary>
    Private Shared Function toNarrow(ByVal mevCnv As System.Text.RegularExpressions.Match) As String
        log4.Info("開始")

        log4.Info("終了")
        Return StrConv(mevCnv.ToString, VbStrConv.Narrow)
    End Function

    '2013/02/05 チェックデジットエラーならFalseを返す
    '***********************************************************************
    '*  FUNCTION    CheckCheckDigit
    '*  CONTENTS    CSVレコード末尾のチェックデジットを検証する
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function CheckCheckDigit(ByVal strCSV As String) As Boolean
        ' Validates a CSV record whose last field is a check digit equal to the sum of the
        ' character codes before the last comma, modulo 10000. Returns False instead of throwing
        ' on any error.
        Dim iTotal As Integer = 0 'チェックデジット計算用
        Dim iCnt As Integer
        Dim strItem As String = String.Empty
        Dim strCheckDigit As Integer = 0 'チェックデジット（データ部の最後の項目）
        Dim lngCheckDigitCalc As Integer = 0 'チェックデジット（計算）
        Dim bolRet As Boolean = False 'True:正常　False：異常

        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strCSV").Replace("{1}", strCSV))
            Dim CommaPos As Integer
            Dim CheckPos As Integer
            ' CheckPos is the length of the text after the last comma. Example "AB,131": the comma
            ' is at index 2 and the length is 6, so CheckPos = 3 and the last field is "131". With
            ' no comma, LastIndexOf gives -1 and the whole string is taken as the check field.
            CommaPos = strCSV.LastIndexOf(",")
            CheckPos = strCSV.Length - (CommaPos + 1)
            'マイクロ支局は3桁から4桁に変更
            Dim strCheckDigitTemp As String = Right(strCSV, CheckPos)

            '手数料納付書データの1レコードを文字列（1レコード）から1文字づつバイト数をカウントし、
            '足し合わせたものをチェックデジットとする。（符号は無視）（１レコード内のチェックデジットは無視）

            'IsNumeric判定（微調整）数字でない＝チェックデジットがない
            If IsNumeric(strCheckDigitTemp) = True Then
                ' The loop stops before the last comma, so the comma and the check field are not
                ' summed. For "AB,131" it covers positions 1 to 2, "A" (65) and "B" (66), total
                ' 131, which matches and returns True. With no comma the loop is empty, so the
                ' total is 0 and only a numeric string equal to 0, such as "0", passes.
                For iCnt = 1 To strCSV.Length - (CheckPos + 1)
                    'チェックデジット（データ部の最後の項目）を除いたデータを1文字づつ読込
                    strItem = Mid(strCSV, iCnt, 1)
                    ' Asc works through the system ANSI code page, so for non-ASCII characters the
                    ' value added depends on that code page.
                    iTotal = iTotal + Asc(strItem)
                Next

                '末尾の項目を除いたチェックデジット計算
                lngCheckDigitCalc = iTotal Mod 10000
                ' VB Mod keeps the sign of the dividend, so a negative total gives a negative
                ' remainder, which is shifted into 0–9999: -25 becomes 9975.
                If lngCheckDigitCalc < 0 Then
                    lngCheckDigitCalc = lngCheckDigitCalc + 10000
                End If

                'CSV末尾のチェックデジットと自分で計算した値を比較
                strCheckDigit = CInt(strCheckDigitTemp)
                ' The trailing field is compared as an integer, so leading zeros do not matter:
                ' "0131" also matches 131.
                If lngCheckDigitCalc = strCheckDigit Then
                    log4.Info("終了")
                    log4.Debug("戻り値={0}".Replace("{0}", "True"))
                    Return True
                End If

                log4.Info("終了")
                log4.Debug("戻り値={0}".Replace("{0}", "False"))
                Return False
            End If

            ' Reached when the last field is not numeric, meaning the record has no check digit;
            ' bolRet is still False.
            Return bolRet

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            log4.Debug("戻り値={0}".Replace("{0}", "False"))
            ' Any exception, such as a check field too large for CInt or a Nothing argument, is
            ' logged and reported as a failed check rather than rethrown.
            Return False
        End Try

    End Function
    '2013/04/11 依頼No.39対応 水増しゼロクリア 追加

    '***********************************************************************
    '*  Function    MakeTourokuNo
    '*  CONTENTS	登録番号の作成
    '***********************************************************************
    Public Shared Function MakeTourokuNo(ByVal strShikyoku As String, ByVal strBunrui As String, ByVal strKana As String, ByVal strBango As String) As String
        ' Builds a fixed-layout number from four parts: strShikyoku padded to 4 and made
        ' full-width, strBunrui padded to 3 and kept half-width, strKana padded to 1 and made
        ' full-width, and a five-character number part, joined by single half-width spaces.
        Dim strGo As String
        Try

            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strShikyoku").Replace("{1}", strShikyoku))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strBunrui").Replace("{1}", strBunrui))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strKana").Replace("{1}", strKana))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strBango").Replace("{1}", strBango))


            strGo = String.Empty

            '20140904 19.11.04 ST1109  番号全て０を設定するため要素１の場合分け追加  -- START
            If strBango.Length = 4 Then
                ' Four digits get a hyphen: "1234" becomes "12-34". An empty number becomes five
                ' spaces, the same width, so the layout stays aligned.
                strGo = strBango.Substring(0, 2) & "-" & strBango.Substring(2, 2)
            ElseIf strBango.Length = 0 Then
                '何もしない
                strGo = "     "
            Else
                ' Shorter numbers are left-padded to 4 and the padding spaces become "･", then
                ' split by a space instead of a hyphen: "7" becomes "･･･7" and then "･･ ･7". A
                ' longer number keeps only its first four characters: "12345" becomes "12 34".
                strGo = strBango.PadLeft(4).Replace(" ", "･")
                strGo = strGo.Substring(0, 2) & " " & strGo.Substring(2, 2)
            End If
            '20140904 19.11.04 ST1109  番号全て０を設定するため要素１の場合分け追加  -- END

            log4.Info("終了")

            log4.Debug("戻り値={0}".Replace("{0}", StrConv(strShikyoku.ToString.PadRight(4), VbStrConv.Wide) & " " &
                                                                strBunrui.ToString.PadRight(3) & " " &
                                                                 StrConv(strKana.ToString.PadRight(1), VbStrConv.Wide) & " " &
                                                                 strGo))

            Return StrConv(strShikyoku.ToString.PadRight(4), VbStrConv.Wide) & " " &
                                                                strBunrui.ToString.PadRight(3) & " " &
                                                                StrConv(strKana.ToString.PadRight(1), VbStrConv.Wide) & " " &
                                                                strGo

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Info("終了")
            Throw ex
        End Try
    End Function
#End Region

#Region "その他"

    '***********************************************************************
    '*  Function 
    '*  CONTENTS    職員IDから職員名称に変換
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function ChangeShokuinID(ByVal typDba As DBAccess, ByVal strShokuin_id As String) As String
        ' Returns the staff name for an id, or the id itself when there is no match.
        Dim strShokuin_name As String = String.Empty
        Dim lngHit As Long = 0

        Try

            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strShokuin_id").Replace("{1}", strShokuin_id))
            ' In VB, Nothing equals String.Empty, so a null id also returns an empty string
            ' without querying.
            If strShokuin_id = String.Empty Then
                log4.Debug("戻り値={0}".Replace("{0}", String.Empty))
                '2013/02/27 不具合No38対応
                Return String.Empty
            End If

            Dim typSyainList As New TblMShokuin
            typSyainList.Shokuin_id = strShokuin_id
            lngHit = typSyainList.SelectShokuin(typDba)
            ' SelectShokuin returns a hit count; with at least one hit the loaded Shokuin_name is
            ' returned.
            If lngHit >= 1 Then '該当コードあり
                strShokuin_name = typSyainList.Shokuin_name
                log4.Debug("戻り値={0}".Replace("{0}", strShokuin_name))
                Return strShokuin_name
            Else    '該当コードなし
                ' On no match the id is returned as the display text, so callers always get
                ' something to show for a non-empty id.
                strShokuin_name = strShokuin_id
                log4.Debug("戻り値={0}".Replace("{0}", strShokuin_name))
                Return strShokuin_name
            End If

        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Function

    '***********************************************************************
    '*  Function 
    '*  CONTENTS    マスタコードからテキストに変換
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function ChangeMCode(ByVal typDba As DBAccess, ByVal strGroup_id As String, ByVal strList_code As String, Optional ByVal lngGetSubFlag As Long = 0) As String
        ' Looks up a code-table entry by group and list code and returns one of its text fields,
        ' chosen by lngGetSubFlag: 0 for List_text, 1–3 for Sub_text1–Sub_text3.
        Dim strReturn As String = String.Empty

        Dim typMCode As TblMCode
        Try

            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strGroup_id").Replace("{1}", strGroup_id))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strList_code").Replace("{1}", strList_code))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "lngGetSubFlag").Replace("{1}", lngGetSubFlag.ToString))
            ' Assigning the function's return variable here is what a lngGetSubFlag outside 0–3
            ' returns (an empty string), because such a value falls through the Select without a
            ' Return.
            ChangeMCode = strReturn

            ' Either key empty, or Nothing, which VB compares equal to String.Empty, skips the
            ' query and returns empty.
            If strGroup_id = String.Empty Or strList_code = String.Empty Then
                log4.Debug("戻り値={0}".Replace("{0}", String.Empty))
                Return String.Empty
            End If

            typMCode = New TblMCode
            typMCode.Group_id = strGroup_id
            typMCode.List_code = strList_code
            ' The hit count from SelectItemList is discarded, unlike in GetHanteiLevel; the chosen
            ' property of typMCode is returned whatever the lookup found.
            Call typMCode.SelectItemList(typDba)

            Select Case lngGetSubFlag
                Case 0
                    strReturn = typMCode.List_text
                    log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                    Return strReturn
                Case 1
                    strReturn = typMCode.Sub_text1
                    log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                    Return strReturn
                Case 2
                    strReturn = typMCode.Sub_text2
                    log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                    Return strReturn
                Case 3
                    strReturn = typMCode.Sub_text3
                    log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                    Return strReturn
            End Select
            log4.Debug("戻り値={0}".Replace("{0}", ChangeMCode))
        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Function

    '***********************************************************************
    '*  Function 
    '*  CONTENTS    全角を半角カウントし、ターゲット内容を切り取る（設定文字数は半角）
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function GetLeftSJIS(ByVal strTarget As String, ByVal intLength As Integer, Optional ByVal strRep As String = "　") As String
        ' Cuts text to at most intLength Shift_JIS bytes, so full-width characters count as two.
        ' When the cut splits a two-byte character, it cuts one byte shorter and appends strRep, a
        ' full-width space by default.
        Const SJIS As String = "Shift_JIS"
        Dim eng As System.Text.Encoding = System.Text.Encoding.GetEncoding(SJIS)

        Dim byteArray() As Byte
        Dim strReturn As String = String.Empty
        Dim intSize As Integer = 0

        'サイズ取得
        intSize = eng.GetByteCount(strTarget)

        Try

            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strTarget").Replace("{1}", strTarget))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "intLength").Replace("{1}", intLength.ToString))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strRep").Replace("{1}", strRep))

            ' Empty text or a length below 1 returns the target unchanged. intSize is computed
            ' before the Try block, so an exception from GetByteCount is not logged here.
            If intSize < 1 Or intLength < 1 Then
                log4.Debug("戻り値={0}".Replace("{0}", strTarget))
                Return strTarget
            End If


            ' Text already shorter in bytes than intLength is returned as is: "ABC" (3 bytes) with
            ' intLength 5. Equal sizes go on to the cut, which then returns the whole text.
            If intSize < intLength Then
                log4.Debug("戻り値={0}".Replace("{0}", strTarget))
                Return strTarget
            End If

            byteArray = eng.GetBytes(strTarget)
            ' Decodes only the first intLength bytes: "ABCD" with intLength 2 gives "AB".
            strReturn = eng.GetString(byteArray, 0, intLength) 'intLength文字分取り出し

            If strReturn.EndsWith(Chr(0)) Or strReturn.EndsWith("・") Then
                '開始位置から、終了位置の文字列を取り出す。
                strReturn = eng.GetString(byteArray, 0, intLength - 1) & strRep
            End If
            log4.Debug("戻り値={0}".Replace("{0}", strReturn))
            Return strReturn

        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    '/////////////////////////////////////////////////////////////////
    '//　補助関数群  2010/08/06 追加 
    '//
    '/////////////////////////////////////////////////////////////////
    Public Shared Function IsString(ByVal strTarget As String) As String
        ' Maps Nothing and empty text to String.Empty and returns any other string unchanged.
        ' Nothing = "" is True in VB, so the first test covers both.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strTarget").Replace("{1}", strTarget))

            ' Or evaluates both operands; a null strTarget is already caught by the first
            ' comparison.
            If strTarget = Nothing Or IsDBNull(strTarget) Then
                log4.Debug("戻り値={0}".Replace("{0}", String.Empty))
                Return String.Empty
            End If

            log4.Debug("戻り値={0}".Replace("{0}", strTarget))
            Return strTarget

        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' Returns the Shift_JIS byte length, counting full-width characters as two: "Aあ" gives 3.
    ''' GetLeftSJIS measures text the same way.
    ''' </summary>
    Public Shared Function GetStringLength(ByVal strTarget As String) As Integer

        Try
            log4.Info("開始")
            '2013/02/18 運用変更仕様 Log4デバッグ用メソッド呼出を追加
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strTarget").Replace("{1}", strTarget))

            log4.Debug("戻り値={0}".Replace("{0}", System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(strTarget).ToString))
            ' The encoding is looked up twice, once for the log and once for the result; both
            ' calls return the same count.
            Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(strTarget)
        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Function

    ''' <summary>
    ''' True when the text, after removing hyphens and periods, is empty or consists of ASCII
    ''' letters and digits.
    ''' </summary>
    Public Shared Function CheckString(ByVal strCheckString As String) As Boolean
        Dim strTarget As String = String.Empty

        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strCheckString").Replace("{1}", strCheckString))

            strTarget = String.Empty
            If "".Equals(strCheckString) Then
                log4.Debug("戻り値={0}".Replace("{0}", "True"))
                Return True
            Else
                ' Hyphens and periods are both dropped: "1.2-A" becomes "12A", which passes.
                strTarget = strCheckString.Replace("-", "").Replace(".", "")
                ' Text made only of separators, such as "--" or "..", becomes empty here and
                ' returns True, whereas IsHankakuEiSu with bolHyphen returns False for "---".
                If "".Equals(strTarget) Then
                    log4.Debug("戻り値={0}".Replace("{0}", "True"))
                    Return True
                Else
                    If System.Text.RegularExpressions.Regex.IsMatch(strTarget, "^[0-9a-zA-Z]+$") = False Then
                        log4.Debug("戻り値={0}".Replace("{0}", "False"))
                        Return False
                    Else
                        log4.Debug("戻り値={0}".Replace("{0}", "True"))
                        Return True
                    End If
                End If
            End If

        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try

    End Function

#End Region

#End Region

    '2013/02/21 T_OKURIKOTEI_MESSAGE用機能追加 -Start-
    '***********************************************************************
    '*  Sub
    '*  CONTENTS    送付コメントコンボボックスを編集する
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Sub SetKoteiMongonComboBox(ByRef typDba As DBAccess, cmbTarget As ComboBox, Optional ByVal intShubetsu As Integer = -1)
        ' Fills a combo box with fixed messages from T_OKURIKOTEI_MESSAGE, optionally for one
        ' MESSAGE_KIND, with a blank entry first and selected.
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "intShubetsu").Replace("{1}", intShubetsu.ToString))

            Dim strSql As New System.Text.StringBuilder
            Dim dtb As DataTable

            strSql.Append("SELECT MESSAGE")
            strSql.Append("  FROM T_OKURIKOTEI_MESSAGE")

            '種別指定が設定されている場合
            If intShubetsu <> -1 Then
                ' intShubetsu is appended as integer text, so no quoting is needed. The default -1
                ' leaves out the WHERE clause and lists messages of every kind, grouped by
                ' MESSAGE_KIND and ordered by DISPLAY_NO within each kind.
                strSql.Append("  WHERE MESSAGE_KIND = ").Append(intShubetsu.ToString)
            End If

            strSql.Append("  ORDER BY MESSAGE_KIND, DISPLAY_NO")

            ' The table is fetched before the combo is cleared, so a failing query leaves the
            ' combo's existing contents in place.
            dtb = typDba.ExecRTbl(strSql.ToString)

            '一度、コンボボックスの中身とデータマップをクリアする
            cmbTarget.DataSource = Nothing
            cmbTarget.Items.Clear()

            'コンボボックスにブランクアイテム追加
            dtb.Rows.InsertAt(dtb.NewRow(), 0)

            ' Both members name the MESSAGE column, so the value and the displayed text are the
            ' same message. The blank row inserted at index 0 has a DBNull MESSAGE and shows as an
            ' empty item.
            cmbTarget.DisplayMember = "MESSAGE"
            cmbTarget.ValueMember = "MESSAGE"
            cmbTarget.DataSource = dtb
            ' Selecting index 0 picks the blank row, so the combo starts with no message chosen.
            ' The bare Throw statements in the handlers rethrow the original exception.
            cmbTarget.SelectedIndex = 0


        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Sub

    '2013/02/21 T_OKURIKOTEI_MESSAGE用機能追加 -END-

    '2013/03/19 ファンクションキー制御に関して追加修正 --Start--
    ''' <summary>
    ''' ファンクションキー定義一覧
    ''' </summary>
    Public Shared Property functionkeylist() As Dictionary(Of String, Dictionary(Of Keys, String))
        Get
            ' Exposes the shared map that execFunctionKey reads: the outer key is a form class
            ' name and the inner map goes from a Keys value to the Name of a control on that form.
            ' The getter returns the live dictionary, so entries can be added in place; the setter
            ' replaces the map for every form at once. The field starts as an empty dictionary, so
            ' lookups simply miss until it is filled.
            Return dicfunctionkeylist
        End Get
        Set(ByVal value As Dictionary(Of String, Dictionary(Of Keys, String)))
            dicfunctionkeylist = value
        End Set
    End Property

    ''' <summary>
    ''' Dispatches a key press: the form class name selects that form's map, the key selects a
    ''' control name, and the matching controls are clicked or toggled. Returns False when the form
    ''' or key is unmapped or no control has that name.
    ''' </summary>
    Public Shared Function execFunctionKey(ByVal targetForm As Form, ByVal keyCode As Keys, ByVal formClassName As String) As Boolean
        Dim returnBool As Boolean = False
        Try
            Dim strObjname As String
            Dim dicFunctionKeysPerClass As Dictionary(Of Keys, String)
            Dim execControls() As Control
            Dim eachCtrl As Control
            Dim strButton As Button
            Dim strCheckBox As CheckBox
            Dim retValue As Boolean

            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "targetForm").Replace("{1}", targetForm.ToString))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "keyCode").Replace("{1}", keyCode.ToString))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "formClassName").Replace("{1}", formClassName))

            dicFunctionKeysPerClass = Nothing
            ' formClassName is passed in rather than taken from targetForm, so it must match the
            ' key used when the map was filled.
            If Not dicfunctionkeylist.TryGetValue(formClassName, dicFunctionKeysPerClass) Then
                Return returnBool
            End If

            strObjname = Nothing
            ' Controls.Find with searchAllChildren True, on the next statement, looks for the
            ' mapped Name through the whole control tree, including controls inside panels and
            ' group boxes.
            If Not dicFunctionKeysPerClass.TryGetValue(keyCode, strObjname) Then
                Return returnBool
            End If

            '■■■2013/05/20 更新.ファンクションキー制御に関して軽微なバグ対応(機能追加No.26) ADD START ALL_1747, 1748, 1771,1772,1773,1774,1784
            execControls = targetForm.Controls.Find(strObjname, True)
            '■■■2013/05/20 更新.ファンクションキー制御に関して軽微なバグ対応(機能追加No.26) ADD END   ALL_1747, 1748, 1771,1772,1773,1774,1784       
            If execControls.Length <= 0 Then
                ' A mapped name with no matching control returns False, the same as an unmapped
                ' key.
                Return returnBool
            End If
            retValue = False
            ' Every control with the name is acted on, so two controls sharing a Name both
            ' respond. Buttons are clicked through PerformClick; other control types are skipped
            ' and do not set retValue.
            For Each eachCtrl In execControls
                If TypeOf eachCtrl Is Button Then
                    strButton = CType(eachCtrl, Button)
                    strButton.PerformClick()
                    retValue = True
                ElseIf TypeOf eachCtrl Is CheckBox Then
                    strCheckBox = CType(eachCtrl, CheckBox)
                    '非活性中・非表示中のチェックボックスはチェックを反転しない
                    If strCheckBox.Enabled = True AndAlso strCheckBox.Visible = True Then
                        strCheckBox.Checked = Not strCheckBox.Checked
                    End If
                    ' A check box counts as handled even when it is disabled or hidden and
                    ' therefore not toggled, so the caller still gets True.
                    retValue = True
                End If
            Next

            returnBool = retValue
            Return returnBool

        Catch ex As Exception
            ' Rethrown without the Fatal log that other methods write; the Finally block still
            ' logs the end and the return value.
            Throw ex
        Finally
            log4.Info("終了")
            ' returnBool is assigned only just before the success return, so the logged value is
            ' False for every early exit and for an exception.
            log4.Debug("戻り値={0}".Replace("{0}", returnBool.ToString))
        End Try

    End Function

    '2013/03/19 ファンクションキー制御に関して追加修正 --END--

    '2013/03/25 不具合No. 49対応 -Start-
    '***********************************************************************
    '*  Function
    '*  CONTENTS    
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function ChengeDakokuShadai(ByRef dba As DBAccess, ByVal strOrg As String, ByVal strKanji As String) As String
        ' Puts a prefix from code group C001 in front of strOrg when strKanji matches an entry;
        ' otherwise returns strOrg unchanged.
        Dim strReturn As String = strOrg

        Try
            Dim strSql As New System.Text.StringBuilder
            Dim strSha As String
            Dim strSonota As String

            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strOrg").Replace("{1}", strOrg))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strKanji").Replace("{1}", strKanji))

            ' An empty strKanji skips the query; Exit Try runs the Finally block and the method
            ' returns strOrg.
            If strKanji.Equals(String.Empty) Then
                log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                Exit Try
            End If

            strSql = New System.Text.StringBuilder

            With strSql
                .AppendLine("SELECT SUB_TEXT2")
                .AppendLine("FROM   M_CODE")
                .AppendLine("WHERE  GROUP_ID='C001'")
                ' strKanji is quoted and escaped by AddSQuot before being placed in the WHERE
                ' clause; SUB_TEXT1 is matched and SUB_TEXT2 is read.
                .AppendLine("AND    SUB_TEXT1=" & Utility.AddSQuot(strKanji))
            End With

            ' An empty result from ExecRTxt is treated as no match.
            strSha = dba.ExecRTxt(strSql.ToString)

            If strSha.Equals(String.Empty) Then
                log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                Exit Try
            End If

            ' The found value goes in front: SUB_TEXT2 "X" with strOrg "123" gives "X123".
            ' ChengeDakokuKatashiki appends instead.
            strSonota = strSha & strOrg
            log4.Debug("戻り値={0}".Replace("{0}", strSonota))
            strReturn = strSonota

        Catch dbex As DBException
            log4.Fatal("エクセプション", dbex)
            Throw dbex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
        Return strReturn
    End Function

    '***********************************************************************
    '*  Function
    '*  CONTENTS    
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function ChengeDakokuKatashiki(ByRef dba As DBAccess, ByVal strOrg As String, ByVal strKanji As String) As String
        ' Appends a suffix from code group C002, found by matching LIST_TEXT against strKanji, and
        ' returns strOrg unchanged when strKanji is empty or nothing matches.
        Dim strReturn As String = strOrg
        Dim bolJudge As Boolean
        Dim strSql As New System.Text.StringBuilder
        Dim strKata As String = String.Empty

        Try
            Dim strKatashiki As String

            strSql = New System.Text.StringBuilder
            bolJudge = False

            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strOrg").Replace("{1}", strOrg))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strKanji").Replace("{1}", strKanji))

            If strKanji.Equals(String.Empty) Then
                log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                strReturn = strOrg

                Exit Try
            End If

            '形式（３号 or 指定）
            With strSql
                .AppendLine("SELECT SUB_TEXT1")
                '2013/2/4 t_katashikiに変更 型式マスタへのアクセス削除

                .AppendLine("FROM   M_CODE")
                .AppendLine("WHERE  GROUP_ID='C002'")
                ' LIST_TEXT is matched and SUB_TEXT1 is read, the reverse of the column pair that
                ' getKatashikiKanji uses.
                .AppendLine("AND    LIST_TEXT=" & Utility.AddSQuot(strKanji))
            End With

            strKata = dba.ExecRTxt(strSql.ToString)

            If strKata.Equals(String.Empty) Then
                log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                log4.Info("終了")
                Exit Try
            End If

            ' The found value goes after strOrg: strOrg "123" with SUB_TEXT1 "Y" gives "123Y".
            strKatashiki = strOrg & strKata
            log4.Debug("戻り値={0}".Replace("{0}", strKatashiki))
            strReturn = strKatashiki

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
        Return strReturn
    End Function
    '2013/03/25 不具合No. 49対応 -END-

    '現時検用
    '***********************************************************************
    '*  Function
    '*  CONTENTS    
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function ChengeDakokuGendokiKatashiki(ByRef dba As DBAccess, ByVal strOrg As String, ByVal strKanji As String) As String
        ' Combines the two lookups: the C001 prefix is tried first and, only if it finds nothing,
        ' the C002 suffix; at most one of them is applied.
        Dim strReturn As String = strOrg
        Dim strChg As String

        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strOrg").Replace("{1}", strOrg))
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strKanji").Replace("{1}", strKanji))


            ' Success is detected by comparing with strOrg. ChengeDakokuShadai changes the text
            ' only by prepending a non-empty value, so any difference means a match and the C002
            ' lookup is skipped.
            strChg = ChengeDakokuShadai(dba, strOrg, strKanji)
            If strChg.Equals(strOrg) = False Then
                strReturn = strChg
                log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                log4.Info("終了")
                Exit Try
            End If

            ' The C002 result is returned as is, which is strOrg itself when that lookup also
            ' finds nothing or strKanji is empty.
            strChg = ChengeDakokuKatashiki(dba, strOrg, strKanji)
            strReturn = strChg
            log4.Debug("戻り値={0}".Replace("{0}", strReturn))
            log4.Info("終了")

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
        Return strReturn
    End Function


    '***********************************************************************
    '*  Function
    '*  CONTENTS    
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function getGendokiKatashikiKanji(ByRef dba As DBAccess, ByVal strOrg As String) As String
        ' Reverse of the ChengeDakokuShadai lookup within code group C001: finds the entry whose
        ' SUB_TEXT2 equals strOrg and returns its SUB_TEXT1.
        Dim strReturn As String = strOrg
        Dim strSql As New System.Text.StringBuilder
        Dim strKanji As String = String.Empty
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strOrg").Replace("{1}", strOrg))

            If strOrg.Equals(String.Empty) Then
                log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                strReturn = strOrg
                Exit Try
            End If

            strSql = New System.Text.StringBuilder

            '形式（３号 or 指定）
            With strSql
                .AppendLine("SELECT SUB_TEXT1 ")
                .AppendLine("FROM   M_CODE ")
                .AppendLine("WHERE  GROUP_ID='C001' ")
                ' strOrg is escaped and quoted by AddSQuot. An empty strOrg skips the query, and
                ' an empty result leaves strReturn as strOrg.
                .AppendLine("AND    SUB_TEXT2 =" & Utility.AddSQuot(strOrg))
            End With

            strKanji = dba.ExecRTxt(strSql.ToString)
            If strKanji.Equals(String.Empty) Then
                log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                log4.Info("終了")
                Exit Try
            End If
            log4.Debug("戻り値={0}".Replace("{0}", strReturn))
            ' The Debug line just above logs strReturn before this assignment, so it shows strOrg
            ' rather than the returned text.
            strReturn = strKanji

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
        Return strReturn
    End Function
    '***********************************************************************
    '*  Function
    '*  CONTENTS    
    '*  ARGUMENTS   
    '*  RETURNS     
    '***********************************************************************
    Public Shared Function getKatashikiKanji(ByRef dba As DBAccess, ByVal strOrg As String) As String
        ' Reverse of ChengeDakokuKatashiki within code group C002: finds the entry whose SUB_TEXT1
        ' equals strOrg and returns its LIST_TEXT.
        Dim strReturn As String = strOrg
        Dim strSql As New System.Text.StringBuilder
        Dim strKanji As String = String.Empty
        Try
            log4.Info("開始")
            log4.Debug("パラメータ {0}={1}".Replace("{0}", "strOrg").Replace("{1}", strOrg))

            If strOrg.Equals(String.Empty) Then
                log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                strReturn = strOrg
                Exit Try
            End If

            strSql = New System.Text.StringBuilder
            '形式（３号 or 指定）
            With strSql
                .AppendLine("SELECT LIST_TEXT ")
                .AppendLine("FROM   M_CODE ")
                .AppendLine("WHERE  GROUP_ID='C002' ")
                ' Matching SUB_TEXT1 here against the text ChengeDakokuKatashiki reads from
                ' SUB_TEXT1 lets a code found by that method be mapped back to its LIST_TEXT.
                .AppendLine("AND    SUB_TEXT1 =" & Utility.AddSQuot(strOrg))
            End With

            strKanji = dba.ExecRTxt(strSql.ToString)
            If strKanji.Equals(String.Empty) Then
                log4.Debug("戻り値={0}".Replace("{0}", strReturn))
                log4.Info("終了")
                Exit Try
            End If
            log4.Debug("戻り値={0}".Replace("{0}", strReturn))
            ' The returned text is the LIST_TEXT; when nothing matched, control left the Try
            ' earlier and strOrg is returned.
            strReturn = strKanji

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
        Return strReturn
    End Function

End Class
