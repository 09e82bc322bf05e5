Imports GrapeCity.ActiveReports.Export.Pdf.Section

''' <summary>
''' 新規検査等届出書（括弧書き用）：ER310 と同じ帳票に帳票名を替えて出力する（自由入力があれば ER331RP を続ける）。
''' </summary>
Public Class ER320

    Public Function CreateReport(drRow As DataRow, outPath As String) As Boolean

        Try
            Dim RP As New ER310RP()
            RP.Title = clsConst.parenthesesChohyoName
            RP.SetDataRowToReport(drRow)
            RP.Run(False)

            If Not drRow.Item(130).ToString() = String.Empty Then
                Dim ER331RP As New ER331RP
                ER331RP.SetDataRowToReport(drRow)
                ER331RP.Run(False)
                RP.Document.Pages.AddRange(ER331RP.Document.Pages)
            End If

            Dim pdf As New PdfExport()
            pdf.Export(RP.Document, outPath)
            Return True

        Catch ex As Exception
            ' キャッチした例外をログに記録する
            MessageManager.DispMessage("E399D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, "新規検査等届出書（括弧書き用）")
            clsLog.logger.Error(MessageManager.GetMessage("E399D", "新規検査等届出書（括弧書き用）"), ex)
            Return False
        End Try
    End Function

End Class
