' Looks up display messages by ID in two XML files and returns the text. GetMessage reads
' message.xml from the folder of the assembly that holds this class, fills in "{vbCrLf}" and
' numbered placeholders, and turns any failure into an empty string. The parameterless
' GetKeisokuMessage loads KeisokuMessage.xml from the entry executable's folder into a DataTable
' and checks its columns. The other two GetKeisokuMessage overloads filter that table by MsgID.
' When a file is missing or malformed, CreateKeisokuMessageTable supplies an empty table with the
' five expected columns, so callers always get the same shape. No state is cached: each call reads
' its file again.
Imports System.Reflection
Imports System.Xml.XPath
Imports System.IO

''' メッセージファイルを読み込みメッセージを返す
''' 
''' @since 1.0
Public NotInheritable Class MessageFileManager

    '' メッセージテーブルのXPath
    Private Const cstXML_TOP As String = "/AppMessage/"

    '' メッセージ要素名
    Private Const cstXML_MESSAGE As String = "Msg"

    '' 置換文字列: /r/n
    Private Const cstREPLACE_CRLF As String = "{vbCrLf}"

    '' 計測UIメッセージファイル名
    Private Const cstKEISOKU_MESSAGE_FILE_NAME As String = "KeisokuMessage.xml"

    '' Messageテーブル
    Private Const cstXML_MSG_PARENT As String = "Message"

    '' メッセージID
    Private Const cstXML_MSG_ID As String = "MsgID"

    '' メッセージ内容
    Private Const cstXML_MSG_STR As String = "MsgStr"

    '' メッセージ内容(ポップアップ用色番号付き)
    Private Const cstXML_MSG_STR_POP As String = "MsgStrPop"

    '' ランク
    Private Const cstXML_RANK As String = "Rank"

    '' メッセージ種別
    Private Const cstXML_MSG_TYPE As String = "MsgType"

    ''' ログオブジェクト宣言
    ''' 
    Private Shared ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' コンストラクタ
    ''' 
    ''' @since 1.0
    Private Sub New()
        ' The constructor is private and every member is Shared, so the class is used without
        ' creating an instance.
        Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' メッセージを取得する
    ''' 
    ''' @param strId メッセージID。アンダースコア区切り推奨。
    ''' @param strRep 置換文字列
    ''' @since 1.0
    Public Overloads Shared Function GetMessage(ByVal strId As String, _
                                                Optional ByVal strRep As String() = Nothing) As String
        ''戻り値
        Dim strMsg As String = String.Empty

        ' Any exception in this method, such as a missing or malformed message.xml, is logged and
        ' becomes an empty string. A caller cannot tell a failure from an unknown ID.
        Try
            ''ロガー
            log4.Info("開始")

            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(strId)).Replace("{1}", strId))

            ''引数チェック
            If IsNull(strId) Then
                strMsg = String.Empty
                Return strMsg
            End If

            ''メッセージファイル名設定
            Dim assmb As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
            ' The folder comes from the CodeBase URI of the assembly holding this class, converted
            ' to a local path. GetKeisokuMessage instead uses the entry executable's folder, so
            ' the two files can live in different places.
            Dim docbase As String = assmb.CodeBase
            Dim docUri As New Uri(docbase)
            Dim msgDir As String = System.IO.Path.GetDirectoryName(docUri.LocalPath)
            Dim msgFile As String = msgDir & "\message.xml"

            ''一致するメッセージを取得する
            Dim itr As XPathNodeIterator = Nothing
            ' The whole file is parsed again on every call.
            Dim msgdoc As New XPathDocument(msgFile)
            Dim nav As XPathNavigator = msgdoc.CreateNavigator()
            ' For strId "E_001" the expression is /AppMessage/Msg[@ID='E_001']. Only the first
            ' matching element is used.
            itr = nav.Select(cstXML_TOP & cstXML_MESSAGE & "[@ID='" & strId & "']")

            ' With no matching element, the result is an empty string.
            If Not itr.MoveNext() Then
                strMsg = String.Empty
                Return strMsg
            End If
            ' Value is the concatenated text of the element and its descendants, trimmed at both
            ' ends.
            strMsg = itr.Current.Value.Trim

            ''置換文字列が存在し、置き換える場合は置き換える
            strMsg = Replace(strMsg, cstREPLACE_CRLF, vbCrLf)
            ' "{vbCrLf}" is expanded before the numbered placeholders, so a replacement value that
            ' contains "{vbCrLf}" keeps it literally.
            If strRep Is Nothing Then
                Return strMsg
            End If
            ' Placeholders follow the array index. With strRep = {"A","B"}, "{0} and {1}" becomes
            ' "A and B". Replacement runs in order, so a "{1}" inside strRep(0) is itself replaced
            ' by strRep(1) in the next pass. Placeholders with no matching element stay as they
            ' are.
            For i As Integer = strRep.GetLowerBound(0) To strRep.GetUpperBound(0)
                Dim rep As String = "{" & i & "}"
                strMsg = Replace(strMsg, rep, strRep(i))
            Next
            Return strMsg

        Catch ex As Exception
            ' The exception is logged as fatal and swallowed; the empty string is what the caller
            ' receives.
            log4.Fatal("エクセプション", ex)
            strMsg = String.Empty
            Return strMsg
        Finally
            log4.Info("終了")
            ' Finally also runs on the early returns, so every exit logs the value returned.
            log4.Debug(Replace("戻り値={0}", "{0}", strMsg))
        End Try
    End Function

    ''' 計測UIメッセージを取得する
    ''' <summary>
    ''' 計測UIのメッセージを取得する
    ''' </summary>
    ''' <param name="id">メッセージID</param>
    ''' <returns>メッセージデータテーブル</returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function GetKeisokuMessage(id As String) As DataTable
        ' Unlike GetMessage, exceptions here are logged and rethrown rather than swallowed.
        Try
            log4.Info("開始")

            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(id)).Replace("{1}", id))

            ' 引数がヌルの場合は空のメッセージテーブルを返却
            If (id Is Nothing) Then
                Return CreateKeisokuMessageTable()
            End If

            ' メッセージテーブル取得
            Dim dt As DataTable = GetKeisokuMessage()

            ' メッセージテーブルから該当IDのデータを取得する
            Dim rows() As DataRow = dt.Select("MsgID = " & AddSQuot(id))

            ' 戻り値
            Dim reDt As DataTable = CreateKeisokuMessageTable()

            ' Only the first matching row is copied, so duplicate MsgIDs after the first are
            ' ignored. ImportRow matches columns by name, and both tables use the same five names.
            ' With no match, the empty table is returned.
            If (rows.Length > 0) Then
                ' 該当レコードがある場合はコピー
                reDt.ImportRow(rows(0))
            End If

            ' 戻り値を返す
            Return reDt

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' 計測UIメッセージを取得する
    ''' <summary>
    ''' 計測UIのメッセージから指定の要素の値を取得する
    ''' </summary>
    ''' <param name="id">メッセージID</param>
    ''' <param name="element">要素</param>
    ''' <returns>メッセージ</returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function GetKeisokuMessage(ByVal id As String, ByVal element As KeisokuMessageElement) As String
        ''戻り値
        Dim strMsg As String = String.Empty

        ' On a null ID, an unknown ID or an unmapped element, this method returns an empty string.
        ' Only read or lookup errors are rethrown.
        Try
            ''ロガー
            log4.Info("開始")

            log4.Debug(Replace("パラメータ {0}={1}", "{0}", NameOf(id)).Replace("{1}", id))

            ''引数チェック
            If (id Is Nothing) Then
                strMsg = String.Empty
                Return strMsg
            End If

            ' メッセージ取得
            Dim dt As DataTable = GetKeisokuMessage()

            ' メッセージテーブルから該当IDのデータを取得する
            Dim rows() As DataRow = dt.Select("MsgID = " & AddSQuot(id))

            ' A missing ID gives an empty string rather than an exception.
            If (rows.Length <= 0) Then
                ' 引数に該当するメッセージがない場合
                strMsg = String.Empty
                Return strMsg
            End If

            ' 要素IDに該当する要素名を取得
            Dim elementName As String = GetKeisokuMessageElementName(element)
            ' GetKeisokuMessageElementName returns empty for an integer outside 0–4 cast to the
            ' enum, and that case also yields an empty string.
            If (String.IsNullOrEmpty(elementName)) Then
                ' 対応する要素名がない場合
                strMsg = String.Empty
                Return strMsg
            End If

            ' 該当レコードの指定要素の値を戻り値の設定
            strMsg = rows(0).Item(elementName).ToString()

            ' A DBNull cell becomes an empty string through ToString.
            Return strMsg

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
            log4.Debug(Replace("戻り値={0}", "{0}", strMsg))
        End Try
    End Function

    ''' <summary>
    ''' 計測UIのメッセージを取得する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function GetKeisokuMessage() As DataTable
        ' This method returns either the table read from the file, when it passes every column
        ' check, or a fresh empty table.
        Try
            log4.Info("開始")

            ' 計測UIのメッセージファイルパス取得
            Dim asm As String = System.Reflection.Assembly.GetEntryAssembly().Location
            ' The file must sit beside the executable that started the process. If
            ' GetEntryAssembly returns Nothing, the resulting exception is logged and rethrown by
            ' the outer handler.
            Dim asmDir As String = System.IO.Path.GetDirectoryName(asm)
            Dim msgPath As String = System.IO.Path.Combine(asmDir, cstKEISOKU_MESSAGE_FILE_NAME)

            ' メッセージデータセット作成
            Dim ds As New DataSet

            ' Any read failure, such as a missing file or bad XML, returns an empty table without
            ' a fatal log entry. Only the start and end logs appear.
            Try
                ' XMLの読み込み
                ds.ReadXml(msgPath)

            Catch ex As System.Exception
                ' XMLの読込に失敗した場合は空のテーブルを返却
                Return CreateKeisokuMessageTable()
            End Try

            ' Without a schema, ReadXml infers a table from each repeated element that has
            ' children, naming it after the element. Here repeated Message elements are expected.
            If (ds.Tables.Contains(cstXML_MSG_PARENT) = False) Then
                ' メッセージのテーブルが存在しない場合
                Return CreateKeisokuMessageTable()
            End If

            Dim table As DataTable = ds.Tables.Item(cstXML_MSG_PARENT)

            ' テーブル定義内容チェック
            If (table.Columns.Contains(cstXML_MSG_ID) = False) Then
                ' IDカラムが存在しない場合
                GoTo RE_CREATE
            End If

            ' Each required column is checked separately. A single missing column discards the
            ' whole file's rows through RE_CREATE.
            If (table.Columns.Contains(cstXML_MSG_STR) = False) Then
                ' メッセージ内容カラムが存在しない場合
                GoTo RE_CREATE
            End If

            If (table.Columns.Contains(cstXML_MSG_STR_POP) = False) Then
                ' メッセージ内容（色番号付）カラムが存在しない場合
                GoTo RE_CREATE
            End If

            If (table.Columns.Contains(cstXML_RANK) = False) Then
                ' ランクカラムが存在しない場合
                GoTo RE_CREATE
            End If

            If (table.Columns.Contains(cstXML_MSG_TYPE) = False) Then
                ' メッセージ種別カラムが存在しない場合
                GoTo RE_CREATE
            End If

            ' Besides the five names, the count must be exactly five, so any extra inferred column
            ' also rejects the file.
            If (table.Columns.Count <> 5) Then
                ' カラムの数が異なる場合
                GoTo RE_CREATE
            End If

            ' Inferred columns without a schema are String typed, matching the columns built by
            ' CreateKeisokuMessageTable.
            Return table

' This label is reached only through GoTo, because the line above returns a valid table.
RE_CREATE:
            ' テーブル定義に問題がある場合は作り直し
            Return CreateKeisokuMessageTable()

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' 計測UIメッセージのテーブルを作成する
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function CreateKeisokuMessageTable() As DataTable
        Try
            log4.Info("開始")

            ' Columns.Add(name) creates String columns. Their order matches the
            ' KeisokuMessageElement values 0–4.
            Dim dt As New DataTable
            dt.Columns.Add(cstXML_MSG_ID)
            dt.Columns.Add(cstXML_MSG_STR)
            dt.Columns.Add(cstXML_MSG_STR_POP)
            dt.Columns.Add(cstXML_RANK)
            dt.Columns.Add(cstXML_MSG_TYPE)

            Return dt

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' 計測UIメッセージの要素IDに対する要素名を返却する
    ''' </summary>
    ''' <param name="element">要素ID</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetKeisokuMessageElementName(element As KeisokuMessageElement) As String
        ''戻り値
        Dim reVal As String = String.Empty

        Try
            ''ロガー
            log4.Info("開始")

            ' Each enum member maps to the constant that names its column. Any other value falls
            ' to Case Else.
            Select Case element
                Case KeisokuMessageElement.MsgID    ' ID
                    reVal = cstXML_MSG_ID
                    Return reVal
                Case KeisokuMessageElement.MsgStr   ' メッセージ内容
                    reVal = cstXML_MSG_STR
                    Return reVal
                Case KeisokuMessageElement.MsgStrPop    ' メッセージ内容（色番号付）
                    reVal = cstXML_MSG_STR_POP
                    Return reVal
                Case KeisokuMessageElement.Rank     ' ランク
                    reVal = cstXML_RANK
                    Return reVal
                Case KeisokuMessageElement.MsgType  ' メッセージ種別
                    reVal = cstXML_MSG_TYPE
                    Return reVal
                Case Else
                    reVal = String.Empty
                    Return reVal
            End Select

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw
        Finally
            log4.Info("終了")
            ' The mapped name, or empty, is logged on every exit, including the Returns inside the
            ' Select.
            log4.Debug(Replace("戻り値={0}", "{0}", reVal))
        End Try
    End Function

    ''' <summary>
    ''' 計測UIメッセージ要素
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum KeisokuMessageElement As System.Int32

        ''' <summary>
        ''' メッセージID
        ''' </summary>
        MsgID = 0

        ''' <summary>
        ''' メッセージ文
        ''' </summary>
        MsgStr = 1

        ''' <summary>
        ''' メッセージ文（色番号付）
        ''' </summary>
        MsgStrPop = 2

        ''' <summary>
        ''' ランク
        ''' </summary>
        Rank = 3

        ''' <summary>
        ''' メッセージ種別
        ''' </summary>
        MsgType = 4

    End Enum

End Class
