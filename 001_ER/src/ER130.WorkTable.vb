' Checks the free-input text box when it is validated and builds an empty work table. The check
' splits the text into lines and wraps each at 90 units of Utility.GetStringLength. If the wrapped
' lines number more than 45, validation is cancelled with a warning. The shared table function
' adds one generic column per item of drInitPreEntryRowData.
Imports System.ComponentModel
Imports navi_app.common

Partial Public Class ER130
    Inherits BaseForm

#Region "定数定義"

    '特定のボタン押下判定
    Private Enum ButtonCd
        One = 1
        Two = 2
        Three = 3
        Four = 4
        Five = 5
        Six = 6
        Seven = 7
        Eight = 8
        Nine = 9
        Ten = 10
        Eleven = 11
        Twelve = 12
    End Enum

    '軸数判定
    Private Enum JikusuCd
        Zero = 0
        One = 1
        Two = 2
        Three = 3
    End Enum

    'オーバーハング判定
    Private Enum OverHangJudg
        One = 1
        Two = 2
        Three = 3
        Four = 4
    End Enum

#End Region

#Region "自由入力欄バイトオーバー文字数確認メソッド(V2.0.0)"

    '******************************************************************************
    '機能：自由入力欄バイトオーバー文字数確認メソッド
    '引数：なし
    '戻値：なし
    '備考：自由入力欄の入力内容を90バイトごとに区切り、45行を超えていないことをチェックする。
    '******************************************************************************
    Private Sub txtJiyuNyuryoku_Validating(sender As Object, e As CancelEventArgs) _
                Handles txtJiyuNyuryoku.Validating
        Try
            '行毎に分割
            Dim arrLines() As String = Split(Me.txtJiyuNyuryoku.Text.Replace(vbCrLf, vbLf), vbLf)
            'バイト数の判定
            Dim al As Generic.List(Of String) = New Generic.List(Of String)
            For i As Integer = 0 To arrLines.Length - 1
                'バイト数のカウント
                Dim iByte As Integer = Utility.GetStringLength(arrLines(i))
                ' Lines within the limit are kept whole, so the inner wrapping loop only runs for
                ' long lines.
                If iByte <= 90 Then al.Add(arrLines(i)) : Continue For
                'バイト数を超えていたら任意のバイト数ごとに切り分けを行う
                Dim iTotal As Integer = 0, iCut As Integer = 0
                For j As Integer = 0 To arrLines(i).Length - 1
                    Dim iA As Integer = Utility.GetStringLength(arrLines(i).Substring(j, 1))
                    iTotal += iA
                    If iTotal > 90 Then
                        '90バイトを超えていたら一旦現行の位置で切る
                        al.Add(arrLines(i).Substring(iCut, j - iCut))
                        ' The character that crossed the limit starts the next chunk, so its own
                        ' count seeds the new total. For example, with 1 per character, the total
                        ' hits 91 at j=90; characters 0–89 become a chunk, and iCut becomes 90.
                        iCut = j : iTotal = iA
                    End If
                    '残りの行を入力する
                    If j = arrLines(i).Length - 1 Then
                        al.Add(arrLines(i).Substring(iCut, j - iCut))
                    End If
                Next
            Next
            '行数が多すぎたら
            If al.Count > 45 Then
                ' Cancelling keeps focus in the text box until the text fits.
                e.Cancel = True
                Call MessageManager.DispMessage("W114D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, New String() {"自由入力", "45行以内"})
            End If
        Catch ex As Exception
            ' Any exception is reported by the shared system-error display and is not rethrown.
            Call clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

#End Region

#Region "初期入庫データ作成用データテーブルの作成"

    ''' <summary>
    ''' 初期入庫データ作成用データテーブルの作成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetWorkDataTable() As DataTable

        'データテーブルの作成
        Dim result = New DataTable

        '列の作成
        For i = 0 To drInitPreEntryRowData.ItemArray.Length - 1
            ' Columns are named col0, col1 and so on, each added with only a name.
            result.Columns.Add("col" & i.ToString)
        Next

        Return result
    End Function

#End Region

End Class
