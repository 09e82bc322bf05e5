' Appends timestamped, tagged lines to text files in a log folder beside the executing assembly,
' and deletes weekday files before they are reused. Write puts every accepted entry into a file
' named for the current weekday, and puts exception entries into a date-named file as well.
' DeleteTraceLog removes tomorrow's weekday file so that it starts empty. Both methods swallow
' every exception raised inside their Try block.
Option Explicit On 
Option Strict On

Imports System.IO

Public Class Log

    ''' <summary>
    ''' A logType below 11 marks a trace entry, written only when traceON is exactly "YES"
    ''' (case-sensitive); 11 and above is always written. For example, logType 3 with traceON "yes"
    ''' writes nothing.
    ''' </summary>
    Public Shared Sub Write(ByVal logType As Integer, ByVal className As String, ByVal methodName As String, ByVal traceON As String, Optional ByVal msg As String = "")

        Dim strPath As String
        Dim pathSatu As String
        Dim txt As String = String.Empty
        Dim strNow As String
        Dim method As String

        strNow = Format(Now(), "yyyy/MM/dd HH:mm:ss")
        method = className & "." & methodName

        Try
            If Not traceON.Equals("YES") AndAlso logType < 11 Then
                Exit Sub
            End If

            Select Case logType
                Case 1
                    txt = "【STA】" & strNow & " " & method & " 開始 " & msg

                Case 2
                    txt = "【END】" & strNow & " " & method & " 終了 " & msg

                Case 3
                    txt = "【SQL】" & strNow & " " & method & " トレースSQL " & msg

                Case 4
                    txt = "【MSG】" & strNow & " " & method & " メッセージ " & msg

                Case 11
                    txt = "【EX-ERR】" & strNow & " " & method & " 例外 " & msg

                Case 12
                    txt = "【EX-SQL】" & strNow & " " & method & " 例外SQL " & msg

                ' Any other number lands here, tagged 【MEM】: 5 to 10 still need tracing on, while
                ' 13 and up are always written and also go to the dated file.
                Case Else
                    txt = "【MEM】" & strNow & " " & method & " メモ " & msg

            End Select

            strPath = String.Empty
            pathSatu = String.Empty

            Dim assembly As String
            Dim uri As System.Uri
            Dim aryPath As String


            assembly = System.Reflection.Assembly.GetExecutingAssembly.CodeBase
            uri = New Uri(assembly)
            ' CodeBase is a file URI, and Uri.LocalPath turns it into a file-system path; the
            ' "log" folder under it must already exist, because AppendText does not create
            ' folders, and that failure is swallowed.
            aryPath = Path.GetDirectoryName(uri.LocalPath)
            aryPath = aryPath & "\log\"

            '詳細ログファイルパス設定
            strPath = aryPath & Format(Now, "yyyy-MMdd") & ".log"

            '日別ファイルパス設定
            Select Case Weekday(Now)
                ' With the default first day, Weekday returns 1 for Sunday through 7 for Saturday,
                ' which matches the file-name prefixes.
                Case 1
                    pathSatu = aryPath & "1_SUN.log"
                Case 2
                    pathSatu = aryPath & "2_MON.log"
                Case 3
                    pathSatu = aryPath & "3_TUE.log"
                Case 4
                    pathSatu = aryPath & "4_WED.log"
                Case 5
                    pathSatu = aryPath & "5_THU.log"
                Case 6
                    pathSatu = aryPath & "6_FRI.log"
                Case 7
                    pathSatu = aryPath & "7_SAT.log"

                Case Else
                    Exit Sub

            End Select

            ' Only exception entries (11 and up) go to the dated file, while every accepted entry
            ' goes to the weekday file below.
            If logType >= 11 Then
                Using sw As StreamWriter = File.AppendText(strPath)
                    sw.Write(txt)
                    sw.WriteLine()
                    sw.Flush()
                    sw.Close()
                End Using
            End If

            Using sw2 As StreamWriter = File.AppendText(pathSatu)
                sw2.Write(txt)
                sw2.WriteLine()
                sw2.Flush()
                sw2.Close()
            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Deletes the weekday file for tomorrow so that day's log starts fresh; run on Thursday, it
    ''' deletes 6_FRI.log. When tomorrow is Saturday it also deletes the Sunday and Monday files,
    ''' and when tomorrow is Sunday or Monday no case matches and no file is named for deletion.
    ''' </summary>
    Public Shared Sub DeleteTraceLog()

        Try
            Dim strPath As String
            Dim assembly As String
            Dim uri As System.Uri
            Dim aryPath As String


            assembly = System.Reflection.Assembly.GetExecutingAssembly.CodeBase
            uri = New Uri(assembly)
            aryPath = Path.GetDirectoryName(uri.LocalPath)
            strPath = String.Empty
            Dim flg As Boolean = False

            aryPath = aryPath & "\log\"

            Select Case Weekday(DateAdd(DateInterval.Day, 1, Now))
                Case 3
                    strPath = aryPath & "3_TUE.log"
                Case 4
                    strPath = aryPath & "4_WED.log"
                Case 5
                    strPath = aryPath & "5_THU.log"

                Case 6
                    strPath = aryPath & "6_FRI.log"
                Case 7
                    flg = True
                    '土曜 -> 7_SAT.log, 1_SUN.log, 2_MON.log 削除
                    strPath = aryPath & "7_SAT.log"
                    If File.Exists(strPath) Then File.Delete(strPath)
                    strPath = aryPath & "1_SUN.log"
                    If File.Exists(strPath) Then File.Delete(strPath)
                    strPath = aryPath & "2_MON.log"
                    If File.Exists(strPath) Then File.Delete(strPath)
            End Select

            ' flg marks the Saturday case, whose files were already deleted inside the Select.
            If flg = False Then
                '削除
                If File.Exists(strPath) Then File.Delete(strPath)
            End If



        Catch ex As Exception

        End Try
    End Sub

End Class
