''' <summary>
''' 牽引車・被牽引車の申請書：区分・車台番号・管理番号と、車両 1～7 と 8～14 の表。それぞれの
''' 左に還印 QR（QRCodeManager.CreateQrcodeDataKeinin）を clsConst の位置に置き、最後に申し送り。
''' </summary>
Public Class ER340RP
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>還印 QR の版</summary>
    Private Const QrVersion As Integer = 20
    ''' <summary>車両1台分の項目数と、表の各列の幅（No. の後に 車名コード～NR有無）</summary>
    Private Const GroupSize As Integer = 7
    ''' <summary>
    ''' Index 0 is the No. column and indices 1 to 7 hold one vehicle's seven items. The widths add
    ''' up to 515 px, so a table starting at x=240 ends at 755.
    ''' </summary>
    Private ReadOnly ColumnWidths() As Integer = {20, 55, 150, 55, 45, 80, 70, 40}

    Public Sub SetDataRowToReport(ByVal drRow As DataRow)
        AddTitle(Me, clsConst.chohyoName2 & clsConst.sheetName2)

        Dim y As Single = 45
        ' Three fixed rows at y = 45, 59 and 73. Their values get a 300 px wide field after the
        ' name column.
        For Each i As Integer In {EnumItem.dtRowItem2.KeninTypeCd, EnumItem.dtRowItem2.ShadaiNo, EnumItem.dtRowItem2.KanriNo}
            AddText(Me, MsgText2(i), Margin, y, NameWidth)
            AddText(Me, drRow(i).ToString(), Margin + NameWidth, y, 300)
            y += RowHeight
        Next

        Dim qr As New QRCodeManager()
        ' Vehicles 1 to 7 go beside the first 還印 QR (True) and vehicles 8 to 14 beside the second
        ' (False). Each QR's top is a clsConst position.
        AddVehicles(drRow, 1, qr.CreateQrcodeDataKeinin(drRow, True), clsConst.QR_IMAGE_POSITION_TOP_K1)
        AddVehicles(drRow, 8, qr.CreateQrcodeDataKeinin(drRow, False), clsConst.QR_IMAGE_POSITION_TOP_K2)

        ' The 申し送り row sits a fixed 250 px below the second QR's top. It does not depend on the
        ' table height of 8 rows × 14 = 112 px.
        y = clsConst.QR_IMAGE_POSITION_TOP_K2 + 250
        AddText(Me, MsgText2(EnumItem.dtRowItem2.Moushiokuri), Margin, y, NameWidth)
        AddText(Me, drRow(EnumItem.dtRowItem2.Moushiokuri).ToString(), Margin + NameWidth, y, PageWidth - 2 * Margin - NameWidth)
    End Sub

    ''' <summary>
    ''' 還印 QR と、その右に車両 first から7台の表（見出し＋1台1行）
    ''' </summary>
    Private Sub AddVehicles(ByVal drRow As DataRow, ByVal first As Integer, ByVal qrText As String, ByVal top As Integer)
        ' Places one QR picture at the fixed left position. The table starts at x = 240 at the
        ' same top.
        AddQrCode(Me, qrText, clsConst.QR_IMAGE_POSITION_LEFT_K, top, 1, 1, QrVersion)

        ' r and c both run from 0 to 7. Row 0 is the heading and rows 1 to 7 are vehicles; column
        ' 0 is No. and columns 1 to 7 are the items. GroupSize fits both because a table holds 7
        ' vehicles and a vehicle has 7 items.
        For r As Integer = 0 To GroupSize
            Dim x As Single = 240
            For c As Integer = 0 To GroupSize
                Dim text As String
                ' For first=8, r=1, c=1 the column is ShameiCd1 + 7×7 + 0, which is vehicle 8's
                ' 車名コード. For first=1, r=1, c=1 it is ShameiCd1 itself. When r = 0 or c = 0 the
                ' value of col is never read.
                Dim col As Integer = EnumItem.dtRowItem2.ShameiCd1 + (first + r - 2) * GroupSize + c - 1
                ' Vehicle 1's names end in "1", as MakeMsgText2 builds them, so TrimEnd turns
                ' "車名コード1" into "車名コード". Any other trailing digit would stay.
                If r = 0 Then
                    ' 見出し：1台目の項目名から番号を除く
                    text = If(c = 0, "No.", MsgText2(EnumItem.dtRowItem2.ShameiCd1 + c - 1).TrimEnd("1"c))
                Else
                    ' Column 0 shows the vehicle number, for example 8 to 14 in the second table.
                    text = If(c = 0, (first + r - 1).ToString(), drRow(col).ToString())
                End If
                ' Each cell is one RowHeight tall. x moves by that column's width, so the cells
                ' butt against each other.
                AddText(Me, text, x, top + r * RowHeight, ColumnWidths(c))
                x += ColumnWidths(c)
            Next
        Next
    End Sub

End Class
