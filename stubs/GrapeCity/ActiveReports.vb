' Stand-in for GrapeCity ActiveReports (section reports), which cannot be had here.
' Only what ER's reports use: a SectionReport holds controls placed in pixels (96 dpi) from the top
' of its first page; Run lays them out on A4 pages (a control whose Top lies past a page's height
' falls on the next page) into Document.Pages, which PdfExport writes out.
Imports System.Drawing

Namespace GrapeCity.ActiveReports

    Public Class SectionReport

        ''' <summary>A4 の大きさ（ピクセル、96dpi）</summary>
        Public Const PageWidth As Integer = 794
        Public Const PageHeight As Integer = 1123

        Public ReadOnly Property Controls As New List(Of SectionReportModel.ARControl)
        Public ReadOnly Property Document As New Document.SectionDocument

        Public Sub Run(syncDocument As Boolean)
            Document.Pages.Clear()
            For Each ctl In Controls
                Dim pageNo As Integer = CInt(Math.Floor(ctl.Top / PageHeight))
                While Document.Pages.Count <= pageNo
                    Document.Pages.Add(New Document.Page(Document.Pages.Count * PageHeight))
                End While
                Document.Pages(pageNo).Controls.Add(ctl)
            Next
        End Sub

    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Document

    Public Class SectionDocument
        Public ReadOnly Property Pages As New PagesCollection
    End Class

    Public Class PagesCollection
        Inherits List(Of Page)
    End Class

    ''' <summary>1ページ: そのページに載るコントロール（Top は帳票の先頭から、Offset はこのページの上端）</summary>
    Public Class Page
        Friend ReadOnly Offset As Single
        Friend ReadOnly Controls As New List(Of SectionReportModel.ARControl)

        Friend Sub New(offset As Single)
            Me.Offset = offset
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.SectionReportModel

    Public MustInherit Class ARControl
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As Boolean = True

        ''' <summary>ページ上端 offset のページに描く</summary>
        Friend MustOverride Sub Draw(g As Graphics, offset As Single)
    End Class

    ''' <summary>1行の文字</summary>
    Public Class Label
        Inherits ARControl

        Public Property Text As String = String.Empty
        Public Property Font As New Font("ＭＳ ゴシック", 9.0F)

        Friend Overrides Sub Draw(g As Graphics, offset As Single)
            Using fmt As New StringFormat(StringFormatFlags.NoWrap)
                g.DrawString(Text, Font, Brushes.Black, New RectangleF(Left, Top - offset, Width, Height), fmt)
            End Using
        End Sub
    End Class

    ''' <summary>画像（Width/Height が 0 なら画像の大きさのまま）</summary>
    Public Class Picture
        Inherits ARControl

        Public Property Image As Image

        Friend Overrides Sub Draw(g As Graphics, offset As Single)
            If Image Is Nothing Then Return
            g.DrawImage(Image, Left, Top - offset, If(Width > 0, Width, Image.Width), If(Height > 0, Height, Image.Height))
        End Sub
    End Class

End Namespace
