Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' 帳票（ER310RP・ER331RP・ER340RP）の配置。単位は pixel（96dpi）、Top は帳票の先頭からで、
''' SectionReport.PageHeight ごとに次のページになる。
''' </summary>
Friend Module ReportLayout

    ''' <summary>
    ''' Margin is the left edge of every row and also the title's top and left offset.
    ''' </summary>
    Friend Const Margin As Integer = 10
    Friend Const RowHeight As Integer = 14
    ''' <summary>項目名の幅</summary>
    Friend Const NameWidth As Integer = 170
    ''' <summary>2ページ目以降の項目の開始位置（ページ上端から）</summary>
    Private Const NextPageTop As Integer = 40

    ''' <summary>
    ''' One font instance of each kind is shared by every label on every report.
    ''' </summary>
    Private ReadOnly ItemFont As New Font("ＭＳ ゴシック", 7.5F)
    Private ReadOnly TitleFont As New Font("ＭＳ ゴシック", 14.0F, FontStyle.Bold)

    ''' <summary>
    ''' 文字を1行置く
    ''' </summary>
    Friend Sub AddText(ByVal rp As SectionReport, ByVal text As String, ByVal left As Single, ByVal top As Single, ByVal width As Single)
        ' Each label is exactly one RowHeight tall. Callers step y by RowHeight to get adjacent
        ' rows.
        rp.Controls.Add(New Label With {.Text = text, .Left = left, .Top = top, .Width = width, .Height = RowHeight, .Font = ItemFont})
    End Sub

    ''' <summary>
    ''' 帳票名を1ページ目の上端に置く
    ''' </summary>
    Friend Sub AddTitle(ByVal rp As SectionReport, ByVal title As String)
        ' The title is two rows high at top 10, so it spans y 10 to 38, just above the first rows
        ' at 45.
        rp.Controls.Add(New Label With {.Text = title, .Left = Margin, .Top = Margin, .Width = SectionReport.PageWidth - 2 * Margin, .Height = 2 * RowHeight, .Font = TitleFont})
    End Sub

    ''' <summary>
    ''' 項目名と値を1行ずつ、2列に並べる。1ページ目は top から bottom まで、続きは次のページに。
    ''' </summary>
    ''' <param name="names">項目名（行の列番号順）</param>
    ''' <param name="items">並べる列番号</param>
    Friend Sub AddItems(ByVal rp As SectionReport, ByVal names() As String, ByVal drRow As DataRow, ByVal items As IEnumerable(Of Integer),
                        ByVal top As Single, ByVal bottom As Single)
        ' Splits the printable width into two equal columns. In each column, NameWidth goes to the
        ' name and the rest to the value.
        Dim colWidth As Single = (SectionReport.PageWidth - 2 * Margin) / 2
        Dim x As Single = Margin
        Dim y As Single = top

        For Each i As Integer In items
            ' A row whose bottom would pass bottom moves on. From the left column it goes to the
            ' right column at the same top. From the right column it goes to the left column of
            ' the next page.
            If y + RowHeight > bottom Then
                If x = Margin Then
                    ' 右の列へ
                    x += colWidth
                Else
                    ' 次のページの左の列へ
                    Dim pageStart As Single = (CInt(Math.Floor(top / SectionReport.PageHeight)) + 1) * SectionReport.PageHeight
                    ' The next page starts at the page boundary above the current top. With top =
                    ' 300 on page 1, Floor gives 0, so the next page starts at PageHeight and the
                    ' new top is PageHeight + 40. That works because top always lies inside the
                    ' current page.
                    x = Margin
                    top = pageStart + NextPageTop
                    bottom = pageStart + SectionReport.PageHeight - NextPageTop
                End If
                ' The new column starts again at its top. On a new page, the bottom now leaves 40
                ' px at the page foot as well.
                y = top
            End If
            ' names is indexed by the same column number as drRow, so the names array must follow
            ' the row's column order.
            AddText(rp, names(i), x, y, NameWidth)
            AddText(rp, drRow(i).ToString(), x + NameWidth, y, colWidth - NameWidth)
            y += RowHeight
        Next
    End Sub

    ''' <summary>
    ''' text の QR コード（count 個の連結）を left, top から1行に perRow 個ずつ並べて置く
    ''' </summary>
    Friend Sub AddQrCode(ByVal rp As SectionReport, ByVal text As String, ByVal left As Single, ByVal top As Single,
                         ByVal count As Integer, ByVal perRow As Integer, ByVal version As Integer)
        ' Creates count empty Picture controls. mkQrCtrl fills them from text at the given
        ' version.
        Dim pics As New List(Of Picture)
        For k As Integer = 1 To count
            pics.Add(New Picture())
        Next

        Call New QRCodeManager().mkQrCtrl(pics, text, version)

        ' 同じ版の QR コードは同じ大きさ
        Dim size As Integer = If(pics(0).Image Is Nothing, 0, pics(0).Image.Width)
        ' Pictures fill each row left to right. With perRow 2, k=3 goes to (left + size, top +
        ' size). If the first picture has no image, size is 0 and every picture lands on left,
        ' top.
        For k As Integer = 0 To count - 1
            pics(k).Left = left + (k Mod perRow) * size
            pics(k).Top = top + (k \ perRow) * size
            rp.Controls.Add(pics(k))
        Next
    End Sub

End Module
