' Loads a vehicle's inspection judgements and nonconformity records from the database and folds
' them into per-item result tables, which callers read through the read-only properties. A caller
' sets the office code, ShakenId, TsusanCount, OptionNo and PayCount properties, then calls
' infoShinsa, getFutekigoFullList or HasHoanFutekigo with a DBAccess. Each of these reloads the
' T_HOAN_SHINSA rows up to the count in ascending order and runs every cell through CompareResult
' or CompareResultKiki, so each cell of m_dtResultShisa ends up holding the state after the latest
' row. infoShinsa and getFutekigoFullList then query the nonconformity lists and append one row
' per failed or corrected instrument item through SetFutekigoListKiki or SetFutekigoFullListKiki,
' and getFutekigoFullList renders the lists as CRLF-separated text through makeDispLine. All calls
' read and overwrite the same field tables, so one instance holds only the results of its most
' recent call.
Option Explicit On

Imports System.Text
Imports log4net

''' <summary>
''' 履歴管理クラス
''' </summary>
''' <remarks>
''' </remarks>
Public Class HistoryManager
    ''' <summary>ログ</summary>
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    '不適合マスタ種別
    Private Const cstFUTEKIGO_MARU As String = "(10)"       '10:○
    ''' <summary>
    ''' Each constant is a parenthesized value list that SelectFutekigoList2 and SelectFutekigoList
    ''' place directly after LIST_HANTEI IN in their SQL, so it must stay a valid SQL list.
    ''' SelectFutekigoList also compares the passed string against these exact constants to pick the
    ''' mark it stores, so callers must pass one of the constants and not an equivalent list with
    ''' different spacing.
    ''' </summary>
    Private Const cstFUTEKIGO_BATSUMARU As String = "(12)"  '12:×→○
    Private Const cstFUTEKIGO_BATSU As String = "(20, 21, 22, 23, 24)"       '20:保安基準不適合(審査員による画面表示)

    Private m_strConnection As String = String.Empty                'コネクション
    ''' <summary>
    ''' The office code, ShakenId, OptionNo and PayCount fields are concatenated into the WHERE
    ''' clause of every query below, so all of them need their values before infoShinsa,
    ''' getFutekigoFullList or HasHoanFutekigo is called. The office code is wrapped by
    ''' Utility.AddSQuot, and the numbers are written as plain digits.
    ''' </summary>
    Private m_strJimushoCode As String = String.Empty               '事務所コード
    Private m_lngShakenId As Long = 0                               '車検証ID
    ''' <summary>
    ''' Upper bound for the judgement rows that are folded into the final result, and an exact match
    ''' for the nonconformity and measurement queries. getFutekigoFullList and HasHoanFutekigo first
    ''' let SelectTsusanCount overwrite it from T_SHAKEN, while infoShinsa uses the value exactly as
    ''' set through the property.
    ''' </summary>
    Private m_lngTsusanCount As Long = 0                            '通算回数
    Private m_lngOptionNo As Long = 0                               '履歴オプション№
    Private m_lngPayCount As Long = 0                               '受入回数

    ''' <summary>
    ''' One row with one string column per judged item. Every call clears it and rebuilds it, so
    ''' after a call each cell holds the mark from the last compare call for that item, or stays
    ''' DBNull when every judgement row had a null code there.
    ''' </summary>
    Private m_dtResultShisa As New DataTable                        '最終判定(査定)
    ''' <summary>
    ''' Same columns as m_dtResultShisa, but holds the display mark, the second output of the
    ''' compare routines. It is replaced by a fresh copy of the reset result table on each call, so
    ''' it too starts every call from a single empty row.
    ''' </summary>
    Private m_dtDispJudge As New DataTable                          '表示用判定結果テーブル
    ''' <summary>
    ''' The six measurement tables start as empty tables without columns and are replaced wholesale
    ''' by the SelectShinsa queries. SetFutekigoListKiki reads SHOKUIN_ID from their first row and,
    ''' for the DS/PM table, also OP_TYPE.
    ''' </summary>
    Private m_dtShinsaA As New DataTable                            'サイドスリップ(審査)
    Private m_dtShinsaB As New DataTable                            'ブレーキ(審査)
    Private m_dtShinsaS As New DataTable                            'スピードメーター(審査)
    Private m_dtShinsaH As New DataTable                            'ヘッドライト(審査)
    Private m_dtShinsaX As New DataTable                            '排ガス(審査)
    Private m_dtShinsaPMDS As New DataTable                         '排出ガス(DS/PM)(審査)
    ''' <summary>
    ''' The three nonconformity tables are replaced by SelectFutekigoList2 results, whose columns
    ''' are LIST_TEXT, FUTEKIGO_TEXT, JUDGE_POSITION, SHOKUIN_NAME, LIST_HANTEI and FUTEKIGO_CODE in
    ''' that order. The SetFutekigoList routines then append rows to the Batsu and BatsuMaru tables
    ''' by position in that same order. m_dtFutekigoMaru is loaded only by getFutekigoFullList.
    ''' </summary>
    Private m_dtFutekigoBatsu As New DataTable                      '不適合内容
    Private m_dtFutekigoBatsuMaru As New DataTable                  '不適合内容
    Private m_dtFutekigoMaru As New DataTable                       '不適合内容
    ''' <summary>
    ''' One row of staff IDs per instrument item. Only infoShinsa fills it, taking the values of the
    ''' last judgement row. SetFutekigoListKiki falls back to it when the matching measurement table
    ''' has no rows.
    ''' </summary>
    Private m_dtResultShokuin As New DataTable                      '最終判定(担当者)

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub New()
        ' Builds the column layouts of the two tables that are filled cell by cell; every other
        ' table gets its columns from a query result. Both creator methods also add the single row
        ' that later code reaches through Rows(0), so they must run before any fold.
        log4.Info("開始")

        CreateShinsaDT(m_dtResultShisa)
        CreateShokuinDT(m_dtResultShokuin)

        log4.Info("終了")
    End Sub

    ''' <summary>
    ''' コネクションのプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public WriteOnly Property Connection() As String
        Set(ByVal value As String)
            m_strConnection = value
        End Set
    End Property

    ''' <summary>
    ''' 事務所コードのプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public WriteOnly Property JimushoCode() As String
        Set(ByVal value As String)
            m_strJimushoCode = value
        End Set
    End Property

    ''' <summary>
    ''' 車両検索IDのプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public WriteOnly Property ShakenId() As Long
        Set(ByVal value As Long)
            m_lngShakenId = value
        End Set
    End Property

    ''' <summary>
    ''' 通算回数のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public WriteOnly Property TsusanCount() As Long
        Set(ByVal value As Long)
            ' Setting this alone is enough for infoShinsa. getFutekigoFullList and HasHoanFutekigo
            ' may replace the value with the one stored in T_SHAKEN for the current OptionNo, and
            ' the replaced value stays in the field for later calls.
            m_lngTsusanCount = value
        End Set
    End Property

    ''' <summary>
    ''' 履歴オプション№のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public WriteOnly Property OptionNo() As Long
        Set(ByVal value As Long)
            m_lngOptionNo = value
        End Set
    End Property

    ''' <summary>
    ''' 受入回数のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public WriteOnly Property PayCount() As Long
        Set(ByVal value As Long)
            m_lngPayCount = value
        End Set
    End Property

    ''' <summary>
    ''' 最終判定(査定)のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public ReadOnly Property ResultShisa() As DataTable
        Get
            ' Returns the field itself, which is never reassigned. A reference taken once
            ' therefore reflects every later call, and changes a caller makes to the table are
            ' seen by the next fold.
            Return m_dtResultShisa
        End Get
    End Property

    ''' <summary>
    ''' 表示用判定結果テーブルのプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public ReadOnly Property DispJudge() As DataTable
        Get
            ' Unlike ResultShisa, this field is reassigned to a new copy on each call, so a
            ' reference read before a call keeps pointing at the older table.
            Return m_dtDispJudge
        End Get
    End Property

    ''' <summary>
    ''' サイドスリップ(審査)のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public ReadOnly Property ShinsaA() As DataTable
        Get
            Return m_dtShinsaA
        End Get
    End Property

    ''' <summary>
    ''' ブレーキ(審査)のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public ReadOnly Property ShinsaB() As DataTable
        Get
            Return m_dtShinsaB
        End Get
    End Property

    ''' <summary>
    ''' スピードメーター(審査)のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public ReadOnly Property ShinsaS() As DataTable
        Get
            Return m_dtShinsaS
        End Get
    End Property

    ''' <summary>
    ''' ヘッドライト(審査)のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public ReadOnly Property ShinsaH() As DataTable
        Get
            Return m_dtShinsaH
        End Get
    End Property

    ''' <summary>
    ''' 排ガス(審査)のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public ReadOnly Property ShinsaX() As DataTable
        Get
            Return m_dtShinsaX
        End Get
    End Property

    ''' <summary>
    ''' 排出ガス(DS/PM)(審査)のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public ReadOnly Property ShinsaPMDS() As DataTable
        Get
            Return m_dtShinsaPMDS
        End Get
    End Property

    ''' <summary>
    ''' 不適合内容のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public ReadOnly Property FutekigoBatsu() As DataTable
        Get
            ' Replaced by a new query result in infoShinsa and getFutekigoFullList, and then
            ' extended with the appended instrument rows whose LIST_HANTEI is "×".
            Return m_dtFutekigoBatsu
        End Get
    End Property

    Public ReadOnly Property FutekigoBatsuMaru() As DataTable
        Get
            ' Same as FutekigoBatsu, but for records whose mark is "×→○", including the appended
            ' instrument rows with that mark.
            Return m_dtFutekigoBatsuMaru
        End Get
    End Property

    ''' <summary>
    ''' 不適合内容のプロパティ
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public ReadOnly Property FutekigoMaru() As DataTable
        Get
            ' Loaded only by getFutekigoFullList; after infoShinsa alone it still holds the table
            ' from an earlier call, or an empty table.
            Return m_dtFutekigoMaru
        End Get
    End Property

    ''' <summary>
    ''' 該当車両の検査結果判定を返す
    ''' </summary>
    ''' <param name="typDBA">DBアクセス</param>
    ''' <returns>0:正常 -1:異常系</returns>
    ''' <remarks>
    ''' </remarks>
    Public Function infoShinsa(ByRef typDBA As DBAccess) As Long
        'DB定義
        Dim dtJudge As New DataTable

        ' Loads the judgement rows, folds them into the result and display tables and copies the
        ' staff IDs. It then reloads the failure lists and measurement tables and appends the
        ' instrument failures. Any exception in these steps is logged and turned into NG, so the
        ' caller sees only the result code. Tables that were already reloaded before a failure
        ' keep their new contents.
        Try
            log4.Info("開始")

            '検索結果判定を取得する
            dtJudge = SelectJudgeShinsa(typDBA)

            ' With no judgement row, the method returns before touching any field table, so the
            ' properties still hold the results of the previous call.
            If dtJudge.Rows.Count < 1 Then
                'データが取得できない場合は終了
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                Return CommonConst.Result.NG
            End If

            '判定結果を初期化
            m_dtResultShisa.Rows.Clear()
            ' Resetting to one empty row makes the first judgement row of every call compare
            ' against an empty previous mark, which each compare routine handles in its Case Else
            ' branch of the previous-mark switch.
            m_dtResultShisa.Rows.Add()
            ' The display table is copied after the reset, so both tables share column names and
            ' start from the same empty row without separate layout code.
            m_dtDispJudge = m_dtResultShisa.Copy

            '空行を設定するためのValue
            Dim strName As String = String.Empty            '親のColumn名
            Dim lastResult As String = String.Empty            '最終検査
            Dim nextResult As String = String.Empty            '次回検査
            Dim nextValue As String = String.Empty       'カラムに設定する値
            Dim nextFutekigo As String = String.Empty

            ' Rows arrive sorted by TSUSAN_COUNT, so each column is folded from the oldest row to
            ' the newest. Example for RESULT_DOITSU: row 1 holds "20" and the previous mark is
            ' empty, so CompareResult gives "×"; row 2 holds "10" and the previous mark is "×",
            ' giving "×→○" in both tables. A row with a null code for a column leaves that column
            ' unchanged.
            For Each drJudge As DataRow In dtJudge.Rows
                For Each drColumn As DataColumn In dtJudge.Columns
                    'カラム名設定
                    strName = drColumn.ColumnName

                    '次回検査を取得
                    nextResult = drJudge.Item(strName).ToString

                    Select Case drColumn.ColumnName.ToString
                        ' The count column is only the sort key and has no cell in the result
                        ' table. It must be caught here, before the Case Else lookup, which would
                        ' throw on the missing column.
                        Case "TSUSAN_COUNT"

                        Case "SYOKUIN_ID_A"
                            ' Staff IDs are copied from every row without a null check. After the
                            ' loop, each one holds the value of the last row, and a null there
                            ' becomes an empty string through ToString.
                            m_dtResultShokuin.Rows(0)("SYOKUIN_ID_A") = nextResult

                        Case "SYOKUIN_ID_B"
                            m_dtResultShokuin.Rows(0)("SYOKUIN_ID_B") = nextResult

                        Case "SYOKUIN_ID_S"
                            m_dtResultShokuin.Rows(0)("SYOKUIN_ID_S") = nextResult

                        Case "SYOKUIN_ID_H"
                            m_dtResultShokuin.Rows(0)("SYOKUIN_ID_H") = nextResult

                        Case "SYOKUIN_ID_DSPM"
                            m_dtResultShokuin.Rows(0)("SYOKUIN_ID_DSPM") = nextResult

                        Case "SYOKUIN_ID_X"
                            m_dtResultShokuin.Rows(0)("SYOKUIN_ID_X") = nextResult

                        ' Every remaining judgement column must exist in m_dtResultShisa under the
                        ' same name. A column added to the SELECT without a matching column in
                        ' CreateShinsaDT makes this lookup throw, and the call returns NG.
                        Case Else
                            '前回検査を取得
                            lastResult = m_dtResultShisa.Rows(0).Item(strName).ToString

                            '次回検査結果がNULLの場合は判定結果を設定しない
                            If Not Utility.IsNull(nextResult) Then
                                Select Case drColumn.ColumnName.ToString
                                    ' The six instrument items use CompareResultKiki, which shows
                                    ' "○" for a pass in the display table, while the visual items
                                    ' use CompareResult, which shows "―" for a pass. For any given
                                    ' input pair, both routines write the same mark into the
                                    ' result table.
                                    Case "RESULT_A", "RESULT_B", "RESULT_S", "RESULT_H", "RESULT_DSPM", "RESULT_X"
                                        CompareResultKiki(lastResult, nextResult, nextValue, nextFutekigo)
                                    Case Else
                                        '判定結果を取得
                                        CompareResult(lastResult, nextResult, nextValue, nextFutekigo)
                                End Select

                                '判定結果テーブルに設定する
                                m_dtResultShisa.Rows(0).Item(strName) = nextValue
                                '画面表示用にも設定する
                                m_dtDispJudge.Rows(0).Item(strName) = nextFutekigo
                            End If
                    End Select
                Next
            Next

            'キャッシュ対策
            m_dtFutekigoBatsuMaru = SelectFutekigoList2(typDBA, cstFUTEKIGO_BATSUMARU)
            ' The failure lists must be reloaded before SetFutekigoListKiki, which appends
            ' instrument rows to these same tables. Loading them afterwards would drop the
            ' appended rows, and not reloading them would let rows from an earlier call
            ' accumulate.
            m_dtFutekigoBatsu = SelectFutekigoList2(typDBA, cstFUTEKIGO_BATSU)
            '各不適合結果詳細情報の取得
            m_dtShinsaA = SelectShinsaA(typDBA)
            ' The measurement tables must also be in place before SetFutekigoListKiki, which reads
            ' the staff ID and the DS/PM OP_TYPE from their first rows.
            m_dtShinsaB = SelectShinsaB(typDBA)
            m_dtShinsaS = SelectShinsaS(typDBA)
            m_dtShinsaH = SelectShinsaH(typDBA)
            m_dtShinsaX = SelectShinsaX(typDBA)
            m_dtShinsaPMDS = SelectShinsaDSPM(typDBA)

            '不適合内容「部位＋具体的な不適合事象」設定
            SetFutekigoListKiki(typDBA)

            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
            ' SetFutekigoListKiki reports its own exceptions through a return code that is not
            ' checked here, so this method returns OK even when only that step failed.
            Return CommonConst.Result.OK
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
            Return CommonConst.Result.NG
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' Builds the text for the full nonconformity list. It first fixes TsusanCount from T_SHAKEN
    ''' and folds the judgement rows as infoShinsa does. It then reloads all three failure lists and
    ''' the DS/PM measurement, appends the instrument rows, and renders every list row whose
    ''' JUDGE_POSITION is 22 to 32 as one line. It returns an empty string for a missing T_SHAKEN
    ''' row, for no judgement rows and for any exception, and an empty result does not tell these
    ''' cases apart.
    ''' </summary>
    Public Function getFutekigoFullList(ByRef typDba As DBAccess) As String
        'DB定義
        Dim dtJudge As New DataTable

        Dim lngCheckJudge As Long
        Dim strLastResult As String
        Dim strNextResult As String
        Dim strNextValue As String
        Dim strNextFutekigo As String
        Dim strName As String
        Dim rtnTxt As String
        Dim drShinsa As DataRow
        Dim drMaru As DataRow
        Dim drFutekigoMaru As DataRow
        Dim i As Integer

        Try
            log4.Info("開始")

            '通算回数を取得する
            If SelectTsusanCount(typDba) = -1 Then
                ' SelectTsusanCount returns -1 only when T_SHAKEN has no row for the office and
                ' ShakenId; in that case no field table has been changed yet.
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                Return String.Empty
            End If

            '検索結果判定を取得する
            dtJudge = SelectJudgeShinsa(typDba)
            If dtJudge.Rows.Count < 1 Then
                'データが取得できない場合は終了
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                Return String.Empty
            End If

            '判定結果を初期化
            m_dtResultShisa.Rows.Clear()
            m_dtResultShisa.Rows.Add()
            m_dtDispJudge = m_dtResultShisa.Copy

            '空行を設定するためのValue
            strName = String.Empty              'カラム名
            strLastResult = String.Empty        '最終検査
            strNextResult = String.Empty        '次回検査
            strNextValue = String.Empty         'カラムに設定する値
            strNextFutekigo = String.Empty

            ' Same fold as in infoShinsa, except that the staff ID columns are skipped, so
            ' m_dtResultShokuin keeps whatever infoShinsa last stored. SetFutekigoFullListKiki
            ' performs no staff lookup and never reads it.
            For Each drJudge As DataRow In dtJudge.Rows
                For Each dcJudge As DataColumn In dtJudge.Columns
                    Select Case dcJudge.ColumnName.ToString

                        '通算回数
                        Case "TSUSAN_COUNT"
                        Case "SYOKUIN_ID_A"

                        Case "SYOKUIN_ID_B"

                        Case "SYOKUIN_ID_S"

                        Case "SYOKUIN_ID_H"

                        Case "SYOKUIN_ID_DSPM"

                        Case "SYOKUIN_ID_X"

                        Case Else

                            strName = dcJudge.ColumnName
                            '次回検査を取得
                            strNextResult = drJudge.Item(strName).ToString
                            '前回検査を取得
                            strLastResult = m_dtResultShisa.Rows(0).Item(strName).ToString

                            If Not Utility.IsNull(strNextResult) Then

                                Select Case dcJudge.ColumnName.ToString
                                    Case "RESULT_A", "RESULT_B", "RESULT_S", "RESULT_H", "RESULT_DSPM", "RESULT_X"
                                        CompareResultKiki(strLastResult, strNextResult, strNextValue, strNextFutekigo)
                                    Case Else
                                        CompareResult(strLastResult, strNextResult, strNextValue, strNextFutekigo)
                                End Select

                                m_dtResultShisa.Rows(0).Item(strName) = strNextValue
                                m_dtDispJudge.Rows(0).Item(strName) = strNextFutekigo
                            End If
                    End Select
                Next
            Next

            '不適合内容「部位＋具体的な不適合事象」設定
            m_dtFutekigoBatsuMaru = SelectFutekigoList2(typDba, cstFUTEKIGO_BATSUMARU)
            m_dtFutekigoBatsu = SelectFutekigoList2(typDba, cstFUTEKIGO_BATSU)
            ' All three lists are loaded here, including the "○" list that infoShinsa skips,
            ' because the text below prints passed entries as well. Only the DS/PM measurement is
            ' reloaded afterwards, since SetFutekigoFullListKiki reads no other measurement table
            ' and needs only OP_TYPE to choose the emission label.
            m_dtFutekigoMaru = SelectFutekigoList2(typDba, cstFUTEKIGO_MARU)

            '担当者:排出ガス(DS/PM)審査結果情報の取得
            m_dtShinsaPMDS = SelectShinsaDSPM(typDba)

            '不適合内容[全一覧]「部位＋具体的な不適合事象」設定
            SetFutekigoFullListKiki(typDba)

            rtnTxt = String.Empty
            lngCheckJudge = 0

            '部位ごとの表示を行う

            For i = 0 To 10

                ' Positions 22 through 32 are visited in order (i from 0 to 10). Within a
                ' position, the "×" rows come first, then "×→○", then "○". The instrument rows
                ' appended by SetFutekigoFullListKiki carry their codes 27 to 32 in
                ' JUDGE_POSITION, so they print under those positions. A row whose position is
                ' outside 22 to 32 never appears in the text.
                For Each drShinsa In m_dtFutekigoBatsu.Select("JUDGE_POSITION = " & (22 + i))
                    ' Each line ends with CR LF. For example, an appended brake failure prints as
                    ' the "×" mark, its padding and ブレーキ-不適合, under position 29.
                    rtnTxt = rtnTxt & makeDispLine(drShinsa) & Chr(13) & Chr(10)
                Next

                For Each drMaru In m_dtFutekigoBatsuMaru.Select("JUDGE_POSITION = " & (22 + i))
                    rtnTxt = rtnTxt & makeDispLine(drMaru) & Chr(13) & Chr(10)
                Next

                For Each drFutekigoMaru In m_dtFutekigoMaru.Select("JUDGE_POSITION = " & (22 + i))
                    rtnTxt = rtnTxt & makeDispLine(drFutekigoMaru) & Chr(13) & Chr(10)
                Next
            Next

            log4.Debug(Replace("戻り値={0}", "{0}", rtnTxt))
            ' The text keeps its trailing CR LF. When no position has any row, the result is an
            ' empty string, the same as in the error cases.
            Return rtnTxt
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
            Return String.Empty
        Finally
            log4.Info("終了")
        End Try
    End Function

    '========================================================
    '関 数 名：HasHoanFutekigo
    '機能概要：検査結果判定の不適合有無をチェックする
    '引    数：typDba                 - IN:DBアクセス
    '戻 り 値：Boolean               - True:不適合有 - False:不適合無
    '備    考：
    '========================================================
    Public Function HasHoanFutekigo(ByRef typDba As DBAccess) As Boolean
        'DB定義
        Dim dtJudge As New DataTable

        Dim strLastResult As String
        Dim strNextResult As String
        Dim strNextValue As String
        Dim strNextFutekigo As String
        Dim strName As String
        Dim i As Integer
        ' Assigning False to the function name first means that falling out of the Try without
        ' finding a match returns False.
        HasHoanFutekigo = False

        ' Answers whether any judged item ends as failed or as failed-then-corrected. It refreshes
        ' TsusanCount, folds the judgement rows exactly as getFutekigoFullList does, and then
        ' scans the display table. No failure list or measurement table is touched. A missing
        ' T_SHAKEN row, no judgement rows and any exception all give False.
        Try
            log4.Info("開始")

            '通算回数を取得する
            If SelectTsusanCount(typDba) = -1 Then
                log4.Debug(Replace("戻り値={0}", "{0}", "False"))
                Return False
            End If

            '検索結果判定を取得する
            dtJudge = SelectJudgeShinsa(typDba)
            If dtJudge.Rows.Count < 1 Then
                log4.Debug(Replace("戻り値={0}", "{0}", "False"))
                Return False
            End If

            '判定結果を初期化
            m_dtResultShisa.Rows.Clear()
            m_dtResultShisa.Rows.Add()
            m_dtDispJudge = m_dtResultShisa.Copy

            '空行を設定するためのValue
            strName = String.Empty              'カラム名
            strLastResult = String.Empty        '最終検査
            strNextResult = String.Empty        '次回検査
            strNextValue = String.Empty         'カラムに設定する値
            strNextFutekigo = String.Empty

            For Each drJudge As DataRow In dtJudge.Rows
                For Each dcJudge As DataColumn In dtJudge.Columns
                    Select Case dcJudge.ColumnName.ToString

                        '通算回数
                        Case "TSUSAN_COUNT"
                        Case "SYOKUIN_ID_A"

                        Case "SYOKUIN_ID_B"

                        Case "SYOKUIN_ID_S"

                        Case "SYOKUIN_ID_H"

                        Case "SYOKUIN_ID_DSPM"

                        Case "SYOKUIN_ID_X"

                        Case Else

                            strName = dcJudge.ColumnName
                            '次回検査を取得
                            strNextResult = drJudge.Item(strName).ToString
                            '前回検査を取得
                            strLastResult = m_dtResultShisa.Rows(0).Item(strName).ToString

                            If Not Utility.IsNull(strNextResult) Then

                                Select Case dcJudge.ColumnName.ToString
                                    Case "RESULT_A", "RESULT_B", "RESULT_S", "RESULT_H", "RESULT_DSPM", "RESULT_X"
                                        CompareResultKiki(strLastResult, strNextResult, strNextValue, strNextFutekigo)
                                    Case Else
                                        CompareResult(strLastResult, strNextResult, strNextValue, strNextFutekigo)
                                End Select

                                m_dtResultShisa.Rows(0).Item(strName) = strNextValue
                                m_dtDispJudge.Rows(0).Item(strName) = strNextFutekigo
                            End If
                    End Select
                Next
            Next

            ' 判定結果に不適合があればループを抜ける
            For i = 0 To m_dtDispJudge.Columns.Count - 1
                ' Checking the display table is enough, because in both compare routines the
                ' display mark equals the result mark whenever the result is "×" or "×→○". Every
                ' column is scanned, the visual items as well as the instruments. Cells never
                ' written hold DBNull, which equals neither string.
                If m_dtDispJudge.Rows(0)(i).Equals("×→○") Then
                    log4.Debug(Replace("戻り値={0}", "{0}", "True"))
                    Return True
                Else
                    If m_dtDispJudge.Rows(0)(i).Equals("×") Then
                        log4.Debug(Replace("戻り値={0}", "{0}", "True"))
                        Return True
                    End If
                End If
            Next

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Debug(Replace("戻り値={0}", "{0}", "False"))
            Return False
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' 最終判定、[全一覧]タブ用判定結果テーブル作成
    ''' </summary>
    ''' <param name="dt">データテーブル</param>
    ''' <remarks>
    ''' </remarks>
    Private Sub CreateShinsaDT(ByRef dt As DataTable)
        ' Clear removes only rows, so the columns are added after it. Columns.Add throws on a name
        ' that already exists, so a second call on the same table ends in the Catch, which only
        ' logs.
        Try
            log4.Info("開始")

            '初期化
            dt.Clear()

            With dt.Columns
                .Add("RESULT_A", GetType(String))
                .Add("RESULT_B", GetType(String))
                .Add("RESULT_S", GetType(String))
                .Add("RESULT_H", GetType(String))
                .Add("RESULT_DSPM", GetType(String))
                .Add("RESULT_X", GetType(String))
                ' These names must match the RESULT_ columns of SelectJudgeShinsa one for one,
                ' because the fold writes each judgement column into the cell of the same name.
                ' SetFutekigoListKiki also keys its labels on the six instrument names.
                .Add("RESULT_DOITSU", GetType(String))
                .Add("RESULT_GAIKAN1", GetType(String))
                .Add("RESULT_GAIKAN2", GetType(String))
                .Add("RESULT_GAIKAN3", GetType(String))
                .Add("RESULT_SHITA", GetType(String))
            End With

            ' This single row is what Rows(0) refers to everywhere. The fold methods clear it and
            ' add it again on each call.
            dt.Rows.Add()

            log4.Info("終了")
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
        End Try
    End Sub


    ''' <summary>
    ''' Same pattern for the staff ID table: six columns named like the SYOKUIN_ID_ columns of the
    ''' judgement query, plus one row that infoShinsa fills by name.
    ''' </summary>
    Private Sub CreateShokuinDT(ByRef dt As DataTable)
        Try
            log4.Info("開始")

            '初期化
            dt.Clear()

            With dt.Columns
                .Add("SYOKUIN_ID_A", GetType(String))
                .Add("SYOKUIN_ID_B", GetType(String))
                .Add("SYOKUIN_ID_S", GetType(String))
                .Add("SYOKUIN_ID_H", GetType(String))
                .Add("SYOKUIN_ID_DSPM", GetType(String))
                .Add("SYOKUIN_ID_X", GetType(String))
            End With

            dt.Rows.Add()

            log4.Info("終了")
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
        End Try
    End Sub

    ''' <summary>
    ''' 前回と次回検査の判定結果を比較する
    ''' </summary>
    ''' <param name="strLastResult">前回検査結果</param>
    ''' <param name="strNextResult">次回検査結果</param>
    ''' <param name="strRtnResult">判定結果[OUT]</param>
    ''' <param name="strRtnFutekigo">不適合[OUT]</param>
    ''' <remarks>
    ''' <list type="bullet">
    ''' <item>判定結果に設定されている値にて全一覧タブ用の判定とする。</item>
    ''' </list>
    ''' </remarks>
    Private Sub CompareResult(ByVal strLastResult As String, _
                              ByVal strNextResult As String, _
                              ByRef strRtnResult As String, _
                              ByRef strRtnFutekigo As String)
        ' Maps the previous folded mark and the next raw code to a new result mark and a display
        ' mark. The next code decides the group. The previous mark matters only for codes 10, 11,
        ' 13 and 14, where a prior "×" or "×→○" becomes "×→○", and for codes 30, 31, 32, 34 and 40
        ' to 43, where a prior "○", "×→○" or "×" is kept. Codes 12 and 20 to 24 ignore the
        ' previous mark.
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strLastResult"), "{1}", strLastResult))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strNextResult"), "{1}", strNextResult))

            Select Case strNextResult
                ' Example: previous "×" with next "11" gives "×→○" in both outputs; previous "―",
                ' "未" or empty gives result "○" with display "―".
                Case "10", "11", "13", "14"
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "○"
                            strRtnFutekigo = "―"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "―"
                            strRtnResult = "○"
                            strRtnFutekigo = "―"
                        Case "未"
                            strRtnResult = "○"
                            strRtnFutekigo = "―"
                        Case Else
                            strRtnResult = "○"
                            strRtnFutekigo = "―"
                    End Select

                ' Code 12 yields "×→○" in both outputs whatever came before.
                Case "12"
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "―"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "未"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case Else
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                    End Select

                ' Codes 20 to 24 yield "×" in both outputs, overriding an earlier pass or
                ' correction.
                Case "20", "21", "22", "23", "24"

                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "×→○"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "×"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "―"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "未"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case Else
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                    End Select

                ' Code 30 keeps a decided mark: "○" stays "○" with display "―", and "×→○" and "×"
                ' stay as they are. Anything else, including "未" and empty, becomes "―".
                Case "30"
                    'ハイフン
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "○"
                            strRtnFutekigo = "―"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "―"
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                        Case "未"
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                        Case Else
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                    End Select

                ' Codes 31, 32 and 34 follow exactly the same table as code 30.
                Case "31", "32", "34"
                    'ハイフン
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "○"
                            strRtnFutekigo = "―"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "―"
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                        Case "未"
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                        Case Else
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                    End Select

                ' Code 40 also keeps a decided mark, but an undecided previous value ("―", "未" or
                ' empty) becomes "未" in the result while the display shows "―". Example: rows "30"
                ' then "40" give "―" and then "未".
                Case "40"
                    'blank
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "○"
                            strRtnFutekigo = "―"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "―"
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                        Case "未"
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                        Case Else
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                    End Select

                ' Codes 41, 42 and 43 use the same table as code 40.
                Case "41", "42", "43"
                    'ハイフンではない場合
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "○"
                            strRtnFutekigo = "―"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "―"
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                        Case "未"
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                        Case Else
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                    End Select

                Case Else

            End Select

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            ' The Finally logs the outputs even when the method rethrows, so the log shows the
            ' values held at that point.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strRtnResult"), "{1}", strRtnResult))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strRtnFutekigo"), "{1}", strRtnFutekigo))
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' Same decision table as CompareResult with the same result marks. Only the display mark
    ''' differs: wherever the result is "○", it shows "○" instead of "―", so a passed instrument
    ''' item carries "○" in the display table.
    ''' </summary>
    Private Sub CompareResultKiki(ByVal strLastResult As String, _
                                      ByVal strNextResult As String, _
                                      ByRef strRtnResult As String, _
                                      ByRef strRtnFutekigo As String)
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strLastResult"), "{1}", strLastResult))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strNextResult"), "{1}", strNextResult))

            Select Case strNextResult
                Case "10", "11", "13", "14"
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "○"
                            strRtnFutekigo = "○"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "―"
                            strRtnResult = "○"
                            strRtnFutekigo = "○"
                        Case "未"
                            strRtnResult = "○"
                            strRtnFutekigo = "○"
                        Case Else
                            strRtnResult = "○"
                            strRtnFutekigo = "○"
                    End Select

                Case "12"
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "―"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "未"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case Else
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                    End Select

                Case "20", "21", "22", "23", "24"

                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "×→○"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "×"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "―"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "未"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case Else
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                    End Select

                Case "30"
                    'ハイフン
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "○"
                            strRtnFutekigo = "○"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "―"
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                        Case "未"
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                        Case Else
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                    End Select

                Case "31", "32", "34"
                    'ハイフン
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "○"
                            strRtnFutekigo = "○"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "―"
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                        Case "未"
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                        Case Else
                            strRtnResult = "―"
                            strRtnFutekigo = "―"
                    End Select

                Case "40"
                    'blank
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "○"
                            strRtnFutekigo = "○"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        ' As in CompareResult, an undecided previous value under codes 40 to 43
                        ' gives result "未" with display "―". These are the only paths where the
                        ' display mark differs from a result mark that is not "○".
                        Case "―"
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                        Case "未"
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                        Case Else
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                    End Select

                Case "41", "42", "43"
                    'ハイフンではない場合
                    '次回検査結果
                    Select Case strLastResult
                        Case "○"
                            strRtnResult = "○"
                            strRtnFutekigo = "○"
                        Case "×→○"
                            strRtnResult = "×→○"
                            strRtnFutekigo = "×→○"
                        Case "×"
                            strRtnResult = "×"
                            strRtnFutekigo = "×"
                        Case "―"
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                        Case "未"
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                        Case Else
                            strRtnResult = "未"
                            strRtnFutekigo = "―"
                    End Select

                Case Else

            End Select

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strRtnResult"), "{1}", strRtnResult))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strRtnFutekigo"), "{1}", strRtnFutekigo))
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 最終判定[全一覧]タブ用の内容をセットする
    ''' </summary>
    ''' <returns>0:正常 -1:異常</returns>
    ''' <remarks>
    ''' <list type="bullet">
    ''' <item> 
    ''' 　保安基準不適合の最終判定[全一覧]タブ表示用の情報を取得する。<br />
    ''' </item>
    ''' </list>
    ''' </remarks>
    Private Function SetFutekigoListKiki(ByRef typDba As DBAccess) As Long
        ' Walks the single result row column by column. For each of the six instrument columns
        ' whose folded mark is "×" or "×→○", it appends one row to the matching failure table with
        ' a fixed label, the instrument code and the staff name. Visual columns and all other
        ' marks add nothing. On an exception it returns NG, and any rows already appended stay in
        ' place.
        Dim tblShokuin As New TblMShokuin

        Dim lngFutekigoCode As Long = 0
        Dim strColumnName As String = String.Empty
        Dim strFutekigo As String = String.Empty
        Dim strResult As String = String.Empty
        Dim strUpdateShokuin As String = String.Empty
        Dim strShokuinName As String = String.Empty
        Dim strShokuinId As String = String.Empty
        Dim flg As Boolean = False

        Try
            log4.Info("開始")

            '最終判定の判定結果を参照し、  "×"、または"×→○"が有れば[全一覧]タブの表示内容を書き換える
            For Each drJudge As DataRow In m_dtResultShisa.Rows

                For Each dcJudge As DataColumn In m_dtResultShisa.Columns
                    strColumnName = dcJudge.ColumnName

                    ' flg marks an instrument column. Case Else clears it, so the visual items
                    ' skip both the staff lookup and the append.
                    flg = True

                    Select Case strColumnName

                        Case "RESULT_A"
                            strFutekigo = "サイドスリップ-不適合"
                            lngFutekigoCode = 28
                            ' The staff ID comes from the first measurement row when a valid
                            ' measurement exists; otherwise it comes from the ID copied from the
                            ' judgement rows. The measurement query has no ORDER BY, so with
                            ' several rows the first one is whichever the database returns first.
                            If m_dtShinsaA.Rows.Count > 0 Then
                                strUpdateShokuin = m_dtShinsaA.Rows(0)("SHOKUIN_ID").ToString
                            Else
                                strUpdateShokuin = m_dtResultShokuin.Rows(0)("SYOKUIN_ID_A").ToString
                            End If

                        Case "RESULT_B"
                            strFutekigo = "ブレーキ-不適合"
                            lngFutekigoCode = 29
                            If m_dtShinsaB.Rows.Count > 0 Then
                                strUpdateShokuin = m_dtShinsaB.Rows(0)("SHOKUIN_ID").ToString
                            Else
                                strUpdateShokuin = m_dtResultShokuin.Rows(0)("SYOKUIN_ID_B").ToString
                            End If

                        Case "RESULT_S"
                            strFutekigo = "スピードメータ-不適合"
                            lngFutekigoCode = 30
                            If m_dtShinsaS.Rows.Count > 0 Then
                                strUpdateShokuin = m_dtShinsaS.Rows(0)("SHOKUIN_ID").ToString
                            Else
                                strUpdateShokuin = m_dtResultShokuin.Rows(0)("SYOKUIN_ID_S").ToString
                            End If

                        Case "RESULT_H"
                            strFutekigo = "ヘッドライト-不適合"
                            lngFutekigoCode = 31
                            If m_dtShinsaH.Rows.Count > 0 Then
                                strUpdateShokuin = m_dtShinsaH.Rows(0)("SHOKUIN_ID").ToString
                            Else
                                strUpdateShokuin = m_dtResultShokuin.Rows(0)("SYOKUIN_ID_H").ToString
                            End If

                        Case "RESULT_DSPM"
                            ' For DS/PM, the label depends on OP_TYPE of the first measurement
                            ' row: "1" gives PM, "2" gives DS, and any other value, or no
                            ' measurement row at all, gives the combined PM/DS label.
                            lngFutekigoCode = 27
                            If m_dtShinsaPMDS.Rows.Count > 0 Then
                                Select Case m_dtShinsaPMDS.Rows(0)("OP_TYPE").ToString
                                    Case "1"
                                        strFutekigo = "排出ガス(PM)-不適合"
                                    Case "2"
                                        strFutekigo = "排出ガス(DS)-不適合"
                                    Case Else
                                        strFutekigo = "排出ガス(PM/DS)-不適合"
                                End Select
                                strUpdateShokuin = m_dtShinsaPMDS.Rows(0)("SHOKUIN_ID").ToString
                            Else
                                strFutekigo = "排出ガス(PM/DS)-不適合"
                                strUpdateShokuin = m_dtResultShokuin.Rows(0)("SYOKUIN_ID_DSPM").ToString
                            End If

                        Case "RESULT_X"
                            lngFutekigoCode = 32
                            strFutekigo = "排出ガス(X)-不適合"
                            If m_dtShinsaX.Rows.Count > 0 Then
                                strUpdateShokuin = m_dtShinsaX.Rows(0)("SHOKUIN_ID").ToString
                            Else
                                strUpdateShokuin = m_dtResultShokuin.Rows(0)("SYOKUIN_ID_X").ToString
                            End If

                        Case Else
                            flg = False
                    End Select

                    If flg Then
                        ' An empty ID gives an empty name. Otherwise TblMShokuin looks up the ID
                        ' and its name is used, falling back to the ID itself when the name comes
                        ' back empty. One TblMShokuin instance serves all six columns.
                        If Utility.IsNull(strUpdateShokuin) Then
                            '更新者名
                            strShokuinName = String.Empty
                        Else
                            tblShokuin.Shokuin_id = strUpdateShokuin
                            tblShokuin.SelectShokuin(typDba)
                            strShokuinId = tblShokuin.Shokuin_name
                            If Utility.IsNull(strShokuinId) Then
                                '更新者
                                strShokuinName = strUpdateShokuin
                            Else
                                '更新者名
                                strShokuinName = strShokuinId
                            End If
                        End If

                        'セットした判定結果を取得する
                        strResult = m_dtResultShisa.Rows(0).Item(strColumnName).ToString

                        ' The row is added by position, matching the SelectFutekigoList2 column
                        ' order. The label goes to LIST_TEXT, FUTEKIGO_TEXT stays empty, the
                        ' instrument code lands in JUDGE_POSITION, and then come the staff name,
                        ' the mark as LIST_HANTEI and an empty FUTEKIGO_CODE. Example: RESULT_B
                        ' folded to "×" adds ブレーキ-不適合 with position 29 to m_dtFutekigoBatsu; a
                        ' mark of "○", "―" or "未" adds nothing.
                        Select Case strResult
                            Case "×"
                                m_dtFutekigoBatsu.Rows.Add(strFutekigo, _
                                                        String.Empty, _
                                                        lngFutekigoCode, _
                                                        strShokuinName, _
                                                        strResult, _
                                                        String.Empty)

                            Case "×→○"
                                m_dtFutekigoBatsuMaru.Rows.Add(strFutekigo, _
                                                        String.Empty, _
                                                        lngFutekigoCode, _
                                                        strShokuinName, _
                                                        strResult, _
                                                        String.Empty)
                        End Select
                    End If
                Next
            Next

            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
            Return CommonConst.Result.OK
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
            Return CommonConst.Result.NG
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' 最終判定[全一覧]タブ用の内容をセットする
    ''' </summary>
    ''' <remarks>
    ''' <list type="bullet">
    ''' <item> 
    ''' 　保安基準不適合の最終判定[全一覧]タブ表示用の情報を取得する。<br />
    ''' </item>
    ''' </list>
    ''' </remarks>
    Private Sub SetFutekigoFullListKiki(ByRef typDba As DBAccess)
        ' Variant of SetFutekigoListKiki for the full-list text. It uses the same labels, codes
        ' and append rules but performs no staff lookup, so the staff name of every appended row
        ' is the empty string. It reads only the DS/PM measurement table and logs and swallows any
        ' exception, so getFutekigoFullList continues with whatever rows were appended.
        Dim tblShokuin As New TblMShokuin

        Dim lngFutekigoCode As Long = 0
        Dim strColumnName As String = String.Empty
        Dim strFutekigo As String = String.Empty
        Dim strResult As String = String.Empty
        Dim strUpdateShokuin As String = String.Empty
        Dim strShokuinName As String = String.Empty
        Dim strShokuinId As String = String.Empty
        Dim flg As Boolean = False

        Try
            log4.Info("開始")

            '最終判定の判定結果を参照し、  "×"、または"×→○"が有れば[全一覧]タブの表示内容を書き換える
            For Each drJudge As DataRow In m_dtResultShisa.Rows
                For Each dcJudge As DataColumn In m_dtResultShisa.Columns
                    strColumnName = dcJudge.ColumnName

                    flg = True

                    Select Case strColumnName

                        Case "RESULT_A"
                            strFutekigo = "サイドスリップ-不適合"
                            lngFutekigoCode = 28

                        Case "RESULT_B"
                            strFutekigo = "ブレーキ-不適合"
                            lngFutekigoCode = 29

                        Case "RESULT_S"
                            strFutekigo = "スピードメータ-不適合"
                            lngFutekigoCode = 30

                        Case "RESULT_H"
                            strFutekigo = "ヘッドライト-不適合"
                            lngFutekigoCode = 31

                        Case "RESULT_DSPM"
                            lngFutekigoCode = 27
                            If m_dtShinsaPMDS.Rows.Count > 0 Then
                                Select Case m_dtShinsaPMDS.Rows(0)("OP_TYPE").ToString
                                    Case "1"
                                        strFutekigo = "排出ガス(PM)-不適合"
                                    Case "2"
                                        strFutekigo = "排出ガス(DS)-不適合"
                                    Case Else
                                        strFutekigo = "排出ガス(PM/DS)-不適合"
                                End Select
                            Else
                                strFutekigo = "排出ガス(PM/DS)-不適合"
                            End If

                        Case "RESULT_X"
                            lngFutekigoCode = 32
                            strFutekigo = "排出ガス(X)-不適合"

                        Case Else
                            flg = False
                    End Select

                    If flg Then
                        '更新者名はセットしない
                        'セットした判定結果を取得する
                        strResult = m_dtResultShisa.Rows(0).Item(strColumnName).ToString

                        Select Case strResult
                            Case "×"
                                m_dtFutekigoBatsu.Rows.Add(strFutekigo, _
                                                        String.Empty, _
                                                        lngFutekigoCode, _
                                                        strShokuinName, _
                                                        strResult, _
                                                        String.Empty)

                            Case "×→○"
                                m_dtFutekigoBatsuMaru.Rows.Add(strFutekigo, _
                                                        String.Empty, _
                                                        lngFutekigoCode, _
                                                        strShokuinName, _
                                                        strResult, _
                                                        String.Empty)
                        End Select
                    End If
                Next
            Next
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' Formats one failure-list row as one line: the mark chosen from LIST_HANTEI, padded with
    ''' full-width and ASCII spaces, followed by the specific text if present or else the composed
    ''' hierarchy text. Exceptions, such as a row lacking one of the three columns, are rethrown,
    ''' and getFutekigoFullList then returns an empty string.
    ''' </summary>
    Private Function makeDispLine(drLine As DataRow) As String
        makeDispLine = String.Empty

        Dim ListText As String
        Dim FutekigoText As String
        Dim ListHantei As String
        Dim strText As String

        Try
            log4.Info("開始")

            'データ取得
            ListText = OracleHelper.ReplaceNullValueAsString(drLine("LIST_TEXT"))
            FutekigoText = OracleHelper.ReplaceNullValueAsString(drLine("FUTEKIGO_TEXT"))
            ListHantei = OracleHelper.ReplaceNullValueAsString(drLine("LIST_HANTEI"))

            'テキスト

            strText = String.Empty

            ' FUTEKIGO_TEXT takes priority. Appended instrument rows leave it empty, so their
            ' label in LIST_TEXT is shown instead.
            If Utility.IsNull(FutekigoText) Then
                strText = ListText
            Else
                strText = FutekigoText
            End If

            '判定値
            Select Case ListHantei
                ' Any LIST_HANTEI other than "○" and "×→○" prints as "×", including an empty
                ' value. SelectFutekigoList2 already reduces every code other than 10 and 12 to
                ' "×".
                Case "○"
                    makeDispLine = "○　　 " + strText
                Case "×→○"
                    makeDispLine = "×→○ " + strText
                Case Else
                    makeDispLine = "×　　 " + strText
            End Select

            log4.Debug(Replace("戻り値={0}", "{0}", makeDispLine))
            log4.Info("終了")

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 該当車両の検査結果判定を返す
    ''' </summary>
    ''' <param name="typDba">DBアクセス</param>
    ''' <returns>検査結果判定</returns>
    ''' <remarks>
    ''' </remarks>
    Private Function SelectJudgeShinsa(ByRef typDba As DBAccess) As DataTable
        '変数定義
        Dim sb As New StringBuilder

        ' Returns every judgement row of the vehicle with a count up to the current TsusanCount,
        ' for the same option number and pay count, oldest first. The fold in the callers depends
        ' on this ascending order, because the newest row is applied last and decides the final
        ' mark.
        Try
            log4.Info("開始")

            sb.AppendLine(" SELECT")
            sb.AppendLine("     TSUSAN_COUNT")
            sb.AppendLine("     ,RESULT_A")
            sb.AppendLine("     ,SYOKUIN_ID_A")
            sb.AppendLine("     ,RESULT_B")
            sb.AppendLine("     ,SYOKUIN_ID_B")
            sb.AppendLine("     ,RESULT_S")
            sb.AppendLine("     ,SYOKUIN_ID_S")
            sb.AppendLine("     ,RESULT_H")
            sb.AppendLine("     ,SYOKUIN_ID_H")
            sb.AppendLine("     ,RESULT_DSPM")
            sb.AppendLine("     ,SYOKUIN_ID_DSPM")
            sb.AppendLine("     ,RESULT_X")
            sb.AppendLine("     ,SYOKUIN_ID_X")
            sb.AppendLine("     ,RESULT_DOITSU")
            sb.AppendLine("     ,RESULT_GAIKAN1")
            sb.AppendLine("     ,RESULT_GAIKAN2")
            sb.AppendLine("     ,RESULT_GAIKAN3")
            sb.AppendLine("     ,RESULT_SHITA")
            sb.AppendLine(" FROM")
            sb.AppendLine("     T_HOAN_SHINSA")
            sb.AppendLine(" WHERE 1 = 1")
            sb.AppendLine("  AND JIMUSHO_CODE =  " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("  AND SHAKEN_ID    =  " & m_lngShakenId)
            ' Using <= rather than = brings in earlier inspections, which is what lets the compare
            ' routines turn an earlier "×" into "×→○".
            sb.AppendLine("  AND TSUSAN_COUNT <= " & m_lngTsusanCount)
            sb.AppendLine("  AND OPTION_NO    =  " & m_lngOptionNo)
            sb.AppendLine("  AND PAY_COUNT    =  " & m_lngPayCount)
            sb.AppendLine(" ORDER BY")
            sb.AppendLine("     TSUSAN_COUNT")

            log4.Info("終了")

            ' Errors from ExecRTbl are logged and rethrown by the Catch, and each caller turns
            ' them into its own failure value.
            Return typDba.ExecRTbl(sb.ToString)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Reads the six per-option counts of the vehicle from T_SHAKEN and copies the one for the
    ''' current OptionNo into m_lngTsusanCount. Returns -1 when the vehicle row is missing and 0
    ''' otherwise; database errors are rethrown.
    ''' </summary>
    Private Function SelectTsusanCount(ByRef typDba As DBAccess) As Long
        Dim sb As New StringBuilder
        Dim dtTsusanCount As New DataTable
        SelectTsusanCount = -1

        Try
            log4.Info("開始")

            sb.AppendLine(" SELECT")
            sb.AppendLine("      OPTION_H_TSUSAN_COUNT_1")
            sb.AppendLine("     ,OPTION_H_TSUSAN_COUNT_2")
            sb.AppendLine("     ,OPTION_H_TSUSAN_COUNT_3")
            sb.AppendLine("     ,OPTION_H_TSUSAN_COUNT_4")
            sb.AppendLine("     ,OPTION_H_TSUSAN_COUNT_5")
            sb.AppendLine("     ,OPTION_H_TSUSAN_COUNT_6")
            sb.AppendLine(" FROM")
            sb.AppendLine("     T_SHAKEN")
            sb.AppendLine(" WHERE 1 = 1")
            sb.AppendLine("  AND JIMUSHO_CODE =  " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("  AND SHAKEN_ID    =  " & m_lngShakenId)

            dtTsusanCount = typDba.ExecRTbl(sb.ToString)

            If dtTsusanCount.Rows.Count < 1 Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                log4.Info("終了")
                Return -1
            End If

            ' OptionNo 2 to 6 picks the column with the same number; any other value, including 1,
            ' 0 or a negative number, uses column 1. Example: OptionNo 4 with
            ' OPTION_H_TSUSAN_COUNT_4 = 3 sets the count to 3. When the chosen column is null, the
            ' count set through the property is kept.
            Select Case m_lngOptionNo
                Case 2 To 6
                    Select Case m_lngOptionNo
                        Case 2
                            If Utility.IsNull(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_2").ToString) <> True Then
                                m_lngTsusanCount = CLng(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_2"))
                            End If
                        Case 3
                            If Utility.IsNull(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_3").ToString) <> True Then
                                m_lngTsusanCount = CLng(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_3"))
                            End If
                        Case 4
                            If Utility.IsNull(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_4").ToString) <> True Then
                                m_lngTsusanCount = CLng(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_4"))
                            End If
                        Case 5
                            If Utility.IsNull(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_5").ToString) <> True Then
                                m_lngTsusanCount = CLng(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_5"))
                            End If
                        Case 6
                            If Utility.IsNull(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_6").ToString) <> True Then
                                m_lngTsusanCount = CLng(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_6"))
                            End If
                    End Select
                Case Else
                    If Utility.IsNull(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_1").ToString) <> True Then
                        m_lngTsusanCount = CLng(dtTsusanCount.Rows(0)("OPTION_H_TSUSAN_COUNT_1"))
                    End If
            End Select

            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
            log4.Info("終了")
            ' Callers test only for -1, so this success value is not inspected further.
            Return 0L

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the nonconformity records of exactly the current count whose LIST_HANTEI code is in
    ''' the given list, with one row per distinct combination, ordered by JUDGE_POSITION. The six
    ''' output columns and their order form the layout that the SetFutekigoList routines append to
    ''' by position and that makeDispLine reads by name.
    ''' </summary>
    Private Function SelectFutekigoList2(ByRef typDba As DBAccess, ByVal strListHantei As String) As DataTable
        Dim sb As New StringBuilder

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strListHantei"), "{1}", strListHantei))

            ' A missing DBAccess is reported as ArgumentNullException before any SQL is built. The
            ' general Catch logs it and rethrows it like a database error.
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            'データテーブル
            Dim dtListFutekigo As New DataTable

            sb.AppendLine(" SELECT DISTINCT")
            ' LIST_TEXT joins the level 0 and level 1 master texts with '－' and adds the level 2
            ' and level 3 texts, with any '－' or '→' entry blanked. It then appends '－' and the
            ' measured value when SOKUTEI is not null. Because Oracle's || treats NULL as empty, a
            ' missing master level leaves an empty segment rather than making the whole text NULL.
            sb.AppendLine(" 		FT0.LIST_TEXT  || '－' || FT1.LIST_TEXT || '－' || ")
            sb.AppendLine(" 			DECODE(FT2.LIST_TEXT, '－', '', '→', '', FT2.LIST_TEXT) || '－' ||")
            sb.AppendLine(" 			DECODE(FT3.LIST_TEXT, '－', '', '→', '', FT3.LIST_TEXT) || ")
            sb.AppendLine(" 	        DECODE(A.SOKUTEI, NULL, '', '－' || A.SOKUTEI) AS LIST_TEXT,")
            sb.AppendLine(" 	    A.FUTEKIGO_TEXT,")
            sb.AppendLine(" 	    A.JUDGE_POSITION,")
            ' The staff column prefers the updater's name, then the updater ID, then the entrant's
            ' name, then the entrant ID. When the update position differs from the judging
            ' position, it appends a bracketed label for positions 22 to 26 and 33, and nothing
            ' for other positions.
            sb.AppendLine(" 	    NVL(E.SHOKUIN_NAME,NVL(A.UPDATE_SHOKUIN_ID,NVL(B.SHOKUIN_NAME, A.ENTRY_SHOKUIN_ID))) ||")
            sb.AppendLine(" 	            DECODE(A.UPDATE_POSITION,A.JUDGE_POSITION,'',")
            sb.AppendLine(" 	              DECODE(A.UPDATE_POSITION, 22, '（同一性）',")
            sb.AppendLine(" 	                23, '（外観1）', 24, '（外観2）', 25, '（外観3）', 26, '（下回り）', 33, '（総合）', '') )")
            sb.AppendLine(" 	                  As SHOKUIN_NAME,")
            ' Code 10 becomes "○", 12 becomes "×→○", and every other code, including those in the
            ' 20 to 24 list, becomes "×".
            sb.AppendLine(" 	    DECODE(A.LIST_HANTEI, 10, '○', 12, '×→○', '×') AS LIST_HANTEI,")
            sb.AppendLine(" 	    A.FUTEKIGO_CODE")
            sb.AppendLine(" FROM")
            sb.AppendLine(" 	    T_HOAN_FUTEKIGO 		A")
            sb.AppendLine(" 	LEFT JOIN")
            sb.AppendLine(" 		M_SHOKUIN 	B")
            sb.AppendLine(" 	ON 	B.SHOKUIN_ID = A.ENTRY_SHOKUIN_ID")
            sb.AppendLine(" 	LEFT JOIN")
            sb.AppendLine(" 		M_SHOKUIN 	E")
            sb.AppendLine(" 	ON 	E.SHOKUIN_ID = A.UPDATE_SHOKUIN_ID")
            sb.AppendLine(" 	LEFT JOIN ")
            sb.AppendLine(" 		M_FUTEKIGO 	FT0")
            sb.AppendLine(" 	ON	FT0.PARENT_ID	= 0")
            sb.AppendLine(" 	AND FT0.LIST_LEVEL	= 0")
            ' The level 0 master row is matched on the first two characters of FUTEKIGO_CODE and
            ' on a TYPE_CODE derived from the code prefix, using the same mapping as
            ' SelectFutekigoNaiyo. The deeper levels reuse FT0.TYPE_CODE.
            sb.AppendLine(" 	AND FT0.LIST_ID		= SUBSTR(A.FUTEKIGO_CODE,1,2)")
            sb.AppendLine(" 	AND FT0.TYPE_CODE	=")
            sb.AppendLine(" 		    DECODE(SUBSTR(A.FUTEKIGO_CODE, 1, 2), '01',    22,")
            sb.AppendLine(" 		    DECODE(SUBSTR(A.FUTEKIGO_CODE, 1, 5), '90101', 28,")
            sb.AppendLine(" 		    DECODE(SUBSTR(A.FUTEKIGO_CODE, 1, 5), '90102', 29,")
            sb.AppendLine(" 		    DECODE(SUBSTR(A.FUTEKIGO_CODE, 1, 5), '90103', 30,")
            sb.AppendLine(" 		    DECODE(SUBSTR(A.FUTEKIGO_CODE, 1, 5), '90104', 31,")
            sb.AppendLine(" 		    DECODE(SUBSTR(A.FUTEKIGO_CODE, 1, 5), '90105', 32,")
            sb.AppendLine(" 		    DECODE(SUBSTR(A.FUTEKIGO_CODE, 1, 5), '90106', 27,")
            sb.AppendLine(" 			99)))))))")
            sb.AppendLine(" 	LEFT JOIN ")
            sb.AppendLine(" 		M_FUTEKIGO 	FT1")
            sb.AppendLine(" 	ON 	FT1.PARENT_ID 	= FT0.LIST_ID")
            sb.AppendLine(" 	AND FT1.LIST_LEVEL 	= 1")
            ' Character positions 1-2 select level 0, 3-5 level 1, 6-8 level 2 and 9-11 level 3.
            ' Level 1 requires NAIYO_GROUP 0, while levels 2 and 3 require NAIYO_GROUP to equal
            ' the code segment two levels up.
            sb.AppendLine(" 	AND FT1.LIST_ID		= SUBSTR(A.FUTEKIGO_CODE,3,3)")
            sb.AppendLine(" 	AND FT1.NAIYO_GROUP = 0")
            sb.AppendLine(" 	AND FT1.TYPE_CODE	= FT0.TYPE_CODE")
            sb.AppendLine(" 	LEFT JOIN ")
            sb.AppendLine(" 		M_FUTEKIGO FT2")
            sb.AppendLine(" 	ON 	FT2.PARENT_ID 	= FT1.LIST_ID")
            sb.AppendLine(" 	AND FT2.LIST_LEVEL 	= 2")
            sb.AppendLine(" 	AND FT2.LIST_ID 	= SUBSTR(A.FUTEKIGO_CODE,6,3)")
            sb.AppendLine(" 	AND FT2.NAIYO_GROUP = SUBSTR(A.FUTEKIGO_CODE,1,2)")
            sb.AppendLine(" 	AND FT2.TYPE_CODE 	= FT0.TYPE_CODE")
            sb.AppendLine(" 	LEFT JOIN ")
            sb.AppendLine(" 		M_FUTEKIGO FT3")
            sb.AppendLine(" 	ON 	FT3.PARENT_ID 	= FT2.LIST_ID")
            sb.AppendLine(" 	AND FT3.LIST_LEVEL 	= 3")
            sb.AppendLine(" 	AND FT3.LIST_ID 	= SUBSTR(A.FUTEKIGO_CODE,9,3)")
            sb.AppendLine(" 	AND FT3.NAIYO_GROUP = SUBSTR(A.FUTEKIGO_CODE,3,3)")
            sb.AppendLine(" 	AND FT3.TYPE_CODE 	= FT0.TYPE_CODE")
            sb.AppendLine(" WHERE 1 = 1")
            sb.AppendLine("  AND	JIMUSHO_CODE 	= " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("  AND SHAKEN_ID 		= " & m_lngShakenId)
            ' Unlike the judgement query, this matches the count exactly, so only records of the
            ' current inspection count are listed.
            sb.AppendLine("  AND TSUSAN_COUNT 	= " & m_lngTsusanCount)
            ' strListHantei is inserted as it stands, so it must already be a parenthesized list
            ' such as the class constants.
            sb.AppendLine("  AND LIST_HANTEI     IN " & strListHantei)
            sb.AppendLine(" ORDER BY")
            sb.AppendLine("      JUDGE_POSITION")

            SelectFutekigoList2 = typDba.ExecRTbl(sb.ToString)

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' Builds a five-column list table in code. It queries the records of the current count whose
    ''' code is in the given list, grouped to drop duplicates, and for each record runs
    ''' SelectFutekigoNaiyo to compose the hierarchy text. Unlike SelectFutekigoList2, it has no
    ''' FUTEKIGO_CODE column, and it takes the mark from which constant was passed rather than from
    ''' each record's code.
    ''' </summary>
    Private Function SelectFutekigoList(ByRef typDba As DBAccess, ByVal strListHantei As String) As DataTable
        Dim sb As New StringBuilder

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strListHantei"), "{1}", strListHantei))

            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            '不適合取得用
            Dim dtFutekigoDate As DataTable
            'データテーブル
            Dim dtListFutekigo As New DataTable

            dtListFutekigo.Columns.Add("LIST_TEXT", GetType(String))
            dtListFutekigo.Columns.Add("FUTEKIGO_TEXT", GetType(String))
            dtListFutekigo.Columns.Add("JUDGE_POSITION", GetType(Long))
            dtListFutekigo.Columns.Add("SHOKUIN_NAME", GetType(String))
            dtListFutekigo.Columns.Add("LIST_HANTEI", GetType(String))

            sb.AppendLine(" SELECT")
            sb.AppendLine("      F.FUTEKIGO_CODE")
            sb.AppendLine("     ,F.FUTEKIGO_TEXT")
            sb.AppendLine("     ,F.SOKUTEI")
            sb.AppendLine("     ,F.JUDGE_POSITION")
            ' In Oracle an empty string is NULL and DECODE matches NULL to NULL, so a missing
            ' staff name falls back to the entrant ID.
            sb.AppendLine("     ,DECODE(S.SHOKUIN_NAME, '', F.ENTRY_SHOKUIN_ID, S.SHOKUIN_NAME) AS SHOKUIN_NAME")
            sb.AppendLine(" FROM")
            sb.AppendLine("      T_HOAN_FUTEKIGO     F")
            sb.AppendLine("      LEFT JOIN")
            sb.AppendLine("          M_SHOKUIN     S")
            sb.AppendLine("      ON  S.SHOKUIN_ID = F.ENTRY_SHOKUIN_ID")
            sb.AppendLine(" WHERE 1 = 1")
            sb.AppendLine("  AND F.JIMUSHO_CODE   = " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("  AND F.SHAKEN_ID      = " & m_lngShakenId)
            sb.AppendLine("  AND F.TSUSAN_COUNT   = " & m_lngTsusanCount)
            sb.AppendLine("  AND F.LIST_HANTEI    IN " & strListHantei)
            sb.AppendLine(" GROUP BY")
            sb.AppendLine("      F.FUTEKIGO_CODE")
            sb.AppendLine("     ,F.FUTEKIGO_TEXT")
            sb.AppendLine("     ,F.SOKUTEI")
            sb.AppendLine("     ,F.JUDGE_POSITION")
            sb.AppendLine("     ,DECODE(S.SHOKUIN_NAME, '', F.ENTRY_SHOKUIN_ID, S.SHOKUIN_NAME)")
            sb.AppendLine(" ORDER BY")
            sb.AppendLine("      F.JUDGE_POSITION")

            dtFutekigoDate = typDba.ExecRTbl(sb.ToString)

            Dim cstrTempText As String = String.Empty
            Dim lngRowCount As Integer = 0
            Dim strListHanteItem As String = String.Empty

            For Each drFutekigo As DataRow In dtFutekigoDate.Rows
                dtListFutekigo.Rows.Add()
                lngRowCount = dtListFutekigo.Rows.Count - 1

                ' The measured value is appended with an ASCII hyphen, unlike the full-width '－'
                ' that SelectFutekigoList2 uses.
                If Utility.IsNull(drFutekigo.Item("SOKUTEI").ToString) Then
                    cstrTempText = String.Empty
                Else
                    cstrTempText = "-" + drFutekigo.Item("SOKUTEI").ToString
                End If

                ' Each record costs one extra query; the measured-value suffix is appended after
                ' the text that query returns.
                dtListFutekigo.Rows(lngRowCount).Item("LIST_TEXT") = SelectFutekigoNaiyo(typDba, drFutekigo.Item("FUTEKIGO_CODE").ToString) + cstrTempText
                dtListFutekigo.Rows(lngRowCount).Item("FUTEKIGO_TEXT") = drFutekigo.Item("FUTEKIGO_TEXT").ToString
                dtListFutekigo.Rows(lngRowCount).Item("JUDGE_POSITION") = drFutekigo.Item("JUDGE_POSITION")
                dtListFutekigo.Rows(lngRowCount).Item("SHOKUIN_NAME") = drFutekigo.Item("SHOKUIN_NAME")

                ' The mark is chosen by comparing the passed list with the three constants. Any
                ' other string leaves strListHanteItem at its value from the previous record,
                ' which is empty for the first record.
                Select Case strListHantei
                    Case cstFUTEKIGO_BATSUMARU
                        strListHanteItem = "×→○"
                    Case cstFUTEKIGO_BATSU
                        strListHanteItem = "×"
                    Case cstFUTEKIGO_MARU
                        strListHanteItem = "○"
                End Select
                dtListFutekigo.Rows(lngRowCount).Item("LIST_HANTEI") = strListHanteItem

            Next
            log4.Info("終了")
            Return dtListFutekigo

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Composes the four-level text for one FUTEKIGO_CODE from M_FUTEKIGO. It uses the same segment
    ''' positions and NAIYO_GROUP rules as SelectFutekigoList2, but with ASCII '-' separators and no
    ''' measured value. The code string is quoted by Utility.AddSQuot at every place it appears.
    ''' </summary>
    Private Function SelectFutekigoNaiyo(ByRef typDba As DBAccess, ByVal strCode As String) As String
        Dim sb As New StringBuilder

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strCode"), "{1}", strCode))

            sb.AppendLine(" SELECT DISTINCT")
            sb.AppendLine("     A.LIST_TEXT || '-' ||")
            sb.AppendLine("     B.LIST_TEXT || '-' ||")
            sb.AppendLine("     DECODE(C.LIST_TEXT, '－', '', '→', '', C.LIST_TEXT) || '-' ||")
            sb.AppendLine("     DECODE(D.LIST_TEXT, '－', '', '→', '', D.LIST_TEXT) AS LIST_TEXT")
            sb.AppendLine(" FROM")
            sb.AppendLine("     M_FUTEKIGO   A")
            sb.AppendLine(" LEFT JOIN")
            sb.AppendLine("     M_FUTEKIGO   B")
            sb.AppendLine("     ON  B.PARENT_ID  = A.LIST_ID")
            sb.AppendLine("     AND B.LIST_LEVEL = 1")
            sb.AppendLine("     AND B.LIST_ID    = SUBSTR(" & Utility.AddSQuot(strCode) & ",3,3)")
            sb.AppendLine("     AND B.TYPE_CODE  = A.TYPE_CODE")
            sb.AppendLine(" LEFT JOIN")
            sb.AppendLine("     M_FUTEKIGO   C")
            sb.AppendLine("     ON  C.PARENT_ID  = B.LIST_ID")
            sb.AppendLine("     AND C.LIST_LEVEL = 2")
            sb.AppendLine("     AND C.LIST_ID    = SUBSTR(" & Utility.AddSQuot(strCode) & ",6,3)")
            sb.AppendLine("     AND C.NAIYO_GROUP = SUBSTR(" & Utility.AddSQuot(strCode) & ",1,2)")
            sb.AppendLine("     AND C.TYPE_CODE  = A.TYPE_CODE")
            sb.AppendLine(" LEFT JOIN")
            sb.AppendLine("     M_FUTEKIGO   D")
            sb.AppendLine("     ON D.PARENT_ID   = C.LIST_ID")
            sb.AppendLine("     AND D.LIST_LEVEL = 3")
            sb.AppendLine("     AND D.LIST_ID    = SUBSTR(" & Utility.AddSQuot(strCode) & ",9,3)")
            sb.AppendLine("     AND D.NAIYO_GROUP = SUBSTR(" & Utility.AddSQuot(strCode) & ",3,3)")
            sb.AppendLine("     AND D.TYPE_CODE   = A.TYPE_CODE")
            sb.AppendLine(" WHERE 1 = 1")
            sb.AppendLine("  AND A.PARENT_ID  = 0")
            sb.AppendLine("  AND A.LIST_LEVEL = 0")
            sb.AppendLine("  AND A.LIST_ID    = SUBSTR(" & Utility.AddSQuot(strCode) & ",1,2)")
            sb.AppendLine("  AND A.TYPE_CODE  = ")
            ' Prefix 01 maps to TYPE_CODE 22, 90101..90106 to 28, 29, 30, 31, 32, 27; every other code uses 99.
            sb.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strCode) & ", 1, 2), '01', 22,")
            sb.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strCode) & ", 1, 5), '90101', 28,")
            sb.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strCode) & ", 1, 5), '90102', 29,")
            sb.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strCode) & ", 1, 5), '90103', 30,")
            sb.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strCode) & ", 1, 5), '90104', 31,")
            sb.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strCode) & ", 1, 5), '90105', 32,")
            sb.AppendLine("                      DECODE(SUBSTR(" & Utility.AddSQuot(strCode) & ", 1, 5), '90106', 27,")
            sb.AppendLine("                      99)))))))")

            Dim strNaiyo As String

            ' The result of ExecRTxt is logged and returned as it stands, with no check for an
            ' empty or missing value.
            strNaiyo = typDba.ExecRTxt(sb.ToString)

            log4.Debug(Replace("戻り値={0}", "{0}", strNaiyo))

            log4.Info("終了")
            Return strNaiyo

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 車検検索オプション結果件数情報(サイドスリップ)を取得する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' <list type="bullet">
    ''' </list>
    ''' </remarks>
    Private Function SelectShinsaA(ByRef typDba As DBAccess) As DataTable
        ' Returns the valid side-slip measurement rows of the latest count, up to the current one,
        ' whose RESULT_A is below 30 and that has a valid measurement. Example: count 1 judged
        ' "20" with a measurement, count 2 judged "30", current count 2; the inner query yields 1,
        ' and the rows of count 1 are returned. The outer conditions also require a judgement row
        ' at exactly the current count with the same option and pay count. Without one, or when no
        ' count qualifies and MAX gives NULL, the result is empty.
        Dim sb As New StringBuilder

        Try
            log4.Info("開始")

            sb.AppendLine(" SELECT")
            sb.AppendLine("     A.*")
            sb.AppendLine(" FROM")
            sb.AppendLine("     T_HOAN_SHINSA       H")
            sb.AppendLine("     ,T_HOAN_SOKUTEI_A    A")
            sb.AppendLine("     ,(")
            sb.AppendLine("          SELECT")
            sb.AppendLine("              MAX(OLD.TSUSAN_COUNT) AS TSUSAN_COUNT")
            sb.AppendLine("          FROM")
            sb.AppendLine("              T_HOAN_SHINSA       OLD")
            sb.AppendLine("              ,T_HOAN_SOKUTEI_A   OA")
            sb.AppendLine("          WHERE 1 = 1")
            sb.AppendLine("           AND OLD.JIMUSHO_CODE =  " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("           AND OLD.SHAKEN_ID    =  " & m_lngShakenId)
            sb.AppendLine("           AND OLD.TSUSAN_COUNT <= " & m_lngTsusanCount)
            sb.AppendLine("           AND OLD.OPTION_NO    =  " & m_lngOptionNo)
            sb.AppendLine("           AND OLD.PAY_COUNT    =  " & m_lngPayCount)
            ' Counts judged with codes of 30 or above are skipped, so a later count that only
            ' carried such a code does not hide an earlier measured result.
            sb.AppendLine("           AND OLD.RESULT_A     <  30")
            sb.AppendLine("           AND OA.JIMUSHO_CODE  =  OLD.JIMUSHO_CODE")
            sb.AppendLine("           AND OA.SHAKEN_ID     =  OLD.SHAKEN_ID")
            sb.AppendLine("           AND OA.TSUSAN_COUNT  =  OLD.TSUSAN_COUNT")
            sb.AppendLine("           AND OA.YUKO_FLAG     =  1")
            sb.AppendLine("      ) OLDA")
            sb.AppendLine(" WHERE 1 = 1")
            sb.AppendLine("  AND H.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("  AND H.SHAKEN_ID    = " & m_lngShakenId)
            sb.AppendLine("  AND H.TSUSAN_COUNT = " & m_lngTsusanCount)
            sb.AppendLine("  AND H.OPTION_NO    = " & m_lngOptionNo)
            sb.AppendLine("  AND H.PAY_COUNT    =  " & m_lngPayCount)
            sb.AppendLine("  AND A.JIMUSHO_CODE =  H.JIMUSHO_CODE")
            sb.AppendLine("  AND A.SHAKEN_ID    =  H.SHAKEN_ID")
            sb.AppendLine("  AND A.TSUSAN_COUNT <= H.TSUSAN_COUNT")
            ' The equality with the inner maximum already implies the <= condition above, since
            ' that maximum is bounded by the same current count.
            sb.AppendLine("  AND A.TSUSAN_COUNT =  OLDA.TSUSAN_COUNT")
            sb.AppendLine("  AND A.YUKO_FLAG    =  1")

            log4.Info("終了")

            Return typDba.ExecRTbl(sb.ToString)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 車検検索オプション結果件数情報(ブレーキ)を取得する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' <list type="bullet">
    ''' </list>
    ''' </remarks>
    Private Function SelectShinsaB(ByRef typDba As DBAccess) As DataTable
        ' Same query shape as SelectShinsaA, applied to the brake measurement table and RESULT_B.
        ' SetFutekigoListKiki reads SHOKUIN_ID from its first row.
        Dim sb As New StringBuilder

        Try
            log4.Info("開始")

            sb.AppendLine(" SELECT")
            sb.AppendLine("     B.*")
            sb.AppendLine(" FROM")
            sb.AppendLine("     T_HOAN_SHINSA        H")
            sb.AppendLine("     ,T_HOAN_SOKUTEI_B    B")
            sb.AppendLine("     ,(")
            sb.AppendLine("          SELECT")
            sb.AppendLine("              MAX(OLD.TSUSAN_COUNT) AS TSUSAN_COUNT")
            sb.AppendLine("          FROM")
            sb.AppendLine("              T_HOAN_SHINSA       OLD")
            sb.AppendLine("              ,T_HOAN_SOKUTEI_B   OB")
            sb.AppendLine("          WHERE 1 = 1")
            sb.AppendLine("           AND OLD.JIMUSHO_CODE =  " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("           AND OLD.SHAKEN_ID    =  " & m_lngShakenId)
            sb.AppendLine("           AND OLD.TSUSAN_COUNT <= " & m_lngTsusanCount)
            sb.AppendLine("           AND OLD.OPTION_NO    =  " & m_lngOptionNo)
            sb.AppendLine("           AND OLD.PAY_COUNT    =  " & m_lngPayCount)
            sb.AppendLine("           AND OLD.RESULT_B     <  30")
            sb.AppendLine("           AND OB.JIMUSHO_CODE  =  OLD.JIMUSHO_CODE")
            sb.AppendLine("           AND OB.SHAKEN_ID     =  OLD.SHAKEN_ID")
            sb.AppendLine("           AND OB.TSUSAN_COUNT  =  OLD.TSUSAN_COUNT")
            sb.AppendLine("           AND OB.YUKO_FLAG     =  1")
            sb.AppendLine("      ) OLDB")
            sb.AppendLine(" WHERE 1 = 1")
            sb.AppendLine("  AND H.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("  AND H.SHAKEN_ID    = " & m_lngShakenId)
            sb.AppendLine("  AND H.TSUSAN_COUNT = " & m_lngTsusanCount)
            sb.AppendLine("  AND H.OPTION_NO    = " & m_lngOptionNo)
            sb.AppendLine("  AND H.PAY_COUNT    =  " & m_lngPayCount)
            sb.AppendLine("  AND B.JIMUSHO_CODE =  H.JIMUSHO_CODE")
            sb.AppendLine("  AND B.SHAKEN_ID    =  H.SHAKEN_ID")
            sb.AppendLine("  AND B.TSUSAN_COUNT <= H.TSUSAN_COUNT")
            sb.AppendLine("  AND B.TSUSAN_COUNT =  OLDB.TSUSAN_COUNT")
            sb.AppendLine("  AND B.YUKO_FLAG    =  1")

            log4.Info("終了")

            Return typDba.ExecRTbl(sb.ToString)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 車検検索オプション結果件数情報(スピードメーター)を取得する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' <list type="bullet">
    ''' </list>
    ''' </remarks>
    Private Function SelectShinsaS(ByRef typDba As DBAccess) As DataTable
        ' Speedometer variant of the same query, using RESULT_S and the S measurement table.
        Dim sb As New StringBuilder

        Try
            log4.Info("開始")

            sb.AppendLine(" SELECT")
            sb.AppendLine("     S.*")
            sb.AppendLine(" FROM")
            sb.AppendLine("     T_HOAN_SHINSA        H")
            sb.AppendLine("     ,T_HOAN_SOKUTEI_S    S")
            sb.AppendLine("     ,(")
            sb.AppendLine("          SELECT")
            sb.AppendLine("              MAX(OLD.TSUSAN_COUNT) AS TSUSAN_COUNT")
            sb.AppendLine("          FROM")
            sb.AppendLine("              T_HOAN_SHINSA       OLD")
            sb.AppendLine("              ,T_HOAN_SOKUTEI_S   OS")
            sb.AppendLine("          WHERE 1 = 1")
            sb.AppendLine("           AND OLD.JIMUSHO_CODE =  " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("           AND OLD.SHAKEN_ID    =  " & m_lngShakenId)
            sb.AppendLine("           AND OLD.TSUSAN_COUNT <= " & m_lngTsusanCount)
            sb.AppendLine("           AND OLD.OPTION_NO    =  " & m_lngOptionNo)
            sb.AppendLine("           AND OLD.PAY_COUNT    =  " & m_lngPayCount)
            sb.AppendLine("           AND OLD.RESULT_S     <  30")
            sb.AppendLine("           AND OS.JIMUSHO_CODE  =  OLD.JIMUSHO_CODE")
            sb.AppendLine("           AND OS.SHAKEN_ID     =  OLD.SHAKEN_ID")
            sb.AppendLine("           AND OS.TSUSAN_COUNT  =  OLD.TSUSAN_COUNT")
            sb.AppendLine("           AND OS.YUKO_FLAG     =  1")
            sb.AppendLine("      ) OLDS")
            sb.AppendLine(" WHERE 1 = 1")
            sb.AppendLine("  AND H.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("  AND H.SHAKEN_ID    = " & m_lngShakenId)
            sb.AppendLine("  AND H.TSUSAN_COUNT = " & m_lngTsusanCount)
            sb.AppendLine("  AND H.OPTION_NO    = " & m_lngOptionNo)
            sb.AppendLine("  AND H.PAY_COUNT    =  " & m_lngPayCount)
            sb.AppendLine("  AND S.JIMUSHO_CODE =  H.JIMUSHO_CODE")
            sb.AppendLine("  AND S.SHAKEN_ID    =  H.SHAKEN_ID")
            sb.AppendLine("  AND S.TSUSAN_COUNT <= H.TSUSAN_COUNT")
            sb.AppendLine("  AND S.TSUSAN_COUNT =  OLDS.TSUSAN_COUNT")
            sb.AppendLine("  AND S.YUKO_FLAG    =  1")

            log4.Info("終了")

            Return typDba.ExecRTbl(sb.ToString)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' 車検検索オプション結果件数情報(ヘッドライト)を取得する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' <list type="bullet">
    ''' </list>
    ''' </remarks>
    Private Function SelectShinsaH(ByRef typDba As DBAccess) As DataTable
        ' Headlight variant. Here H is the measurement table and HOAN is the judgement table, the
        ' reverse of the aliases in the other variants, so edits copied between them must swap the
        ' names.
        Dim sb As New StringBuilder

        Try
            log4.Info("開始")

            sb.AppendLine(" SELECT")
            sb.AppendLine("     H.*")
            sb.AppendLine(" FROM")
            sb.AppendLine("     T_HOAN_SHINSA        HOAN")
            sb.AppendLine("     ,T_HOAN_SOKUTEI_H    H")
            sb.AppendLine("     ,(")
            sb.AppendLine("          SELECT")
            sb.AppendLine("              MAX(OLD.TSUSAN_COUNT) AS TSUSAN_COUNT")
            sb.AppendLine("          FROM")
            sb.AppendLine("              T_HOAN_SHINSA       OLD")
            sb.AppendLine("              ,T_HOAN_SOKUTEI_H   OH")
            sb.AppendLine("          WHERE 1 = 1")
            sb.AppendLine("           AND OLD.JIMUSHO_CODE =  " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("           AND OLD.SHAKEN_ID    =  " & m_lngShakenId)
            sb.AppendLine("           AND OLD.TSUSAN_COUNT <= " & m_lngTsusanCount)
            sb.AppendLine("           AND OLD.OPTION_NO    =  " & m_lngOptionNo)
            sb.AppendLine("           AND OLD.PAY_COUNT    =  " & m_lngPayCount)
            sb.AppendLine("           AND OLD.RESULT_H     <  30")
            sb.AppendLine("           AND OH.JIMUSHO_CODE  =  OLD.JIMUSHO_CODE")
            sb.AppendLine("           AND OH.SHAKEN_ID     =  OLD.SHAKEN_ID")
            sb.AppendLine("           AND OH.TSUSAN_COUNT  =  OLD.TSUSAN_COUNT")
            sb.AppendLine("           AND OH.YUKO_FLAG     =  1")
            sb.AppendLine("      ) OLDH")
            sb.AppendLine(" WHERE 1 = 1")
            sb.AppendLine("  AND HOAN.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("  AND HOAN.SHAKEN_ID    = " & m_lngShakenId)
            sb.AppendLine("  AND HOAN.TSUSAN_COUNT = " & m_lngTsusanCount)
            sb.AppendLine("  AND HOAN.OPTION_NO    = " & m_lngOptionNo)
            sb.AppendLine("  AND HOAN.PAY_COUNT    =  " & m_lngPayCount)
            sb.AppendLine("  AND H.JIMUSHO_CODE =  HOAN.JIMUSHO_CODE")
            sb.AppendLine("  AND H.SHAKEN_ID    =  HOAN.SHAKEN_ID")
            sb.AppendLine("  AND H.TSUSAN_COUNT <= HOAN.TSUSAN_COUNT")
            sb.AppendLine("  AND H.TSUSAN_COUNT =  OLDH.TSUSAN_COUNT")
            sb.AppendLine("  AND H.YUKO_FLAG    =  1")

            log4.Info("終了")

            Return typDba.ExecRTbl(sb.ToString)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 車検検索オプション結果件数情報(排出ガス)を取得する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Private Function SelectShinsaDSPM(ByRef typDba As DBAccess) As DataTable
        ' DS/PM variant using RESULT_DSPM. Besides SHOKUIN_ID, the OP_TYPE of its first row
        ' selects the emission label in both SetFutekigoList routines, and getFutekigoFullList
        ' reloads only this measurement table.
        Dim sb As New StringBuilder

        Try
            log4.Info("開始")

            sb.AppendLine(" SELECT")
            sb.AppendLine("     DSPM.*")
            sb.AppendLine(" FROM")
            sb.AppendLine("     T_HOAN_SHINSA            H")
            sb.AppendLine("     ,T_HOAN_SOKUTEI_DSPM     DSPM")
            sb.AppendLine("     ,(")
            sb.AppendLine("          SELECT")
            sb.AppendLine("              MAX(OLD.TSUSAN_COUNT) AS TSUSAN_COUNT")
            sb.AppendLine("          FROM")
            sb.AppendLine("              T_HOAN_SHINSA           OLD")
            sb.AppendLine("              ,T_HOAN_SOKUTEI_DSPM    ODSPM")
            sb.AppendLine("          WHERE 1 = 1")
            sb.AppendLine("           AND OLD.JIMUSHO_CODE    =  " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("           AND OLD.SHAKEN_ID       =  " & m_lngShakenId)
            sb.AppendLine("           AND OLD.TSUSAN_COUNT    <= " & m_lngTsusanCount)
            sb.AppendLine("           AND OLD.OPTION_NO       =  " & m_lngOptionNo)
            sb.AppendLine("           AND OLD.PAY_COUNT       =  " & m_lngPayCount)
            sb.AppendLine("           AND OLD.RESULT_DSPM     <  30")
            sb.AppendLine("           AND ODSPM.JIMUSHO_CODE  =  OLD.JIMUSHO_CODE")
            sb.AppendLine("           AND ODSPM.SHAKEN_ID     =  OLD.SHAKEN_ID")
            sb.AppendLine("           AND ODSPM.TSUSAN_COUNT  =  OLD.TSUSAN_COUNT")
            sb.AppendLine("           AND ODSPM.YUKO_FLAG     =  1")
            sb.AppendLine("      ) OLDDSPM")
            sb.AppendLine(" WHERE 1 = 1")
            sb.AppendLine("  AND H.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("  AND H.SHAKEN_ID    = " & m_lngShakenId)
            sb.AppendLine("  AND H.TSUSAN_COUNT = " & m_lngTsusanCount)
            sb.AppendLine("  AND H.OPTION_NO    = " & m_lngOptionNo)
            sb.AppendLine("  AND H.PAY_COUNT    = " & m_lngPayCount)
            sb.AppendLine("  AND DSPM.JIMUSHO_CODE =  H.JIMUSHO_CODE")
            sb.AppendLine("  AND DSPM.SHAKEN_ID    =  H.SHAKEN_ID")
            sb.AppendLine("  AND DSPM.TSUSAN_COUNT <= H.TSUSAN_COUNT")
            sb.AppendLine("  AND DSPM.TSUSAN_COUNT =  OLDDSPM.TSUSAN_COUNT")
            sb.AppendLine("  AND DSPM.YUKO_FLAG    =  1")

            log4.Info("終了")

            Return typDba.ExecRTbl(sb.ToString)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' 車検検索オプション結果件数情報(排ガス)を取得する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Private Function SelectShinsaX(ByRef typDba As DBAccess) As DataTable
        ' Exhaust variant using RESULT_X, following the same latest-valid-count rule as
        ' SelectShinsaA.
        Dim sb As New StringBuilder

        Try
            log4.Info("開始")

            sb.AppendLine(" SELECT")
            sb.AppendLine("     X.*")
            sb.AppendLine(" FROM")
            sb.AppendLine("     T_HOAN_SHINSA        H")
            sb.AppendLine("     ,T_HOAN_SOKUTEI_X    X")
            sb.AppendLine("     ,(")
            sb.AppendLine("          SELECT")
            sb.AppendLine("              MAX(OLD.TSUSAN_COUNT) AS TSUSAN_COUNT")
            sb.AppendLine("          FROM")
            sb.AppendLine("              T_HOAN_SHINSA       OLD")
            sb.AppendLine("              ,T_HOAN_SOKUTEI_X   OX")
            sb.AppendLine("          WHERE 1 = 1")
            sb.AppendLine("           AND OLD.JIMUSHO_CODE =  " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("           AND OLD.SHAKEN_ID    =  " & m_lngShakenId)
            sb.AppendLine("           AND OLD.TSUSAN_COUNT <= " & m_lngTsusanCount)
            sb.AppendLine("           AND OLD.OPTION_NO    =  " & m_lngOptionNo)
            sb.AppendLine("           AND OLD.PAY_COUNT    =  " & m_lngPayCount)
            sb.AppendLine("           AND OLD.RESULT_X     <  30")
            sb.AppendLine("           AND OX.JIMUSHO_CODE  =  OLD.JIMUSHO_CODE")
            sb.AppendLine("           AND OX.SHAKEN_ID     =  OLD.SHAKEN_ID")
            sb.AppendLine("           AND OX.TSUSAN_COUNT  =  OLD.TSUSAN_COUNT")
            sb.AppendLine("           AND OX.YUKO_FLAG     =  1")
            sb.AppendLine("      ) OLDX")
            sb.AppendLine(" WHERE 1 = 1")
            sb.AppendLine("  AND H.JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimushoCode))
            sb.AppendLine("  AND H.SHAKEN_ID    = " & m_lngShakenId)
            sb.AppendLine("  AND H.TSUSAN_COUNT = " & m_lngTsusanCount)
            sb.AppendLine("  AND H.OPTION_NO    = " & m_lngOptionNo)
            sb.AppendLine("  AND H.PAY_COUNT    =  " & m_lngPayCount)
            sb.AppendLine("  AND X.JIMUSHO_CODE =  H.JIMUSHO_CODE")
            sb.AppendLine("  AND X.SHAKEN_ID    =  H.SHAKEN_ID")
            sb.AppendLine("  AND X.TSUSAN_COUNT <= H.TSUSAN_COUNT")
            sb.AppendLine("  AND X.TSUSAN_COUNT =  OLDX.TSUSAN_COUNT")
            sb.AppendLine("  AND X.YUKO_FLAG    =  1")

            log4.Info("終了")

            Return typDba.ExecRTbl(sb.ToString)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function
End Class
