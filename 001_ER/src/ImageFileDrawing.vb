''' <summary>
'''画像ファイルの表示クラス
''' </summary>
Public Class ImageFileDrawing

    Public Sub LogoFileView(filePath As String, logoBox As PictureBox)
        '同じ大きさのBitmapを作成する
        Dim bmp As New Bitmap(logoBox.Width, logoBox.Height)
        'GDI+描画オブジェクトを作成する
        Dim g As Graphics = Graphics.FromImage(bmp)

        ' The image is drawn at its own pixel size from the top-left corner, so any part larger
        ' than the box is cut off. Disposing it right after drawing frees the file that
        ' Image.FromFile holds open.
        Dim img As Image = Image.FromFile(filePath)
        'Imageを元の大きさで描画する
        g.DrawImage(
            img,
            0, 0, img.Width, img.Height)

        img.Dispose()
        g.Dispose()

        logoBox.Image = bmp
    End Sub

End Class
