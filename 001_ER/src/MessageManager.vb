' Loads message texts from an XML file and serves them by ID, filling numbered placeholders and
' showing them in message boxes that share one caption. Initialize must run first: it keeps the
' document's root element in shared state, and until then GetMessage simply echoes the ID back as
' the text. DispMessage goes through GetMessage, which calls ReplaceMsg, and then picks the box
' icon from the first letter of the ID. All state is Shared, so there is one copy of the loaded
' messages for the whole process.
Imports System.Xml

''' <summary>
''' MessageManagerクラス
''' </summary>
''' <remarks></remarks>
Public Class MessageManager

    '-----------------------------------------------------------------------
    ' 1.定数定義
    '-----------------------------------------------------------------------
    Private Const MsgInfo As String = "I" '情報
    ''' <summary>
    ''' These letters and MsgInfo above are compared with the first character of a message ID in
    ''' DispMessage, so an ID such as W116D gets the warning icon.
    ''' </summary>
    Private Const MsgQues As String = "Q" '問い合わせ
    Private Const MsgWarn As String = "W" '警告
    Private Const MsgErr As String = "E" 'エラー

    '-----------------------------------------------------------------------
    ' 2.変数定義
    '-----------------------------------------------------------------------	
    ''' <summary>
    ''' メッセージボックスのタイトル
    ''' </summary>
    ''' <remarks></remarks>
    Private Const MsgTitle As String = "届出書入力" 'メッセージボックスのタイトル

    ''' <summary>
    ''' メッセージ情報読込済みフラグ
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared blnMsgMakeFlg As Boolean = False

    ''' <summary>
    ''' メッセージXMLルート
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared xmlMsgElement As XmlElement = Nothing

    '-----------------------------------------------------------------------
    ' 3.処理定義
    '-----------------------------------------------------------------------	
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' 初期処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub Initialize()
        Dim xmlDoc As XmlDocument = New XmlDocument()

        Try
            ' XMLファイルの読み込み
            xmlDoc.Load(My.Settings.MessageFile)

            ' ルートエレメントの設定
            xmlMsgElement = xmlDoc.DocumentElement

            ' ルートエレメントの子要素数が0の場合、メッセージファイルの読み込みを行わない
            If xmlMsgElement.ChildNodes.Count.Equals(0) Then
                ' The root is already stored at this point. With an empty file, GetMessage finds
                ' no ID and returns empty text rather than the ID, and blnMsgMakeFlg stays False.
                Exit Sub
            End If
            ' 読み込み
            blnMsgMakeFlg = True
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' MessageXMLから該当のテキストを返す
    ''' </summary>
    ''' <param name="pstrMsgId">メッセージID</param>
    ''' <param name="pstrParams">埋込パラメータ</param>
    ''' <returns>メッセージ</returns>
    ''' <remarks></remarks>
    Public Shared Function GetMessage(ByVal pstrMsgId As String, ByVal ParamArray pstrParams() As String) As String
        Dim strMsg As String = String.Empty
        Dim strRet As String = String.Empty

        Try
            ' XML未読込の場合、メッセージIDをそのままメッセージとする
            If xmlMsgElement Is Nothing Then
                ' When no XML is loaded, the ID itself becomes the text, so the user sees
                ' something like E999D if Initialize was never called or threw before loading.
                strMsg = pstrMsgId
            Else
                ' メッセージIDの該当のテキストを取り出す
                For Each xmlerOne As XmlElement In xmlMsgElement.ChildNodes
                    ' Matching is exact and case-sensitive on the id attribute, and the first
                    ' match wins. If nothing matches, strMsg stays empty and an empty string is
                    ' returned.
                    If xmlerOne.GetAttribute("id").Equals(pstrMsgId) Then
                        strMsg = xmlerOne.InnerText
                        Exit For
                    End If
                Next xmlerOne
            End If

            ' パラメータを埋込み
            strRet = ReplaceMsg(strMsg, pstrParams)
        Catch ex As Exception
            Throw ex
        End Try

        Return strRet
    End Function

    ''' <summary>
    ''' メッセージ内の埋込対象を置換する
    ''' </summary>
    ''' <param name="pstrMsg"></param>
    ''' <param name="pstrParams"></param>
    ''' <returns>文字列（パラメータの置換が行われたもの</returns>
    ''' <remarks></remarks>
    Private Shared Function ReplaceMsg(ByVal pstrMsg As String, ByVal pstrParams() As String) As String
        Dim intCount As Integer = 0

        ' The two characters backslash and n in the XML text become CR+LF, since VB strings have
        ' no escape sequences. For example, 'Row {0}:\nvalue {1}' with parameters 5 and X becomes
        ' 'Row 5:', a line break, then 'value X'.
        Try
            ' 改行文字を置換
            pstrMsg = pstrMsg.Replace("\n", vbCrLf)
            ' パラメータを置換
            For Each item In pstrParams
                ' Placeholders are numbered from zero in parameter order, and every occurrence of
                ' the same number is replaced. A placeholder with no matching parameter stays as
                ' written.
                pstrMsg = pstrMsg.Replace("{" + intCount.ToString + "}", item)
                intCount = intCount + 1
            Next item
        Catch ex As Exception
        End Try

        ' Any exception during replacement is swallowed, so the text is returned as replaced up to
        ' that point.
        Return pstrMsg
    End Function

    ''' <summary>
    ''' MessageBox表示
    ''' </summary>
    ''' <param name="strMsgId">メッセージID</param>
    ''' <param name="dispButton">表示ボタン</param>
    ''' <param name="defaultButton">デフォルトボタン</param>
    ''' <param name="strParam">埋込パラメータ</param>
    ''' <returns>ボタンの種類</returns>
    ''' <remarks></remarks>
    Public Shared Function DispMessage(ByVal strMsgId As String, ByVal dispButton As System.Windows.Forms.MessageBoxButtons, ByVal defaultButton As System.Windows.Forms.MessageBoxDefaultButton, ByVal ParamArray strParam() As String) As System.Windows.Forms.DialogResult
        Dim strMsg As String = String.Empty
        Dim dispIcon As MessageBoxIcon

        Try
            ' メッセージの取得
            strMsg = GetMessage(strMsgId, strParam)

            ' アイコンの決定
            Select Case Mid(strMsgId, 1, 1)
                ' Mid takes the first character of the ID, so I, Q, W and E choose the icon. Any
                ' other first letter, or an empty ID, gives no icon.
                Case MsgInfo '情報
                    dispIcon = MessageBoxIcon.Information
                Case MsgQues '問い合わせ
                    dispIcon = MessageBoxIcon.Question
                Case MsgWarn '警告
                    dispIcon = MessageBoxIcon.Warning
                Case MsgErr 'エラー
                    dispIcon = MessageBoxIcon.Error
                Case Else
                    dispIcon = MessageBoxIcon.None
            End Select

            ' メッセージを表示
            Return System.Windows.Forms.MessageBox.Show(strMsg, MsgTitle, dispButton, dispIcon, defaultButton)
        Catch ex As Exception
            ' If lookup or display throws, the error message and then its stack trace are shown in
            ' two OK boxes, and OK is returned to the caller.
            System.Windows.Forms.MessageBox.Show(ex.Message, MsgTitle, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            System.Windows.Forms.MessageBox.Show(ex.StackTrace, MsgTitle, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Return DialogResult.OK
        End Try

    End Function
    ''' <summary>
    ''' Message表示(テーブルにないメッセージを表示する場合)
    ''' </summary>
    ''' <param name="strMessage"></param>
    ''' <param name="dispIcon"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DispMessagetext(ByVal strMessage As String, ByVal dispIcon As MessageBoxIcon) As System.Windows.Forms.DialogResult
        ' Shows the given text as is, with an OK button and the caller's icon, without the XML
        ' lookup or placeholder filling.
        Return System.Windows.Forms.MessageBox.Show(strMessage, MsgTitle, System.Windows.Forms.MessageBoxButtons.OK, dispIcon)
    End Function
    ''' <summary>
    ''' MessageBox表示（OKボタンのみ、埋込パラメータなし）
    ''' </summary>
    ''' <param name="strMsgId">メッセージID</param>
    ''' <returns>ボタンの種類</returns>
    Public Shared Function DispMessage(ByVal strMsgId As String) As System.Windows.Forms.DialogResult
        ' Shorthand for an OK-only box with the first button as default and no parameters. The
        ' icon still follows the ID's first letter.
        Return DispMessage(strMsgId, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
    End Function

End Class
