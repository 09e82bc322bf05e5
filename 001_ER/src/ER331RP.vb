''' <summary>
''' 新規検査等届出書の別紙：自由入力（行の項目 130、45行以内）を1行ずつ載せる。
''' </summary>
Public Class ER331RP
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub SetDataRowToReport(ByVal drRow As DataRow)
        AddTitle(Me, MsgText(EnumItem.dtRowItem.JiyuNyuryoku))

        Dim y As Single = 45
        ' Splitting on LF and trimming any CR treats CRLF and LF text alike. Each line is one
        ' label 14 px below the previous one. Unlike AddItems, nothing here wraps or moves to a
        ' new page.
        For Each line As String In drRow(EnumItem.dtRowItem.JiyuNyuryoku).ToString().Split(ControlChars.Lf)
            AddText(Me, line.TrimEnd(ControlChars.Cr), Margin, y, PageWidth - 2 * Margin)
            y += RowHeight
        Next
    End Sub

End Class
