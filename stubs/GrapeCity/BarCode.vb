' Stand-in for GrapeCity.Win.BarCode (GrapeCity's bar-code control GcBarCode), which cannot be had here.
' Only the members ER's QRCodeManager calls. The QR symbol is made by QRCoder: a real, readable QR
' code of Value at the set error level and version. With Connection, Value is cut into the parts that
' fit the version and the symbol holds part ConnectionNo; QRCoder writes no structured-append header,
' so each part is a plain symbol and the parts read in order give Value.
Imports System.Drawing
Imports QRCoder

Namespace GrapeCity.Win.BarCode.ValueType

    Public Enum BarType
        QRCode
    End Enum

End Namespace

Namespace GrapeCity.Win.BarCode.Options

    ''' <summary>QRコードの設定</summary>
    Public Class QRCode

        Public Enum EnumErrorLevel
            H
        End Enum

        Public Property ErrorLevel As EnumErrorLevel
        Public Property Version As Integer
        Public Property Connection As Boolean
        Public Property ConnectionNo As Integer

    End Class

End Namespace

Namespace GrapeCity.Win.BarCode

    Public Class GcBarCode
        Implements IDisposable

        ''' <summary>1モジュールの大きさ（ピクセル）</summary>
        Private Const ModulePixels As Integer = 2

        Public Property Type As ValueType.BarType
        Public Property Message As Boolean
        Public Property AdjustSize As Boolean
        Public ReadOnly Property QRCode As New Options.QRCode
        Public Property Value As String

        ''' <summary>QRコードの画像を作る。Value（連結時はその部分）が版に入らなければ例外。</summary>
        Public Function CreateMetafile() As Image
            Dim text As String = Value
            If QRCode.Connection Then
                For i As Integer = 0 To QRCode.ConnectionNo
                    If text.Length = 0 Then Throw New ArgumentException("連結番号 " & QRCode.ConnectionNo & " に載せるデータがありません。")
                    Dim n As Integer = FitLength(text)
                    text = If(i = QRCode.ConnectionNo, text.Substring(0, n), text.Substring(n))
                Next
            End If
            Using data As QRCodeData = Encode(text), qr As New QRCoder.QRCode(data)
                Return qr.GetGraphic(ModulePixels)
            End Using
        End Function

        Private Function Encode(text As String) As QRCodeData
            Dim level = CType([Enum].Parse(GetType(QRCodeGenerator.ECCLevel), QRCode.ErrorLevel.ToString()), QRCodeGenerator.ECCLevel)
            Using gen As New QRCodeGenerator()
                Return gen.CreateQrCode(text, level, False, False, QRCodeGenerator.EciMode.Default, QRCode.Version)
            End Using
        End Function

        ''' <summary>text の先頭から版に入る最長の文字数</summary>
        Private Function FitLength(text As String) As Integer
            Dim lo As Integer = 0
            Dim hi As Integer = text.Length
            While lo < hi
                Dim m As Integer = (lo + hi + 1) \ 2
                Try
                    Encode(text.Substring(0, m)).Dispose()
                    lo = m
                Catch ex As QRCoder.Exceptions.DataTooLongException
                    hi = m - 1
                End Try
            End While
            Return lo
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
