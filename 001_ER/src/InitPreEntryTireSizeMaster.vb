' Loads the tire-size master file, one size per line in Shift_JIS, into a single shared table,
' which GetMasterTable hands out as copies. The table is set only by a successful Initialize, so
' GetMasterTable depends on that call having run first. Reading keeps lines that pass a character
' pattern and fit in 25 bytes. Other non-empty lines without a tab are logged and left out.
Imports System.Text.RegularExpressions

Public Class InitPreEntryTireSizeMaster

    ''' <summary>
    ''' マスタデータテーブル
    ''' </summary>
    Private Shared masterTable As InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable
    ''' <summary>
    ''' マスタファイルパス
    ''' </summary>
    Private Shared ReadOnly _masterFilePath As String = My.Settings.TireSizeMasterFile
    ''' <summary>
    ''' タイヤサイズのバイト数
    ''' </summary>
    Private Const tireSizeByte As Integer = 25

    ''' <summary>
    ''' マスタデータを初期化する
    ''' </summary>
    ''' <returns>初期化に成功した場合はTrue、ファイルが存在しない場合はFalseを返す</returns>
    Public Shared Function Initialize(Optional ByRef messageId As String = "") As Boolean

        ' ファイル存在チェック
        If Not IO.File.Exists(_masterFilePath) Then
            messageId = "E102D"
            clsLog.logger.Error(MessageManager.GetMessage(messageId))
            Return False
        End If

        masterTable = ReadMasterFile()

        Return True

    End Function

    ''' <summary>
    ''' マスタデータテーブルを返す
    ''' </summary>
    Public Shared Function GetMasterTable() _
        As InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable

        Return CType(masterTable.Copy, InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable)

    End Function

    ''' <summary>
    ''' マスタデータファイルを読み取ってデータテーブルに列を追加していく
    ''' </summary>
    ''' <returns>読み込んだ行を格納するためのマスタデータテーブル</returns>
    Private Shared Function ReadMasterFile() _
        As InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable

        Dim masterTable As InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable =
            New InitPreEntryTireSizeMasterDs.InitPreEntryTireSizeMasterDataTable

        Using sr As System.IO.StreamReader =
               New System.IO.StreamReader(_masterFilePath,
                    System.Text.Encoding.GetEncoding("Shift_JIS"))

            ' A blank row is always added first, ahead of every line from the file.
            masterTable.AddInitPreEntryTireSizeMasterRow(String.Empty)

            'marsterファイルの読み込み
            While Not sr.EndOfStream
                Dim line As String = sr.ReadLine
                'リストに追加
                '空行 とtab区切り分除外 20250513
                If Not String.IsNullOrEmpty(line) And Not line.Contains(vbTab) Then
                    '全角判定 全角入っていると警告 文字数未満なら追加
                    If Not Regex.IsMatch(line, "^[\s-./()a-zA-Z0-9]+$") Or
                        clsCommon.LenB(line) > tireSizeByte Then
                        clsLog.logger.Warn(MessageManager.GetMessage("W106L", line))
                    Else
                        masterTable.AddInitPreEntryTireSizeMasterRow(line)
                    End If
                End If
            End While
        End Using

        Return masterTable

    End Function

End Class
