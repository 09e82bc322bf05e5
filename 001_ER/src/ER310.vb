' Renders a data row into one PDF at outPath, appending extra report pages when column 130 has
' text; failures are shown, logged and return False.
Imports GrapeCity.ActiveReports.Export.Pdf.Section

Public Class ER310

    ''' <summary>帳票名（ER320・ER330 は括弧書き用・３軸トレーラ用）</summary>
    Protected ChohyoName As String = clsConst.chohyoName

    Public Function CreateReport(drRow As DataRow, outPath As String) As Boolean

        Try
            Dim RP As New ER310RP()
            RP.Title = ChohyoName
            RP.SetDataRowToReport(drRow)
            RP.Run(False)

            ' A DBNull or empty value in column 130 converts to an empty string, so the extra
            ' pages are skipped.
            If Not drRow.Item(130).ToString() = String.Empty Then
                Dim ER331RP As New ER331RP
                ER331RP.SetDataRowToReport(drRow)
                ER331RP.Run(False)
                ' Both reports have run before this point, so the extra pages follow the main
                ' report's pages in the exported PDF.
                RP.Document.Pages.AddRange(ER331RP.Document.Pages)
            End If

            Dim pdf As New PdfExport()
            pdf.Export(RP.Document, outPath)
            Return True

        Catch ex As Exception
            ' キャッチした例外をログに記録する
            MessageManager.DispMessage("E399D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, ChohyoName)
            clsLog.logger.Error(MessageManager.GetMessage("E399D", ChohyoName), ex)
            Return False
        End Try
    End Function

End Class
