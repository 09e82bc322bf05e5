' Shared helpers for the input screens: numeric and character checks, rounding and percentage
' text, DataTable column layouts, file dialogs, tab-separated Shift_JIS output, error text,
' uppercase typing in combo boxes, and a system-error path that shows a dialog and then logs.
' fileOutput builds its text with ConcatText and hands it to WriteFile, and percent relies on
' ToHalfAdjust. cmConvert and cmConvertTruncate call the String IsNumeric overload declared here,
' which takes precedence over the Visual Basic IsNumeric inside this class. The class keeps no
' state, so its methods can be called in any order.
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO
''' <summary>
''' 共通クラス
''' </summary>
Public Class clsCommon

    ''' <summary>
    ''' 数値チェック (String)
    ''' </summary>
    Public Shared Function IsNumeric(ByVal stTarget As String) As Boolean

        ' Double.Parse uses the current culture and accepts surrounding spaces, a sign, a decimal
        ' point, an exponent and thousands separators. So ' 1,234.5 ' and '1e3' count as numeric,
        ' while 'abc' and an empty string do not.
        Try
            ' 空チェック
            If String.IsNullOrEmpty(stTarget) Then Return False

            ' 数値変換チェック
            Dim b As Double = Double.Parse(stTarget)
            Return True

        Catch Ane As ArgumentNullException
            ' String が null でした。 
        Catch Fe As FormatException
            ' String は数値の形式ではありませんでした  。 
        Catch Oe As OverflowException
            ' String は Double.MinValue よりも小さいか、または Double.MaxValue よりも大きい数値を表します  。 
        End Try

        ' Only the three listed parse errors are turned into False; any other exception
        ' propagates.
        Return False
    End Function

    ''' <summary>
    ''' 数値チェック (String)
    ''' </summary>
    Public Shared Function IsNumeric(ByVal oTarget As Object) As Boolean

        ' The argument must not be Nothing, because ToString is called on it. A Decimal 12.5
        ' becomes '12.5' and is then parsed by the String overload.
        Return IsNumeric(oTarget.ToString())

    End Function

    ''' <summary>
    ''' 禁則文字をチェック
    ''' チェック対象：”,
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function IsBan(ByVal stTarget As String) As Boolean
        ' True means the text is acceptable. It turns False as soon as a double quote or a comma
        ' appears, so 'A,B' gives False and 'AB' gives True. stTarget must not be Nothing.
        Dim blnRtn As Boolean = True
        If stTarget.Contains(ControlChars.Quote) = True Then
            blnRtn = False
        ElseIf stTarget.Contains(",") = True Then
            blnRtn = False
        End If

        Return blnRtn
    End Function

    ''' <summary>
    ''' 範囲内チェック
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function IsRange(ByVal stRange As Decimal, ByVal rangeFrom As Decimal _
                                   , ByVal rangeTo As Decimal) As Boolean
        ' Both bounds are inclusive: with the range 5 to 10, the values 5 and 10 give True and
        ' 10.01 gives False.
        Dim blnRtn As Boolean = True

        If stRange < rangeFrom Or stRange > rangeTo Then
            blnRtn = False
        End If

        Return blnRtn
    End Function

    ''' <summary>
    ''' タブコントロール、ページインデックス計算
    ''' </summary>
    ''' <param name="tabIndex"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function pageNoGet(ByVal tabIndex As Integer) As Integer
        ' tabIndex \ 100 is an integer division that truncates: 49 gives page 1, 120 and 150 give
        ' 2, and 250 gives 3.
        Return tabIndex \ 100 + 1
    End Function

    ''' <summary>
    ''' 任意の小数以下の桁数への丸め処理を行う
    ''' （四捨五入）
    ''' </summary>
    ''' <param name="dValue">丸め処理対象の数値</param>
    ''' <param name="iDigits">戻り値の小数点以下の桁数（0～）</param>
    ''' <returns>dValueを小数点以下iDigits桁に丸めた数値</returns>
    Public Shared Function ToHalfAdjust(ByVal dValue As Decimal, ByVal iDigits As Integer) As Decimal

        ' dCoef is 10 to the power iDigits as an Integer, so 2 digits give 100. iDigits up to 9
        ' fits in an Integer; larger values make CInt throw OverflowException.
        Dim dCoef As Integer = CInt(10 ^ iDigits)

        ' Rounds half away from zero. 2.345 with 2 digits gives 234.5 + 0.5 = 235, floored, then
        ' divided by 100 to give 2.35; -2.345 gives -234.5 - 0.5 = -235, ceilinged, then -2.35.
        ' Zero takes the second branch and stays 0.
        If dValue > 0 Then
            Return (Math.Floor((dValue * dCoef) + 0.5D)) / dCoef
        Else
            Return (Math.Ceiling((dValue * dCoef) - 0.5D)) / dCoef
        End If

    End Function

    ''' <summary>
    ''' パーセント算出
    ''' </summary>
    ''' <param name="molecule">分子</param>
    ''' <param name="denominator">分母</param>
    ''' <returns>パーセント</returns>
    ''' <remarks></remarks>
    Public Shared Function percent(ByVal molecule As Decimal, ByVal denominator As Decimal, ByVal digit As Integer) As String
        ' The ratio is rounded to digit decimals before multiplying by 100, so digit counts
        ' decimals of the fraction, not of the percent. 1/3 with digit 3 gives 0.333, then 33.300,
        ' and the regexes strip the trailing zeros and any bare dot to give '33.3'. A zero
        ' denominator throws DivideByZeroException.
        Return Regex.Replace(Regex.Replace((clsCommon.ToHalfAdjust(molecule / denominator, digit) * 100).ToString(), "(\.[1-9]*)0+$", "$1"), "\.$", "")
    End Function

    ''' <summary>
    ''' 切り捨て
    ''' </summary>
    ''' <param name="strData">任意のデータ</param>
    ''' <returns>int値</returns>
    ''' <remarks></remarks>
    Public Shared Function cmConvertTruncate(ByVal strData As String) As String
        'パーセント計算可能な場合
        If IsNumeric(strData) Then
            ' Multiplies by 100 and drops the fraction toward zero, so '0.1299' gives 12.99 and
            ' then '12', and '-0.015' gives '-1'. Text that fails IsNumeric, such as '' or 'abc',
            ' is returned unchanged.
            Return Math.Truncate(CDec(strData) * 100).ToString()
        Else
            Return strData
        End If
    End Function

    ''' <summary>
    ''' パーセント表記変換
    ''' </summary>
    ''' <param name="strData">任意のデータ</param>
    ''' <returns>100倍した値+%</returns>
    ''' <remarks></remarks>
    Public Shared Function cmConvert(ByVal strData As String) As String
        'パーセント計算可能な場合
        If IsNumeric(strData) Then
            ' F1 keeps one decimal, then the regexes drop a trailing zero and a bare dot. '0.5'
            ' goes 50.0, then '50.', then '50', while '0.125' gives '12.5'. The result is returned
            ' through the function name.
            cmConvert = (CDec(strData) * 100).ToString("F1")
            '少数以下2桁目が0の場合
            cmConvert = Regex.Replace(cmConvert, "(\.[1-9]*)0+$", "$1")
            '少数以下の値が0の場合
            cmConvert = Regex.Replace(cmConvert, "\.$", "")
        Else
            Return strData
        End If

    End Function
    ''' <summary>
    ''' DataTable作成
    ''' </summary>
    ''' <param name="pintColLen"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SetTable(ByVal pintColLen As Integer) As DataTable
        Dim col As DataColumn = New DataColumn()
        Dim colTable As DataTable = New DataTable()
        Dim isAddSuccess As Boolean = False

        ' Creates pintColLen + 1 columns, for indexes 0 through pintColLen. Only indexes 0 to 5
        ' and 131 get names from modCommon, so pintColLen 131 gives 132 columns with the sort
        ' column last.
        Try
            ' DataTableインスタンスを作成する 
            For i As Integer = 0 To pintColLen
                ' DataColumnインスタンスを作成する 
                col = New DataColumn()

                ' 列名を設定する 
                Select Case i
                    ' An index with no Case keeps an empty ColumnName, which Columns.Add replaces
                    ' with a default name such as Column1, so named columns keep their positions.
                    ' Named DataName values must differ, or Add throws DuplicateNameException.
                    Case 0
                        col.ColumnName = modCommon.KanriNo.DataName
                    Case 1
                        col.ColumnName = modCommon.LastUpdateYmd.DataName
                    Case 2
                        col.ColumnName = modCommon.ShadaiNo.DataName
                    Case 3
                        col.ColumnName = modCommon.Shamei.DataName
                    Case 4
                        col.ColumnName = modCommon.Katashiki.DataName
                    Case 131
                        col.ColumnName = modCommon.SortKanriNo.DataName
                    Case 5
                        col.ColumnName = modCommon.FullPath.DataName
                End Select

                'データテーブルに列を追加する 
                colTable.Columns.Add(col)
                col.Dispose()
            Next
            isAddSuccess = True
        Catch ex As Exception
            Throw ex
        End Try

        If isAddSuccess Then
            Return colTable
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' DataTable作成
    ''' </summary>
    ''' <param name="pintColLen"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SetTable2(ByVal pintColLen As Integer) As DataTable
        Dim col As DataColumn = New DataColumn()
        Dim colTable As DataTable = New DataTable()
        Dim isAddSuccess As Boolean = False

        ' Same layout rules as SetTable, but indexes 3 and 4 use KeninType and MoushiokuriUmu. The
        ' sort column sits at index 107 and is named only when pintColLen is at least 107.
        Try
            ' DataTableインスタンスを作成する 
            For i As Integer = 0 To pintColLen
                ' DataColumnインスタンスを作成する 
                col = New DataColumn()

                ' 列名を設定する 
                Select Case i
                    Case 0
                        col.ColumnName = modCommon.KanriNo.DataName
                    Case 1
                        col.ColumnName = modCommon.LastUpdateYmd.DataName
                    Case 2
                        col.ColumnName = modCommon.ShadaiNo.DataName
                    Case 3
                        col.ColumnName = modCommon.KeninType.DataName
                    Case 4
                        col.ColumnName = modCommon.MoushiokuriUmu.DataName
                    Case 107
                        col.ColumnName = modCommon.SortKanriNo.DataName
                    Case 5
                        col.ColumnName = modCommon.FullPath.DataName
                End Select

                'データテーブルに列を追加する 
                colTable.Columns.Add(col)
                col.Dispose()
            Next
            isAddSuccess = True
        Catch ex As Exception
            Throw ex
        End Try

        If isAddSuccess Then
            Return colTable
        Else
            Return Nothing
        End If
    End Function
    Public Shared Function LenB(ByVal value As String) As Integer
        ' Counts bytes in Shift_JIS, where ASCII and half-width katakana take one byte and
        ' full-width characters take two, so 'AB' plus one hiragana gives 4.
        Return Encoding.GetEncoding(clsConst.SJIS).GetByteCount(value)
    End Function
    ''' <summary>
    ''' ファイル出力用PDFファイル設定情報
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetSavePdfDialog() As SaveFileDialog
        ' The filter, together with AddExtension from the shared settings, appends .pdf when the
        ' user types a name without an extension. The caller owns the returned dialog and disposes
        ' it.
        Dim dialog As SaveFileDialog = GetSaveFileDialog()
        dialog.Filter = "PDF (*.pdf)|*.pdf"

        Return dialog
    End Function

    ''' <summary>
    ''' ファイル出力用設定情報
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetSaveFileDialog() As SaveFileDialog
        ' OverwritePrompt asks before an existing file is replaced, and CheckFileExists is off so
        ' new names are allowed. RestoreDirectory puts the current directory back after the dialog
        ' closes.
        Return New SaveFileDialog() With {
            .CheckPathExists = True,
            .ValidateNames = True,
            .OverwritePrompt = True,
            .DereferenceLinks = False,
            .ShowHelp = False,
            .CheckFileExists = False,
            .CreatePrompt = False,
            .RestoreDirectory = True,
            .AddExtension = True
        }
    End Function

    ''' <summary>
    ''' 読み込み（CSV)用設定情報
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetReadCsvDialog() As OpenFileDialog
        ' Same pattern as GetSavePdfDialog, but for choosing an existing CSV to read.
        Dim dialog As OpenFileDialog = GetReadFileDialog()
        dialog.Filter = "CSV (カンマ区切り) (*.csv)|*.csv"

        Return dialog
    End Function

    ''' <summary>
    ''' 読み込み用設定情報
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetReadFileDialog() As OpenFileDialog
        ' CheckFileExists accepts only files that already exist, and DereferenceLinks returns the
        ' target of a chosen shortcut rather than the shortcut itself.
        Return New OpenFileDialog() With {
            .CheckPathExists = True,
            .ValidateNames = True,
            .DereferenceLinks = True,
            .ShowHelp = False,
            .CheckFileExists = True,
            .RestoreDirectory = True,
            .AddExtension = True
        }
    End Function
    ''' <summary>
    ''' データテーブル⇒ファイル書き込み
    ''' </summary>
    ''' <param name="DataTable"></param>
    ''' <param name="outPath"></param>
    ''' <param name="objectCount"></param>
    ''' <remarks></remarks>
    Public Shared Function fileOutput(ByVal DataTable As DataTable, ByVal outPath As String, ByVal objectCount As Integer) As Boolean
        Dim writeText As StringBuilder = New StringBuilder()

        ' Takes the first objectCount columns of each row in column order, joining them with tabs
        ' and leaving no tab after the last one. A DBNull cell becomes an empty string.
        ' objectCount must not exceed the table's column count, and with 0 nothing is taken from
        ' any row.
        For Each row As DataRow In DataTable.Rows
            For i As Integer = 0 To objectCount - 1
                If i = objectCount - 1 Then
                    ConcatText(writeText, row(i).ToString(), False)
                Else
                    ConcatText(writeText, row(i).ToString())
                End If
            Next
        Next

        ' Passes the built text to WriteFile, which replaces any existing file at outPath, and
        ' returns WriteFile's result.
        Return WriteFile(writeText, outPath)

    End Function

    ''' <summary>
    ''' ファイル書き込み
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function WriteFile(ByVal writeText As StringBuilder, ByVal outPath As String) As Boolean
        Dim result As Boolean = False
        Dim enc As Encoding = Encoding.GetEncoding(clsConst.SJIS)

        ' Append False replaces any existing file, and the text is encoded as Shift_JIS. result
        ' becomes True only after Write returns, so an I/O failure propagates as an exception
        ' rather than a False return.
        Using writer As New System.IO.StreamWriter(outPath, False, enc)
            writer.Write(writeText)
            result = True
        End Using

        Return result

    End Function

    ''' <summary>
    ''' テキスト結合
    ''' </summary>
    ''' <param name="unionText">追加元文字列</param>
    ''' <param name="AddText">追加する文字列</param>
    ''' <remarks></remarks>
    Public Shared Sub ConcatText(ByRef unionText As StringBuilder, ByVal AddText As String, Optional ByVal DelimiterFlg As Boolean = True)

        ' Each call adds a trailing tab unless the flag is False, so 'a', 'b', then 'c' with False
        ' give a, tab, b, tab, c.
        unionText.Append(AddText)
        If DelimiterFlg Then
            unionText.Append(ControlChars.Tab)
        End If

    End Sub

    ''' <summary>
    ''' エラー用文字列作成
    ''' </summary>
    ''' <param name="itemLineValue"></param>
    ''' <param name="itemNameValue"></param>
    ''' <param name="contentValue"></param>
    ''' <param name="inputValue"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ErrStrConcat(ByVal itemLineValue As String, ByVal itemNameValue As String,
                                        ByVal contentValue As String, ByVal inputValue As String) As String
        Dim strResult As String = String.Empty
        ' Builds three lines, each ending in CR+LF, from the clsConst labels. With content 全角文字
        ' and input abc, the third line is the content label followed by 全角文字（入力値：abc）.
        strResult &= clsConst.errorItemLine & itemLineValue & ControlChars.NewLine
        strResult &= clsConst.errorItemName & itemNameValue & ControlChars.NewLine
        strResult &= clsConst.errorContent & contentValue & "（" & clsConst.errorInputValue & inputValue & "）" & ControlChars.NewLine
        Return strResult
    End Function

    ''' <summary>
    ''' 英字の場合は大文字に変換する処理
    ''' </summary>
    ''' <param name="obj">対象となるコンボボックスのオブジェクト</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Shared Sub To_Upper(ByVal obj As ComboBox, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim pos As Integer       'キャレット（カーソル）位置
        Dim newText As String
        Dim keypress As String   'キー入力された文字

        ' Does nothing for DropDownList combos, which accept no typed text.
        If obj.DropDownStyle <> ComboBoxStyle.DropDownList Then

            'キー入力された文字が英字の場合大文字に変換する
            If obj.Text.Length < obj.MaxLength OrElse obj.MaxLength = 0 Then
                keypress = e.KeyChar.ToString.ToUpper()
                If keypress >= "A" And keypress <= "Z" Then
                    ' Handled stops the typed character from being inserted. The selection is then
                    ' replaced by the uppercase letter and the caret is placed just after it, so
                    ' for 'ab' with the caret at 1, typing c gives 'aCb' with the caret at 2.
                    e.Handled = True

                    'キー入力された文字の処理
                    pos = obj.SelectionStart
                    newText = obj.Text.Remove(pos, obj.SelectionLength)
                    newText = newText.Insert(pos, keypress.ToUpper)
                    obj.Text = newText

                    'カーソル位置の調整
                    obj.SelectionStart = pos + 1
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' システムエラー設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub DispSystemErrorMessage(ByVal exception As Exception)
        ' Shows E999D first. MessageBox is modal, so the log entry with the E999L text and the
        ' exception is written only after the user closes the dialog.
        MessageManager.DispMessage(clsConst.MsgE999D, MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
        clsLog.logger.Error(MessageManager.GetMessage(clsConst.MsgE999L), exception)
    End Sub

    ''' <summary>
    ''' 車台番号の形式チェック～半角英数字
    '''
    ''' </summary>
    ''' <param name="strDakoku"></param>
    ''' <param name="strShadaiNo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CheckShadaiNo(ByVal strDakoku As String, ByVal strShadaiNo As String) As String
        ' Returns W116D or an empty string, and nothing is checked unless strDakoku is non-empty.
        ' VB string comparison treats Nothing as equal to String.Empty here.
        Try
            '戻り値
            Dim MessageID As String = String.Empty

            '職権打刻の値が存在する場合
            If strDakoku <> String.Empty AndAlso strShadaiNo <> String.Empty Then

                '半角英数字チェック
                If navi_app.common.Utility.isNumChar(strShadaiNo) = False Then
                    ' Set when a non-empty strShadaiNo is rejected by Utility.isNumChar.
                    MessageID = clsConst.MsgW116D
                End If

            End If

            '職権打刻の値が存在する場合
            If strDakoku <> String.Empty AndAlso strShadaiNo.Length > 19 Then
                ' Length alone triggers this. With strDakoku set, a 20-character strShadaiNo gives
                ' W116D even when the first check passed, while 19 characters pass.
                MessageID = clsConst.MsgW116D
            End If

            Return MessageID

        Catch ex As Exception
            ' A bare Throw rethrows the exception with its original stack trace.
            Throw
        End Try
    End Function
End Class
