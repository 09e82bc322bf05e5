' Turns a vehicle-inspection notice barcode string into one row of display text. Callers set Code,
' plus Connection and JimushoCode before building the table. CheckCodeShikibetsu checks the string
' through QRcodeManager and records its 6-character header in CodeKind, or puts message C600-E005
' in ErrorMessage. EditCode() splits the string into a table through QRcodeManager and opens one
' DBAccess connection. It then runs each item through the private helpers, most of which look text
' up in the code master through the EditCode(group, list, ...) overload, and writes the results
' into the single row of CodeNaiyo.
Imports System
Imports System.Globalization
Imports System.Reflection
Imports System.Text


''' <summary>
''' 車検通知書コード管理クラス
''' </summary>
''' <remarks></remarks>
Public Class TsuchiCodeManager

    'ログ取得部品(log4net)
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger( _
                                System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    '定数
    '※DBのコードマスタテーブルより定義
    Private Const cstC600_E005 As String = "C600-E005" 'バーコードが正しくありません。
    ''' <summary>
    ''' Code master group for the stamp pattern; DakokuChange reads its Sub_text1 (intSub 1) as the
    ''' marker that wraps the stamped content.
    ''' </summary>
    Private Const cstC001 As String = "C001"           '経路
    ''' <summary>
    ''' Group used for item 3 of the split table, read through its List_text.
    ''' </summary>
    Private Const cstC003 As String = "C003"           '受検区分
    ''' <summary>
    ''' Group for the mileage unit; Mileage looks up item 19 here and appends the List_text after
    ''' the distance.
    ''' </summary>
    Private Const cstC006 As String = "C006"           '単位
    ''' <summary>
    ''' Group for item 20 of the split table, stored in the SHORUI_DOITSU column.
    ''' </summary>
    Private Const cstC007 As String = "C007"           '種類区分
    ''' <summary>
    ''' Group for the judgement in item 7; EditCode() reads List_text or Sub_text1 depending on the
    ''' header in item 0.
    ''' </summary>
    Private Const cstC009 As String = "C009"           '判定

    ''※その他定数
    Private Const cstSlash As String = "/"             '年月日
    Private Const cstColon As String = ":"             '時分秒
    Private Const cstDash As String = "-"              '車台番号区切文字
    Private Const cstSpaceZ As String = "　"           '空白文字(全角)
    Private Const cstSpaceH As String = " "            '空白文字(半角)
    ''' <summary>
    ''' Prefix for a 1-character registration number in NoPlateBango, so that shorter numbers are
    ''' padded out with these mask characters.
    ''' </summary>
    Private Const cstTorokuNo1 As String = "・・ ・"   '登録No.マスク文字1
    ''' <summary>
    ''' Prefix for a 2-character registration number in NoPlateBango.
    ''' </summary>
    Private Const cstTorokuNo2 As String = "・・ "     '登録No.マスク文字2
    ''' <summary>
    ''' Prefix for a 3-character registration number; NoPlateBango also puts a half-width space
    ''' after its first character.
    ''' </summary>
    Private Const cstTorokuNo3 As String = "・"        '登録No.マスク文字3
    ''' <summary>
    ''' Appended to the mileage digits in Mileage, so "123" is shown as "12300".
    ''' </summary>
    Private Const cst00 As String = "00"               '時間コード「00」

    '会場名
    Private m_strJimushoCode As String
    '車検通知書コード
    Private m_strCode As String
    '車検通知書コード種別
    Private m_strCodeKind As String
    'DB接続
    Private m_strConnection As String
    '車検通知書コードテーブル
    Private m_dtCodeNaiyo As DataTable
    'メッセージ内容
    Private m_strMsg As String

    ''' <summary>
    ''' [属性]会場名
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public WriteOnly Property JimushoCode() As String
        Set(ByVal value As String)
            ' Read only by EditCourse, where it is the second key of the course lookup; it must be
            ' set before EditCode() or the course name comes back from a lookup with this key
            ' unset.
            m_strJimushoCode = value
        End Set
    End Property

    ''' <summary>
    ''' [属性]車検通知書コード
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public WriteOnly Property Code() As String
        Set(ByVal value As String)
            ' Raw barcode string read by both CheckCodeShikibetsu and EditCode(); each of them
            ' tests it for null or empty before anything else.
            m_strCode = value
        End Set
    End Property

    ''' <summary>
    ''' [属性(ReadOnly)]車検通知書コード種別
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CodeKind() As String
        Get
            ' Written only by CheckCodeShikibetsu when one of its four accepted headers matches; a
            ' failed check leaves the previous value in place.
            Return m_strCodeKind
        End Get
    End Property

    ''' <summary>
    ''' [属性]接続文字列
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public WriteOnly Property Connection() As String
        Set(ByVal value As String)
            ' Passed to the DBAccess constructor at the start of EditCode(), so it must be set
            ' before that call.
            m_strConnection = value
        End Set
    End Property

    ''' <summary>
    ''' [属性(ReadOnly)]車検通知書コードテーブル
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CodeNaiyo() As DataTable
        Get
            ' Replaced by a new one-row table on each EditCode() call; before the first call it is
            ' Nothing.
            Return m_dtCodeNaiyo
        End Get
    End Property

    ''' <summary>
    ''' [属性(ReadOnly)]エラーメッセージ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ErrorMessage() As String
        Get
            ' Written only on the failure paths of CheckCodeShikibetsu; a later success does not
            ' clear it, and the exception path does not set it.
            Return m_strMsg
        End Get
    End Property

    ''' <summary>
    ''' [メソッド]車検通知書コードの識別
    ''' </summary>
    ''' <returns>長整数型(0:OK,-1:NG)</returns>
    ''' <remarks></remarks>
    Public Function CheckCodeShikibetsu() As Long

        ' Both QRcodeManager calls below are given the same raw m_strCode: Decryption for the
        ' check digit and DecryptionDt for the column count.
        Dim qrMng As New QRcodeManager()
        Dim dt As New DataTable
        Dim strHead As String = String.Empty
        Dim strTenkai As String = String.Empty

        Try
            '開始ログ
            log4.Info("開始")

            ' Every early return before the header switch hands back this NG value together with
            ' message C600-E005, so the caller sees one result for every kind of rejection.
            Dim lngRet As Long = CommonConst.Result.NG

            ' バーコード文字列が未設定の場合
            If (Utility.IsNull(m_strCode) = True) Then

                m_strMsg = MessageFileManager.GetMessage(cstC600_E005)

                ' 処理終了ログ
                log4.Debug(Replace("戻り値={0}", "{0}", lngRet.ToString))
                log4.Info("終了")

                Return lngRet
            End If

            ''復号化
            strTenkai = qrMng.Decryption(m_strCode)

            '' チェックデジットチェック
            Dim blRet = Utility.CheckCheckDigit(strTenkai)
            ' The check digit is verified on the string returned by Decryption, before the string
            ' is split; if it fails, the split is not attempted.
            If (blRet = False) Then
                m_strMsg = MessageFileManager.GetMessage(cstC600_E005)
                ' 処理終了ログ
                log4.Debug(Replace("戻り値={0}", "{0}", lngRet.ToString))
                log4.Info("終了")

                Return lngRet
            End If

            '' 分解する
            dt = qrMng.DecryptionDt(m_strCode)
            ' DecryptionDt is run on the raw m_strCode, not on strTenkai; a table with no rows
            ' counts as an unreadable barcode.
            If dt.Rows.Count < 1 Then
                m_strMsg = MessageFileManager.GetMessage(cstC600_E005)
                ' 処理終了ログ
                log4.Debug(Replace("戻り値={0}", "{0}", lngRet.ToString))
                log4.Info("終了")

                Return lngRet
            End If

            ' データテーブルの内容
            If dt.Columns.Count <> (25 + 1) Then
                ' The split table must have exactly 26 columns (25 + 1); any other count is
                ' rejected with the same message as the other failures.
                m_strMsg = MessageFileManager.GetMessage(cstC600_E005)
                ' 処理終了ログ
                log4.Debug(Replace("戻り値={0}", "{0}", lngRet.ToString))
                log4.Info("終了")

                Return lngRet
            End If

            ' ヘッダ
            strHead = Mid(m_strCode, 1, 6)

            ' 確認
            Select Case strHead
                ' The header is the first 6 characters of the raw code (Mid is 1-based), so
                ' "#KN002…" gives "#KN002". Each accepted header is copied into CodeKind and the
                ' method returns 0. EditCode() later compares item 0 against the same four values.
                Case "#HN002"
                    m_strCodeKind = "#HN002"
                    ' 処理終了ログ
                    log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
                    log4.Info("終了")

                    Return 0

                Case "#KN002"
                    m_strCodeKind = "#KN002"
                    ' 処理終了ログ
                    log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
                    log4.Info("終了")

                    Return 0

                Case "#HK002"
                    m_strCodeKind = "#HK002"
                    ' 処理終了ログ
                    log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
                    log4.Info("終了")

                    Return 0

                Case "#KW002"
                    m_strCodeKind = "#KW002"
                    ' 処理終了ログ
                    log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
                    log4.Info("終了")

                    Return 0

                ' Any other header, including a code shorter than 6 characters, is rejected. The
                ' literal -1 is returned here, and the log line reports it as the NG constant.
                Case Else
                    m_strMsg = MessageFileManager.GetMessage(cstC600_E005)
                    log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
                    log4.Info("終了")
                    Return -1
            End Select

        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)
            ' Exceptions are logged at Fatal and passed on to the caller; ErrorMessage is not set
            ' on this path.
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' [メソッド]車検通知書コードテーブル作成
    ''' </summary>
    ''' <param name="dt">作成テーブル</param>
    ''' <remarks></remarks>
    Private Sub CreateDataTable(ByRef dt As DataTable)
        ' Clear removes only rows. The columns are added on each call, so a second call on the
        ' same table would throw, because Columns.Add rejects a name that already exists.
        ' EditCode() always passes a new table.
        Try
            '開始ログ
            log4.Info("開始")

            '各テーブルへの初期処理
            dt.Clear()

            '車検通知テーブル用
            With dt.Columns
                ' These 20 columns are written by name in EditCode(), so a renamed column must be
                ' renamed there too. Only the two count columns are Long. The empty row added
                ' after them is the Rows(0) that EditCode() fills in.
                .Add("CODE", GetType(String))               '車検通知書コード
                .Add("TSUSAN_COUNT", GetType(Long))         '通算受付回数
                .Add("ENTER_COUNT", GetType(Long))          '通算入庫回数
                .Add("KENSA_KIND", GetType(String))         '呼称
                .Add("COURSE", GetType(String))             '経路
                .Add("HANTEI_DATETIMTE", GetType(String))   '判定日時
                .Add("HANTEI", GetType(String))             '判定
                .Add("SHAFT_FRONT", GetType(String))        'シャフトナンバー(フロント)
                .Add("SHAFT_REAR", GetType(String))         'シャフトナンバー(リア)
                .Add("SHADAI_NO", GetType(String))          '車台No.打刻
                .Add("SERIAL_NO", GetType(String))          '車台No.
                .Add("GENDOKI_KATASHIKI", GetType(String))  '原動機型式
                .Add("GENDOKI_DOITSU", GetType(String))     '原動機型式同一
                .Add("NO_PLATE", GetType(String))           'ナンバープレート
                .Add("MILEAGE", GetType(String))            '走行距離
                .Add("SHORUI_DOITSU", GetType(String))      '書類同一
                .Add("KATASHIKI_SHITEI", GetType(String))   '型式指定
                .Add("RUIBETSU_KUBUN", GetType(String))     '(型式指定)類別区分
                .Add("OPTION_TOTAL", GetType(String))       'オプション機器審査
                .Add("OPTION_NO", GetType(String))          'No.
            End With
            '新規行作成
            dt.Rows.Add()

            '終了ログ
            log4.Info("終了")

        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' [メソッド]コードマスタ中身取得(任意の桁を指定)
    ''' </summary>
    ''' <param name="strGroupId">グループID(検索キー)</param>
    ''' <param name="strListCode">リストコード(検索キー)</param>
    ''' <param name="typDba">DBアクセスクラス</param>
    ''' <param name="intSub">戻す桁数(検索キー)</param>
    ''' <returns>コード内容</returns>
    ''' <remarks></remarks>
    Public Function EditCode(ByVal strGroupId As String, _
                             ByVal strListCode As String, _
                             ByRef typDba As DBAccess, _
                             Optional ByVal intSub As Integer = 0) As String

        ' The fields of TblMCode after SelectItemList are what this method returns; lngRet is
        ' stored but does not choose the result.
        Dim tblCode As New TblMCode
        Dim lngRet As Long = CommonConst.Result.OK

        Try
            '開始ログ
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", _
                                       "strGroupId"), "{1}", strGroupId))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", _
                                       "strListCode"), "{1}", strListCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", _
                                       "intSub"), "{1}", intSub.ToString))
            'グループID(検索キー)、リストコード(検索キー)が未設定の場合、処理をせず復帰
            If (Utility.IsNull(strGroupId) Or _
                Utility.IsNull(strListCode)) Then

                ' 処理終了ログ
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                ' A blank group or list code skips the lookup and returns an empty string.
                ' DakokuChange reads an empty result as "no pattern found" and keeps its input.
                log4.Info("終了")

                Return String.Empty
            End If

            tblCode.Group_id = strGroupId
            tblCode.List_code = strListCode
            lngRet = tblCode.SelectItemList(typDba)


            ' intSub picks the text field: 1 gives Sub_text1, 2 gives Sub_text2, 3 gives
            ' Sub_text3, and any other value, including the default 0, gives List_text. For
            ' example, the judgement of a "#KN002" code is looked up with intSub 1 and so shows
            ' Sub_text1.
            Select Case intSub
                Case 1
                    '「会場ID＋コード」の場合
                    '処理終了ログ
                    log4.Debug(Replace("戻り値={0}", "{0}", tblCode.Sub_text1))
                    log4.Info("終了")

                    Return tblCode.Sub_text1
                Case 2
                    '「リストコード＋詳細」の場合
                    '処理終了ログ
                    log4.Debug(Replace("戻り値={0}", "{0}", tblCode.Sub_text2))
                    log4.Info("終了")

                    Return tblCode.Sub_text2
                Case 3
                    '「リストコード＋テキスト」の場合
                    '処理終了ログ
                    log4.Debug(Replace("戻り値={0}", "{0}", tblCode.Sub_text3))
                    log4.Info("終了")

                    Return tblCode.Sub_text3
                Case Else
                    '「リストコード＋テキスト」の場合
                    '処理終了ログ
                    log4.Debug(Replace("戻り値={0}", "{0}", tblCode.List_text))
                    log4.Info("終了")

                    Return tblCode.List_text
            End Select


        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)

            ' 処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", strListCode))
            log4.Info("終了")

            ' On any exception the list code itself is returned, so the caller shows the raw code
            ' instead of failing.
            Return strListCode
        End Try

    End Function

    ''' <summary>
    ''' [メソッド]検査区分名取得
    ''' </summary>
    ''' <param name="strCourseId">検査区分</param>
    ''' <param name="typDba">DBアクセスクラス</param>
    ''' <returns>検査区分名</returns>
    ''' <remarks></remarks>
    Private Function EditCourse(ByVal strCourseId As String, _
                                ByVal typDba As DBAccess) As String

        ' The course is found by the pair of m_strJimushoCode and the course id. The status from
        ' SelectCourseRecord is not tested, and whatever Course_name holds afterwards is returned.
        Dim tblCourse As New TblMShinsaCourse
        Dim lngRet As Long = CommonConst.Result.OK

        Try
            '開始ログ
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", _
                                       "strCourseId"), "{1}", strCourseId))
            tblCourse.Jimusho_code = m_strJimushoCode
            tblCourse.Course_id = strCourseId

            lngRet = tblCourse.SelectCourseRecord(typDba)
            '処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", tblCourse.Course_name))
            log4.Info("終了")
            '検査区分を返却
            Return tblCourse.Course_name

        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)

            ' 処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
            log4.Info("終了")

            ' Any exception gives an empty course name; unlike EditCode(), this method does not
            ' pass the exception on.
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' [メソッド]判定日時和暦取得
    ''' </summary>
    ''' <param name="datDate">日付型</param>
    ''' <returns>和暦(判定日時のみ)</returns>
    ''' <remarks></remarks>
    Private Function WarekiDate(ByVal datDate As Date) As String
        ' 日付型を参照
        Dim w As New JapaneseCalendar()

        Dim datTarget As Date
        Dim strYear As String = String.Empty
        Dim strResultDate As String
        Try
            '開始ログ
            log4.Info("開始")

            If (datDate.ToString().Length = 0) Then
                '処理終了ログ
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                log4.Info("終了")

                Return String.Empty
            End If

            datTarget = datDate
            ' JapaneseCalendar numbers its eras 1 to 5, from Meiji to Reiwa. Any other value
            ' leaves the era prefix empty, and only the year number is shown.
            Select Case w.GetEra(datTarget)
                Case 1
                    strYear = "明治"
                Case 2
                    strYear = "大正"
                Case 3
                    strYear = "昭和"
                Case 4
                    strYear = "平成"
                Case 5
                    strYear = "令和"
            End Select
            ' The year is not zero-padded, but the month and day are, so a date in the first year
            ' of Reiwa in May gives "令和1年05月01日".
            strResultDate = strYear & w.GetYear(datTarget) & Format(datTarget, "年MM月dd日")

            '処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", strResultDate))
            log4.Info("終了")

            Return strResultDate

        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)

            ' 処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
            log4.Info("終了")

            Return String.Empty
        End Try


    End Function

    ''' <summary>
    ''' [メソッド]日付型判定日時作成
    ''' </summary>
    ''' <param name="strTargetDate">日付文字列</param>
    ''' <param name="strTargetTime">時間文字列</param>
    ''' <param name="strResultDate">戻す文字列</param>
    ''' <remarks></remarks>
    Private Sub EditDateTime(ByVal strTargetDate As String, _
                             ByVal strTargetTime As String, _
                             ByRef strResultDate As String)

        ' 日付に編集する
        Dim w As New JapaneseCalendar()
        Dim datDate As Date
        Dim strDate As String = String.Empty

        Dim strTmpDate As String = String.Empty
        Dim strTmpTime As String = String.Empty
        Dim strYear As String = String.Empty

        Try
            '開始ログ
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strTargetDate"), "{1}", strTargetDate))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strTargetTime"), "{1}", strTargetTime))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strResultDate"), "{1}", strResultDate))

            ' Only when both parts are blank is the result empty and parsing skipped; a single
            ' missing part is still parsed below.
            If (Utility.IsNull(strTargetDate) And Utility.IsNull(strTargetTime) = True) Then
                strResultDate = String.Empty
                '処理終了ログ
                log4.Info("終了")

                Exit Sub
            End If

            If (Utility.IsNull(strTargetDate) = False) Then
                ' An 8-character date "YYYYMMDD" becomes "YYYY/MM/DD"; Mid(…, 7) takes everything
                ' from the seventh character, so extra characters stay in the day part.
                strTmpDate = Mid(strTargetDate, 1, 4) & cstSlash & Mid(strTargetDate, 5, 2) & cstSlash & Mid(strTargetDate, 7)
            End If


            If (Utility.IsNull(strTargetTime) = False) Then
                ' A 6-character time "093015" becomes "09:30:15" in the same way, with everything
                ' from the fifth character taken as seconds.
                strTmpTime = Mid(strTargetTime, 1, 2) & cstColon & Mid(strTargetTime, 3, 2) & cstColon & Mid(strTargetTime, 5)
            End If

            ' The date and time text are joined with a half-width space and parsed by CDate under
            ' the current culture; text it cannot read throws and ends in the Catch below.
            strDate = strTmpDate & cstSpaceH & strTmpTime

            ' 日付型に変換
            datDate = CDate(strDate)

            Select Case w.GetEra(datDate)
                Case 1
                    strYear = "明治"
                Case 2
                    strYear = "大正"
                Case 3
                    strYear = "昭和"
                Case 4
                    strYear = "平成"
                Case 5
                    strYear = "令和"
            End Select


            ' The result has two lines: the era date, then a CRLF and the time as "HH時mm分".
            ' Seconds are parsed but not shown.
            strResultDate = strYear & w.GetYear(datDate) & Format(datDate, "年MM月dd日") & vbCrLf & Format(datDate, "HH時mm分")

            '処理終了ログ
            log4.Info("終了")

        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)

            ' Any parse or formatting failure hands back an empty string through the ByRef
            ' parameter.
            strResultDate = String.Empty
        End Try


    End Sub

    ''' <summary>
    ''' [メソッド]打刻パターンコード編集
    ''' </summary>
    ''' <param name="strDakoku">判定</param>
    ''' <param name="typDba">DBアクセスクラス</param>
    ''' <returns>変換後の打刻</returns>
    ''' <remarks></remarks>
    Private Function DakokuChange(ByVal strDakoku As String, _
                                  ByVal typDba As DBAccess) As String
        Dim strResult As String = String.Empty
        Dim intLen As Integer = 0
        Dim strDakokuPatern As String = String.Empty
        Dim strDakokuNaiyo As String = String.Empty
        Dim strRet As String

        Try
            '開始ログ
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strDakoku"), "{1}", strDakoku))

            intLen = Len(strDakoku)

            ' 3桁未満の場合はそのまま
            If (intLen < 3) Then
                ' A value shorter than 3 characters cannot hold a pattern code in positions 2–3,
                ' so it is returned unchanged.
                log4.Debug(Replace("戻り値={0}", "{0}", strDakoku))
                log4.Info("終了")

                Return strDakoku
            End If

            ' Characters 2–3 are the pattern code. Only when the value is longer than 4 characters
            ' is the content taken from character 5 on; characters 1 and 4 are dropped. For
            ' example, "A12B456" gives pattern "12" and content "456", and "A12B" gives pattern
            ' "12" with no content.
            If intLen > 4 Then
                strDakokuPatern = Mid(strDakoku, 2, 2)
                strDakokuNaiyo = Mid(strDakoku, 5)
            Else
                strDakokuPatern = Mid(strDakoku, 2, 2)
            End If

            ' 打刻パターンコードを検索
            strResult = Me.EditCode(cstC001, strDakokuPatern, typDba, 1)

            ' 打刻パターンＮＧ
            If Utility.IsNull(strResult) Then
                ' If the pattern lookup comes back empty, the original value is kept so nothing is
                ' lost.
                strRet = strDakoku
            Else
                ' The Sub_text1 marker is written on both sides of the content, so marker "*" and
                ' content "456" give "*456*".
                strRet = strResult & strDakokuNaiyo & strResult
            End If

            ' 処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            log4.Info("終了")

            Return strRet

        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)

            ' 処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", strDakoku))
            log4.Info("終了")

            Return strDakoku

        End Try


    End Function

    ''' <summary>
    ''' [メソッド]文字列の折り返し(半角→全角)
    ''' </summary>
    ''' <param name="strTarget">対象文字数</param>
    ''' <param name="intLen">一行の全角文字数</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function EtrString(ByVal strTarget As String, ByVal intLen As Integer) As String

        ' Code page 932 (Shift_JIS) counts half-width characters as 1 byte and full-width
        ' characters as 2, so intLen is measured in half-width cells.
        Dim enc As Encoding = Encoding.GetEncoding(932)
        Dim process As String = strTarget
        Dim max As Integer = intLen
        Dim sbText As StringBuilder = New StringBuilder()
        Dim count As Integer = 0
        Try
            '開始ログ
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", _
                       "strTarget"), "{1}", strTarget))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", _
                                       "intLen"), "{1}", intLen.ToString))

            ' Text that already fits in max bytes is returned unchanged.
            If enc.GetByteCount(strTarget) <= max Then

                log4.Debug(Replace("戻り値={0}", "{0}", strTarget))
                log4.Info("終了")

                Return strTarget
            ElseIf strTarget.Length = enc.GetByteCount(strTarget) Then
                If strTarget.Length > max Then

                    process = strTarget.Insert(max, vbCrLf)

                End If
                GoTo end1
            End If
            ' Mixed-width text goes to the loop at kaigyo, which builds the first line one
            ' character at a time.
            GoTo kaigyo

' Appends the next character to the first line and advances count; control then returns to the
' test at kaigyo.
dberror:
            sbText.Append(strTarget.Chars(count).ToString())

            count += 1

kaigyo:
            ' Keeps appending while the next character still fits in max bytes. Because the whole
            ' string is known to exceed max, the test fails before count passes the end. Then a
            ' CRLF and the rest of the string are added, so there is only one break. For example,
            ' "あいう" (6 bytes) with max 4 gives "あい", a CRLF, then "う".
            If enc.GetByteCount(sbText.ToString()) + enc.GetByteCount(CStr(strTarget.Chars(count))) <= max Then
                GoTo dberror
            Else
                sbText.Append(vbCrLf)

                process = sbText.Append(strTarget.Substring(count)).ToString()

            End If
end1:


            '処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", process))
            log4.Info("終了")

            Return process

        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)
            log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
            log4.Info("終了")

            ' Any exception in the wrapping gives an empty string, not the original text.
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' [メソッド]登録No.変換
    ''' </summary>
    ''' <param name="strBango">登録No.</param>
    ''' <returns>変換後登録No.</returns>
    ''' <remarks></remarks>
    Private Function NoPlateBango(ByVal strBango As String) As String
        Dim strResult As String
        Try
            '開始ログ
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strBango"), "{1}", strBango))

            ' The format depends on the length: 1 or 2 characters get the matching mask prefix; 3
            ' characters get mask 3 and a space after the first character, so "123" becomes "・1
            ' 23"; 4 characters get a dash in the middle, so "1234" becomes "12-34". Any other
            ' length, including 0, gives an empty string.
            Select Case strBango.Length
                Case 1
                    strResult = cstTorokuNo1 & strBango
                Case 2
                    strResult = cstTorokuNo2 & strBango
                Case 3
                    strResult = cstTorokuNo3 & strBango.Insert(1, cstSpaceH)
                Case 4
                    strResult = strBango.Insert(2, cstDash)
                Case Else
                    strResult = String.Empty
            End Select

            ' 処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", strResult))
            log4.Info("終了")

            Return strResult

        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)

            ' 処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
            log4.Info("終了")

            Return String.Empty
        End Try

    End Function

    ''' <summary>
    ''' [メソッド]ナンバープレート作成
    ''' </summary>
    ''' <param name="strShikyoku">車両番号(支局)</param>
    ''' <param name="strBunrui">車両番号(分類)</param>
    ''' <param name="strKana">車両番号(ひらがな)</param>
    ''' <param name="strBango">登録No.</param>
    ''' <returns>ナンバープレート</returns>
    ''' <remarks></remarks>
    Private Function NoPlate(ByVal strShikyoku As String, _
                             ByVal strBunrui As String, _
                             ByVal strKana As String, _
                             ByVal strBango As String) As String
        '戻り値
        Dim strResult As String = String.Empty
        Dim strResultBef As String = String.Empty
        Dim strResultAft As String = String.Empty

        Try
            '開始ログ
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShikyoku"), "{1}", strShikyoku))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strBunrui"), "{1}", strBunrui))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strKana"), "{1}", strKana))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strBango"), "{1}", strBango))

            ' The first line joins the two parts with a full-width space and ends with a CRLF. If
            ' only one part is present, that part alone is used. If both are blank, there is no
            ' first line at all.
            If (Utility.IsNull(strShikyoku) = False And Utility.IsNull(strBunrui) = False) Then
                strResultBef = strShikyoku & cstSpaceZ & strBunrui & vbCrLf
            ElseIf (Utility.IsNull(strShikyoku) = False) Then
                strResultBef = strShikyoku & vbCrLf
            ElseIf (Utility.IsNull(strBunrui) = False) Then
                strResultBef = strBunrui & vbCrLf
            End If

            ' The second line pairs the kana with the number already formatted by NoPlateBango. It
            ' has no trailing CRLF, so the plate text is at most two lines.
            If (Utility.IsNull(strKana) = False And Utility.IsNull(strBango) = False) Then
                strResultAft = strKana & cstSpaceZ & strBango
            ElseIf (Utility.IsNull(strKana) = False) Then
                strResultAft = strKana
            ElseIf (Utility.IsNull(strBango) = False) Then
                strResultAft = strBango
            End If

            strResult = strResultBef & strResultAft

            ' 処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", strResult))
            log4.Info("終了")

            Return strResult

        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)

            ' 処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
            log4.Info("終了")

            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' [メソッド]走行距離作成
    ''' </summary>
    ''' <param name="strMileage">距離</param>
    ''' <param name="strUnit">単位</param>
    ''' <param name="typDba">DBアクセスクラス</param>
    ''' <returns>走行距離</returns>
    ''' <remarks></remarks>
    Private Function Mileage(ByVal strMileage As String, _
                             ByVal strUnit As String, _
                             ByVal typDba As DBAccess) As String
        Dim strResult As String = String.Empty
        Dim strResultBef As String = String.Empty
        Dim strResultAft As String = String.Empty
        Try
            '開始ログ
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strMileage"), "{1}", strMileage))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strUnit"), "{1}", strUnit))

            ' A blank distance returns empty without looking up the unit, so a unit on its own is
            ' never shown.
            If (Utility.IsNull(strMileage) = True) Then
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                log4.Info("終了")

                Return String.Empty
            End If

            strResultBef = strMileage & cst00

            ' If the unit lookup throws, EditCode returns the unit code itself, so the code
            ' appears after the space in place of the unit text.
            strResultAft = Me.EditCode(cstC006, strUnit, typDba)

            strResult = strResultBef & cstSpaceH & strResultAft

            ' 処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", strResult))
            log4.Info("終了")

            Return strResult

        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)

            ' 処理終了ログ
            log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
            log4.Info("終了")

            Return String.Empty
        End Try

    End Function

    ''' <summary>
    ''' [メソッド]コード編集（エントリポイント）
    ''' </summary>
    ''' <returns>長整数型(0:OK,-1:NG)</returns>
    ''' <remarks></remarks>
    Public Function EditCode() As Long
        ' One DBAccess connection is shared by every lookup below, and the Finally block closes it
        ' on every exit.
        Dim typDba As New DBAccess(m_strConnection)
        Dim qrMng As New QRcodeManager()
        Dim dtResult As New DataTable
        Dim strKenssaKubun As String = String.Empty
        Dim strCource As String = String.Empty
        Dim strHantei As String = String.Empty
        Dim strHandeiDate As String = String.Empty
        Dim strGendokiKatashiki As String = String.Empty
        Dim strShadaiNo As String = String.Empty
        Dim strGendokiKatashikiDouitsu As String = String.Empty
        Dim strNoPlate As String = String.Empty
        Dim strNoPlateBango As String = String.Empty
        Dim strMileage As String = String.Empty
        Dim strShoruiDoitsu As String = String.Empty
        Dim strTokushuShadai As String = String.Empty
        Dim strOptionSpecific As String = String.Empty
        Dim strTokushuNo As String = String.Empty

        Try
            '開始ログ
            log4.Info("開始")

            'コード格納テーブル初期化
            m_dtCodeNaiyo = New DataTable
            '車検通知書コードテーブル作成
            CreateDataTable(m_dtCodeNaiyo)

            ' バーコード文字列が未設定の場合
            If (Utility.IsNull(m_strCode) = True) Then
                ' Unlike CheckCodeShikibetsu, an empty code is reported as OK here, and CodeNaiyo
                ' is left as one row with every column empty.
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
                Return CommonConst.Result.OK
            End If

            '復号化
            dtResult = qrMng.DecryptionDt(m_strCode).Copy()

            '取り込みデータチェック
            Utility.CheckUketsukeCode(dtResult)

            ' The connection is opened only after the split table has been copied and passed to
            ' Utility.CheckUketsukeCode; an exception from either of those skips the Open and goes
            ' to the Catch.
            typDba.Open()

            ' Only the first row of the split table is read, and its items are used by position (0
            ' through 24). If the table has no rows, Rows(0) throws and the exception is passed on
            ' to the caller.
            With dtResult.Rows(0)
                '受検区分の編集
                strKenssaKubun = Me.EditCode(cstC003, .Item(3).ToString, typDba)
                '検査区分の編集
                strCource = EditCourse(.Item(4).ToString, typDba)
                '判定日時の編集
                Me.EditDateTime(.Item(5).ToString, .Item(6).ToString, strHandeiDate)
                '判定の編集
                Select Case .Item(0).ToString
                    ' Item 0 holds the header. "#HN002" and "#HK002" show the judgement's
                    ' List_text, "#KN002" and "#KW002" show its Sub_text1, and any other header
                    ' leaves the judgement empty.
                    Case "#HN002", "#HK002"
                        strHantei = Me.EditCode(cstC009, .Item(7).ToString, typDba, 0)
                    Case "#KN002", "#KW002"
                        strHantei = Me.EditCode(cstC009, .Item(7).ToString, typDba, 1)
                    Case Else
                        strHantei = String.Empty
                End Select
                '車台No.打刻の編集
                strShadaiNo = qrMng.ChengeShadaiDakoku(typDba, .Item(10).ToString)
                '原動機型式打刻の編集
                strGendokiKatashiki = qrMng.ChengeGendokiKatashikiDakoku(typDba, .Item(12).ToString)
                ' The columns are filled from these variables whatever their names say: SHADAI_NO
                ' gets the converted stamp from item 10, SERIAL_NO gets raw item 11, and
                ' GENDOKI_KATASHIKI gets the converted value of item 12.
                strTokushuShadai = strShadaiNo
                '車台No.の編集
                strTokushuNo = .Item(11).ToString
                '原動機型式の編集
                strOptionSpecific = strGendokiKatashiki
                '原動機型式同一の編集
                strGendokiKatashikiDouitsu = Me.EditCode("C024", .Item(13).ToString, typDba)
                '登録番号の編集
                strNoPlateBango = Me.NoPlateBango(.Item(17).ToString)
                'ナンバープレート
                strNoPlate = Me.NoPlate(.Item(14).ToString, .Item(15).ToString, .Item(16).ToString, strNoPlateBango)
                '走行キロ数(走行距離)の編集
                strMileage = Me.Mileage(.Item(18).ToString, .Item(19).ToString, typDba)
                '書類同一の編集
                strShoruiDoitsu = Me.EditCode(cstC007, .Item(20).ToString, typDba)
            End With

            ' CLng on items 1 and 2 throws on text that is not a number; the Catch then passes the
            ' exception on, and the row is left only partly filled.
            With m_dtCodeNaiyo.Rows(0)
                .Item("CODE") = dtResult.Rows(0).Item(0).ToString
                .Item("TSUSAN_COUNT") = CLng(dtResult.Rows(0).Item(1).ToString)
                .Item("ENTER_COUNT") = CLng(dtResult.Rows(0).Item(2).ToString)
                .Item("KENSA_KIND") = strKenssaKubun
                .Item("COURSE") = strCource
                .Item("HANTEI_DATETIMTE") = strHandeiDate
                .Item("HANTEI") = strHantei
                .Item("SHAFT_FRONT") = dtResult.Rows(0).Item(8).ToString
                .Item("SHAFT_REAR") = dtResult.Rows(0).Item(9).ToString
                .Item("SHADAI_NO") = strTokushuShadai
                .Item("SERIAL_NO") = strTokushuNo
                .Item("GENDOKI_KATASHIKI") = strOptionSpecific
                .Item("GENDOKI_DOITSU") = strGendokiKatashikiDouitsu
                .Item("NO_PLATE") = strNoPlate
                .Item("MILEAGE") = strMileage
                .Item("SHORUI_DOITSU") = strShoruiDoitsu
                .Item("KATASHIKI_SHITEI") = dtResult.Rows(0).Item(21).ToString
                .Item("RUIBETSU_KUBUN") = dtResult.Rows(0).Item(22).ToString
                .Item("OPTION_TOTAL") = dtResult.Rows(0).Item(23).ToString
                .Item("OPTION_NO") = dtResult.Rows(0).Item(24).ToString
            End With

            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
            Return CommonConst.Result.OK

        Catch ex As Exception
            'エラーログ
            log4.Fatal("エクセプション", ex)
            ' Exceptions are logged and passed on to the caller; the Finally block still closes
            ' the connection and writes the end log.
            Throw ex
        Finally
            ' This also runs on the early return for an empty code, in which case Open was never
            ' called.
            typDba.Close()
            '終了ログ
            log4.Info("終了")
        End Try

    End Function
End Class '//Class
