Imports GrapeCity.ActiveReports.Export.Pdf.Section

''' <summary>
''' 牽引車・被牽引車の申請書（ER150 の行）を出力する。
''' </summary>
Public Class ER340

    ''' <summary>
    ''' Returns True only after the PDF has been written. On any exception it shows E399D, logs it
    ''' and returns False, so the caller must check the result.
    ''' </summary>
    Public Function CreateReport(drRow As DataRow, outPath As String) As Boolean

        Try
            Dim RP As New ER340RP()
            RP.SetDataRowToReport(drRow)
            ' Run turns the added controls into RP.Document, which the export reads next. The
            ' order fill, then Run, then export is therefore required.
            RP.Run(False)

            Dim pdf As New PdfExport()
            pdf.Export(RP.Document, outPath)
            Return True

        Catch ex As Exception
            ' キャッチした例外をログに記録する
            MessageManager.DispMessage("E399D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, "牽引車・被牽引車")
            clsLog.logger.Error(MessageManager.GetMessage("E399D", "牽引車・被牽引車"), ex)
            Return False
        End Try
    End Function

End Class
