''' <summary>
''' 新規検査等届出書（ER310・ER320・ER330）：入力項目を項目名と値で並べ、保安 QR と入庫 QR
''' （QRCodeManager.CreateQrcodeData）を clsConst の位置に置く。自由入力は ER331RP。
''' </summary>
Public Class ER310RP
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>QR コードの版。入庫 QR は4個まで連結し、2個ずつ2行に並べる（保安 QR の左）</summary>
    Private Const HoanQrVersion As Integer = 16
    ''' <summary>
    ''' The 入庫 QR uses a larger version than the 保安 QR, so its cells are bigger. Both sizes come
    ''' from the image width that mkQrCtrl produces.
    ''' </summary>
    Private Const QrVersion As Integer = 20
    ''' <summary>
    ''' Four Picture controls receive the 入庫 QR. With perRow 2 in AddQrCode they form a 2×2 block,
    ''' with k=3 placed one image to the right of and one below the first.
    ''' </summary>
    Private Const QrCount As Integer = 4

    ''' <summary>帳票名（ER320・ER330 は括弧書き用・３軸トレーラ用）</summary>
    Public Property Title As String = clsConst.chohyoName

    ''' <summary>
    ''' Builds every control of the report in one pass. The caller must call this before Run,
    ''' because Run lays out only the controls that already exist.
    ''' </summary>
    Public Sub SetDataRowToReport(ByVal drRow As DataRow)
        AddTitle(Me, Title)

        ' 諸元確認者（管理番号・氏名・所在地・電話番号）は1行に1項目
        Dim y As Single = 45
        ' Both drRow(i) and MsgText(i) use the enum value as their index, so the dtRowItem values
        ' must match the DataRow column positions and the MsgText order. Rows fall at y = 45, 59,
        ' 73 and so on, 14 px apart.
        For i As Integer = EnumItem.dtRowItem.KanriNo To EnumItem.dtRowItem.Tel
            AddText(Me, MsgText(i), Margin, y, NameWidth)
            AddText(Me, drRow(i).ToString(), Margin + NameWidth, y, PageWidth - 2 * Margin - NameWidth)
            y += RowHeight
        Next

        ' その他の項目は2列で、QR コードの上まで
        Dim items = Enumerable.Range(EnumItem.dtRowItem.NyuryokuCd, EnumItem.dtRowItem.JiyuNyuryoku - EnumItem.dtRowItem.NyuryokuCd) _
                              .Where(Function(i) i < EnumItem.dtRowItem.KanriNo OrElse i > EnumItem.dtRowItem.Tel)
        ' The range covers NyuryokuCd up to JiyuNyuryoku - 1, so the free text goes only to
        ' ER331RP. The list starts one blank row below the confirmer block and must end one row
        ' above the 保安 QR. Rows that do not fit continue in the right column and then on the next
        ' page.
        AddItems(Me, MsgText, drRow, items, y + RowHeight, clsConst.HOAN_QR_IMAGE_POSITION_TOP - RowHeight)

        Dim qr As New QRCodeManager()
        ' The True and False arguments select the 保安 and 入庫 QR texts. Each call builds its QR from
        ' the whole row.
        AddQrCode(Me, qr.CreateQrcodeData(drRow, True), clsConst.HOAN_QR_IMAGE_POSITION_LEFT, clsConst.HOAN_QR_IMAGE_POSITION_TOP, 1, 1, HoanQrVersion)
        AddQrCode(Me, qr.CreateQrcodeData(drRow, False), clsConst.QR_IMAGE_POSITION_LEFT, clsConst.QR_IMAGE_POSITION_TOP, QrCount, 2, QrVersion)
    End Sub

End Class
