' Builds QR code images for ActiveReports section report Picture controls, and assembles the
' comma-separated text those symbols carry from a DataRow. mkQrCtrl fills a list of Picture
' controls through mkQrCd. mkQrCd fixes error correction at level H and hands off to
' mkQrCdRenketsu, which drives a GcBarCode instance and returns its metafile. Image-building
' failures come back as Nothing rather than as exceptions, and mkQrCtrl hides each control whose
' image is Nothing. The two record builders read drRow only by column ordinal: one emits a
' "#JC002," record whose layout depends on a flag, and the other a "#BK001,"/"#BK002," record from
' one of two column ranges. The class holds no fields, so no call depends on an earlier one.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.Win.BarCode

#Region "QRコードマネージャクラス"

Public Class QRCodeManager

    ''' <summary>
    ''' QRコード作成
    ''' </summary>
    ''' <param name="lstPic"></param>
    ''' <param name="pstrText"></param>
    ''' <param name="pintVersion"></param>
    Public Sub mkQrCtrl(ByRef lstPic As Generic.List(Of GrapeCity.ActiveReports.SectionReportModel.Picture), _
                        ByVal pstrText As String, _
                        ByVal pintVersion As Integer)
        ' Fills every Picture in lstPic with a QR symbol built from the same full pstrText and
        ' version, walking the list from last to first. Each index k of 1 or more always gets a
        ' linked symbol with connection number k, because intCount is passed to mkQrCd and
        ' mkQrCdRenketsu subtracts one. Walking backwards lets index 0 check whether index 1
        ' already holds an image before it chooses linked or unlinked mode. An empty list makes
        ' the loop run zero times and changes nothing. A single control gets one unlinked symbol.
        Try

            ' The upper bound is fixed once. intCount then serves both as the one-based position
            ' of the control being filled and as the link value handed to mkQrCd.
            Dim intCnt = lstPic.Count

            ' Example with three controls: intCount 3 sets lstPic(2) with link value 3 (connection
            ' number 2), and intCount 2 sets lstPic(1) with 2 (number 1). intCount 1 then finds
            ' lstPic(1).Image present and sets lstPic(0) with 1 (number 0). If lstPic(1) had come
            ' back Nothing, lstPic(0) would get an unlinked symbol instead, while lstPic(2) would
            ' keep its linked one.
            For intCount = intCnt To 1 Step -1
                ' QRコード連結しない場合もしくは最終コントロールの場合
                If intCount = 1 Then

                    ' コントロール数が1つの場合
                    If lstPic.Count = 1 OrElse lstPic(1).Image Is Nothing Then
                        ' The list holds one control, or the second control got no image, so the
                        ' first control is built as an unlinked symbol carrying the whole text on
                        ' its own.
                        lstPic(0).Image = Me.mkQrCd(pstrText, pintVersion, 0)
                    Else
                        ' Reached when the second control has an image. The first symbol is then
                        ' built linked, with link number 0.
                        lstPic(0).Image = Me.mkQrCd(pstrText, pintVersion, 1)
                    End If
                    ' QRコード連結する場合
                Else
                    ' Controls after the first are never built unlinked. The value passed is the
                    ' one-based position, which becomes ConnectionNo intCount - 1 inside
                    ' mkQrCdRenketsu.
                    lstPic(intCount - 1).Image = Me.mkQrCd(pstrText, pintVersion, intCount)
                End If

                ' コントロールに画像がない場合
                If lstPic(intCount - 1).Image Is Nothing Then
                    ' コントロールを非表示にする
                    lstPic(intCount - 1).Visible = False
                End If

            Next

        Catch ex As Exception

            ' Throw with no argument rethrows the caught exception with its stack trace intact.
            ' mkQrCd already turns its own failures into Nothing, so an exception reaching this
            ' point comes from the list itself, for example a Nothing lstPic, or from setting
            ' Image or Visible on a control.
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' QRコード作成
    ''' </summary>
    ''' <param name="pstrText"></param>
    ''' <param name="pintVersion"></param>
    ''' <returns></returns>
    Public Function mkQrCd(ByVal pstrText As String, _
                           ByVal pintVersion As Integer, _
                           Optional ByVal pintRenketus As Integer = 0) As Image
        ' Builds one symbol and always uses error correction level H. pintRenketus passes through
        ' unchanged: 0 (the default) or any negative value gives an unlinked symbol, and n of 1 or
        ' more gives linked symbol number n - 1. Callers detect a failed build by testing the
        ' result for Nothing, which is how mkQrCtrl decides to hide a control.
        Try
            ' 誤り訂正の初期値
            Dim pErrChk As GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel = Options.QRCode.EnumErrorLevel.H

            ' QRコード作成
            Return mkQrCdRenketsu(pstrText, pintRenketus, pErrChk, pintVersion)

        Catch ex As Exception

            ' Failure is reported as Nothing, never as an exception, so every caller has to check
            ' the returned Image before using it.
            Return Nothing

        End Try
    End Function

    ''' <summary>
    ''' QRコード作成(連結用)
    ''' </summary>
    ''' <returns></returns>
    Private Function mkQrCdRenketsu(ByVal pstrText As String, _
                                    ByVal pintRenketus As Integer, _
                                    ByVal pErrChk As GrapeCity.Win.BarCode.Options.QRCode.EnumErrorLevel, _
                                    ByVal pintVerNo As Integer) As Image
        ' Configures a new GcBarCode for QR output with the given error level, version, link
        ' settings and text, then returns the image from CreateMetafile. Turning Message and
        ' AdjustSize off keeps caption text out of the image and stops the control from resizing
        ' itself. The Return inside the Using block evaluates CreateMetafile first and disposes
        ' the control afterwards, before the value leaves the method. Any exception during setup
        ' or image creation is caught and becomes Nothing.
        Try

            ' QRコード作成
            Using MyGcBarCode1 As New GcBarCode()

                ' QRコードを設定する
                MyGcBarCode1.Type = GrapeCity.Win.BarCode.ValueType.BarType.QRCode

                ' バーコードの下にメッセージは表示しない
                MyGcBarCode1.Message = False

                ' バーコードの自動サイズ調整は無効にする
                MyGcBarCode1.AdjustSize = False

                ' 誤り訂正レベル設定（選択された訂正レベル）
                MyGcBarCode1.QRCode.ErrorLevel = pErrChk

                ' バージョン設定
                MyGcBarCode1.QRCode.Version = pintVerNo

                ' pintRenketus is one-based as callers pass it. Zero or less means no linking, and
                ' 1, 2, 3 map to ConnectionNo 0, 1, 2. Changing this offset would shift every
                ' linked symbol from mkQrCtrl, which passes k + 1 for index k.
                If pintRenketus <= 0 Then

                    ' 分離設定
                    MyGcBarCode1.QRCode.Connection = False

                Else
                    ' 分離設定
                    MyGcBarCode1.QRCode.Connection = True

                    ' 連結番号を設定
                    MyGcBarCode1.QRCode.ConnectionNo = pintRenketus - 1

                End If

                ' QRコードに出力するデータを設定
                MyGcBarCode1.Value = pstrText

                ' 作成したQRコードの画像を返す
                Return MyGcBarCode1.CreateMetafile()

            End Using


        Catch ex As Exception

            ' QRコードの作成に失敗
            Return Nothing

        End Try

    End Function

#Region "○:入庫     #JC002"

    ''' <summary>
    ''' QRコードに表示するデータを作成する
    ''' </summary>
    ''' <param name="drRow">データセットの1行</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateQrcodeData(ByVal drRow As DataRow, ByVal hoanFlg As Boolean) As String

        '----------------------------------------------
        '変数
        '----------------------------------------------
        Dim strRtn As String = String.Empty

        ' Builds the "#JC002" record as comma-separated fields, reading drRow only by ordinal, so
        ' the column order of the source data set is part of the contract. Values are written as
        ' their ToString text with no quoting or escaping, so a comma inside a value adds an extra
        ' field. DBNull columns become empty fields because DBNull.ToString returns an empty
        ' string. The header goes first, and both branches then write their fields in record
        ' order.
        strRtn = "#JC002,"

        '----------------------------------------------
        '共通項目
        '----------------------------------------------
        If hoanFlg = True Then
            ' With hoanFlg set, only columns 24, 14, 15, 6 and 7 are read. The three leading
            ' fields, which the other branch fills from columns 12, 13, 17 and 18, are left empty
            ' here, and every field after 塗色 is emitted empty.
            strRtn = strRtn & ","                                                   '移動ｲﾍﾞﾝﾄ
            strRtn = strRtn & ","                                                   '商品仕向
            strRtn = strRtn & ","                                                   '商品装備

            ' Uses the same engine-type conversion as the other branch. GetQrGendokiKatashiki
            ' rethrows its errors, so a malformed value in column 24 stops the whole record.
            Dim strGenKata As String = Me.GetQrGendokiKatashiki(drRow(24).ToString)
            strRtn = strRtn & strGenKata & ","                                      '原動機型式
            ' Column 14 is bracketed and written with no comma before column 15, so both share one
            ' field. Column 14 = "A1" and column 15 = "7" give "[A1]7,", while an empty column 14
            ' leaves just "7,".
            If drRow(14).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(14).ToString & "]"                    '車台番号(ALC)
            End If

            strRtn = strRtn & drRow(15).ToString & ","                              '連結No.
            strRtn = strRtn & ","                                                   '単位
            strRtn = strRtn & ","                                                   '製番
            strRtn = strRtn & ","                                                   '製カン
            strRtn = strRtn & ","                                                   '商品句(予定)
            ' This field has no label and is always empty, in both branches.
            strRtn = strRtn & ","
            strRtn = strRtn & drRow(6).ToString & ","                               '拡張情報処理ｼｰﾝｺｰﾄﾞ
            strRtn = strRtn & drRow(7).ToString & ","                               '塗色
            ' From here to the end of the branch, 140 empty fields are written, each followed by a
            ' comma, so a hoanFlg record always ends with a trailing comma.
            strRtn = strRtn & ","                                                   '入庫単位号機
            strRtn = strRtn & ","                                                   '作業完了年月日
            strRtn = strRtn & ","                                                   '作業手順
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","                                                   '検査項目
        Else
            ' Column 12 fills the first data field. Column 13 goes into the next field only when
            ' column 12 is exactly "999"; any other text, even with surrounding spaces, leaves
            ' that field empty. The field count is the same either way.
            strRtn = strRtn & drRow(12).ToString & ","                              '移動指定・変更指定
            If drRow(12).ToString.Equals("999") Then
                strRtn = strRtn & drRow(13).ToString & ","                          '移動先所在ｺｰﾄﾞ
            Else
                strRtn = strRtn & ","                                               '移動先所在ｺｰﾄﾞ
            End If

            ' Column 18 and the Katashiki lookup of column 17 are joined into one field with no
            ' separator. The lookup runs only when column 17 is non-empty, so an empty 17 yields
            ' column 18 alone. Whatever InitPreEntryMaster.GetValue2 returns is appended as it is.
            strRtn = strRtn & drRow(18).ToString                                    '検査型式(品番ｵｰﾀﾞ)
            If drRow(17).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(17).ToString)               '検査型式(品番ｱｯﾌﾟ)
            End If
            strRtn = strRtn & ","

            Dim strGenKata As String = Me.GetQrGendokiKatashiki(drRow(24).ToString)
            strRtn = strRtn & strGenKata & ","                                      '原動機型式
            If drRow(14).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(14).ToString & "]"                    '車台番号(ALC)
            End If

            strRtn = strRtn & drRow(15).ToString & ","                              '連結No.
            strRtn = strRtn & ","                                                   '単位
            strRtn = strRtn & ","                                                   '製番
            strRtn = strRtn & ","                                                   '製カン
            strRtn = strRtn & ","                                                   '商品句(予定)
            strRtn = strRtn & ","
            strRtn = strRtn & drRow(6).ToString & ","                               '拡張情報処理ｼｰﾝｺｰﾄﾞ
            strRtn = strRtn & drRow(7).ToString & ","                               '塗色
            strRtn = strRtn & ","                                                   '入庫単位号機
            strRtn = strRtn & ","                                                   '作業完了年月日
            strRtn = strRtn & ","                                                   '作業手順
            strRtn = strRtn & ","                                                   '検査項目
            strRtn = strRtn & ","
            ' Two empty fields come before the tyre columns 19 and 20. These positions are fixed
            ' by the record layout, so removing an empty field shifts every field after it.
            strRtn = strRtn & drRow(19).ToString & ","                              '検査項目(ﾀｲﾔ(F))
            strRtn = strRtn & drRow(20).ToString & ","                              '検査項目(ﾀｲﾔ(R))
            strRtn = strRtn & ","                                                   '検査項目(ﾊﾟｰﾂNo)
            strRtn = strRtn & drRow(21).ToString & ","                              '検査項目1(検査種別)
            ' Column 22 is written only when column 21 is exactly "999", the same rule as columns
            ' 12 and 13 above.
            If drRow(21).ToString.Equals("999") Then
                strRtn = strRtn & drRow(22).ToString & ","                          '検査項目2(ﾊﾘｱﾙ型式)
            Else
                strRtn = strRtn & ","                                               '検査項目2(ﾊﾘｱﾙ型式)
            End If
            strRtn = strRtn & drRow(28).ToString & ","                              '検査項目3(ﾚｵﾑ種別)
            ' Here the marker is the two-character "99" on column 28, not "999". With any other
            ' value the 'other' field stays empty but is still emitted.
            If drRow(28).ToString = "99" Then
                strRtn = strRtn & drRow(29).ToString & ","                          '検査項目3(その他)
            Else
                strRtn = strRtn & ","                                               '検査項目3(その他)
            End If
            ' Columns are not read in ascending order: 128 here, then 26 and 27, then 115. Output
            ' order follows the record layout, so a new field has to go in at its position in the
            ' record, not at its column number.
            strRtn = strRtn & drRow(128).ToString & ","                             '検査項目(A/Cｶﾞｽ種別)
            strRtn = strRtn & drRow(26).ToString & ","                              '検査項目4(開梱要否)
            strRtn = strRtn & ","                                                   '検査項目5
            strRtn = strRtn & drRow(27).ToString & ","                              '検査項目6(書類有無)
            ' Column 115 is left-padded only when it is exactly one character long: "5" becomes
            ' "05" and "12" stays "12". An empty value stays empty because its length is 0, and
            ' three or more characters pass through unchanged.
            If drRow(115).ToString.Length = 1 Then
                strRtn = strRtn & "0" & drRow(115).ToString & ","                   '検査項目(原因分類区分)
            Else
                strRtn = strRtn & drRow(115).ToString & ","                         '検査項目(原因分類区分)
            End If
            strRtn = strRtn & drRow(64).ToString & ","                              '検査項目(その他不具合)
            strRtn = strRtn & drRow(129).ToString & ","                             '検査項目(不具合1:項目区分)
            strRtn = strRtn & drRow(65).ToString & ","                              '検査項目(不具合1:発生場所)
            strRtn = strRtn & ","                                                   '検査項目(不具合2~3)
            strRtn = strRtn & drRow(66).ToString & ","                              '検査項目(不具合4)
            strRtn = strRtn & drRow(67).ToString & ","                              '検査項目(不具合5)
            strRtn = strRtn & drRow(68).ToString & ","                              '検査項目(不具合6)
            strRtn = strRtn & drRow(69).ToString & ","                              '検査項目(不具合7)
            strRtn = strRtn & drRow(70).ToString & ","                              '検査項目(不具合8)
            strRtn = strRtn & drRow(71).ToString & ","                              '検査項目(不具合9)
            strRtn = strRtn & ","                                                   '検査項目(不具合10)
            strRtn = strRtn & ","                                                   '検査項目(キーNo.2)
            strRtn = strRtn & drRow(72).ToString & ","                              '検査項目(商品コード2)
            strRtn = strRtn & ","                                                   '検査項目(処置区分2)
            strRtn = strRtn & ","                                                   '検査項目(詳細処置区分2)
            strRtn = strRtn & drRow(73).ToString & ","                              '検査項目(不具合コード2-1)
            strRtn = strRtn & drRow(74).ToString & ","                              '検査項目(不具合内容2-1)
            strRtn = strRtn & ","                                                   '検査項目(不具合コード2-2)
            strRtn = strRtn & ","                                                   '検査項目(不具合内容2-2)
            strRtn = strRtn & drRow(75).ToString & ","                              '検査項目(不具合コード2-3)
            strRtn = strRtn & ","                                                   '検査項目(不具合内容2-3)
            strRtn = strRtn & ","                                                   '検査項目(不具合コード2-4)
            strRtn = strRtn & drRow(76).ToString & ","                              '検査項目(不具合原因2)
            strRtn = strRtn & drRow(77).ToString & ","                              '検査項目(品質処理連番2)
            ' Columns 54 to 60 are read in the order 55, 56, 54, 58, 59, 57, 60, and 78 to 83 in a
            ' similar interleaved order, to match the record's field order, not the column order.
            strRtn = strRtn & drRow(55).ToString & ","                              '検査項目2-A(フィールドブレーキ)
            strRtn = strRtn & drRow(56).ToString & ","                              '検査項目(不具合1)
            strRtn = strRtn & drRow(54).ToString & ","                              '検査項目(不具合発生場所1)
            strRtn = strRtn & drRow(58).ToString & ","                              '検査項目(不具合2)
            strRtn = strRtn & drRow(59).ToString & ","                              '検査項目(不具合発生場所2)
            strRtn = strRtn & drRow(57).ToString & ","                              '検査項目(新不具合フラグ2)
            strRtn = strRtn & drRow(60).ToString & ","                              '検査項目3(品番オーダー)
            strRtn = strRtn & drRow(79).ToString & ","                              '検査項目(不具合3)
            strRtn = strRtn & drRow(80).ToString & ","                              '検査項目(不具合発生場所3)
            strRtn = strRtn & drRow(78).ToString & ","                              '検査項目(新不具合ﾌﾗｸﾞ3)
            strRtn = strRtn & drRow(82).ToString & ","                              '検査項目(不具合4)
            strRtn = strRtn & drRow(83).ToString & ","                              '検査項目(不具合発生場所4)
            strRtn = strRtn & drRow(81).ToString & ","                              '検査項目(新不具合4)
            strRtn = strRtn & drRow(84).ToString & ","                              '検査項目(ｷｰNo. 2)
            strRtn = strRtn & ","                                                   '検査項目(不具合コード1-1)
            strRtn = strRtn & ","                                                   '検査項目(不具合内容1-1)
            strRtn = strRtn & drRow(85).ToString & ","                              '検査項目(不具合コード1-2)
            strRtn = strRtn & ","                                                   '検査項目(不具合内容1-2)
            strRtn = strRtn & ","                                                   '検査項目(不具合コード1-3)
            strRtn = strRtn & drRow(86).ToString & ","                              '検査項目(不具合内容1-3)
            strRtn = strRtn & drRow(87).ToString & ","                              '検査項目(不具合原因1)
            strRtn = strRtn & drRow(89).ToString & ","                              '検査項目(不具合処置1)
            strRtn = strRtn & drRow(90).ToString & ","                              '検査項目(不具合発生工程1)
            strRtn = strRtn & drRow(92).ToString & ","                              '検査項目(不具合処置2)
            strRtn = strRtn & drRow(93).ToString & ","                              '検査項目(不具合発生工程2)
            strRtn = strRtn & drRow(94).ToString & ","                              '検査項目2(不具合原因2-1)
            strRtn = strRtn & drRow(107).ToString & ","                             '検査項目2(責任工程/自己過失1-1)
            strRtn = strRtn & drRow(108).ToString & ","                             '検査項目2(不具合原因2-2)
            strRtn = strRtn & drRow(109).ToString & ","                             '検査項目2(工程/自己過失2)
            strRtn = strRtn & drRow(110).ToString & ","                             '検査項目(品番オーダー1)
            strRtn = strRtn & drRow(95).ToString & ","                              '検査項目(品番アップ1)
            strRtn = strRtn & ","                                                   '検査項目(手配オーダー1)
            strRtn = strRtn & drRow(96).ToString & ","                              '検査項目(手配アップ1)
            strRtn = strRtn & ","                                                   '検査項目(手配オーダー2)
            strRtn = strRtn & drRow(97).ToString & ","                              '検査項目(手配アップ2)
            strRtn = strRtn & ","                                                   '検査項目(手配オーダー3)
            strRtn = strRtn & drRow(98).ToString & ","                              '検査項目(手配アップ3)
            strRtn = strRtn & ","                                                   '検査項目(手配オーダー4)
            strRtn = strRtn & drRow(99).ToString & ","                              '検査項目(手配アップ4)
            strRtn = strRtn & ","                                                   '検査項目(手配オーダー5)
            strRtn = strRtn & drRow(100).ToString & ","                             '検査項目(手配アップ5)
            strRtn = strRtn & ","                                                   '検査項目(手配オーダー6)
            strRtn = strRtn & drRow(101).ToString & ","                             '検査項目(手配アップ6)
            strRtn = strRtn & ","                                                   '検査項目(手配オーダー7)
            strRtn = strRtn & drRow(102).ToString & ","                             '検査項目(手配アップ7)
            strRtn = strRtn & ","                                                   '検査項目(手配オーダー8)
            strRtn = strRtn & drRow(103).ToString & ","                             '検査項目(手配アップ8)
            strRtn = strRtn & ","                                                   '検査項目(手配オーダー9)
            strRtn = strRtn & drRow(104).ToString & ","                             '検査項目(手配アップ9)
            strRtn = strRtn & ","                                                   '検査項目(手配オーダー10)
            strRtn = strRtn & drRow(105).ToString & ","                             '検査項目(手配アップ10)
            strRtn = strRtn & ","                                                   '検査項目(キーNo.3)
            ' Column 106 fills a field with no label, between the fields labelled キーNo.3 and
            ' 処置区分3.
            strRtn = strRtn & drRow(106).ToString & ","
            strRtn = strRtn & ","                                                   '検査項目(処置区分3)
            strRtn = strRtn & ","                                                   '検査項目(キーNo.4)
            ' From here columns 30 to 47 pass through clsCommon.cmConvertTruncate, except 45,
            ' which uses clsCommon.cmConvert. Columns 41 and 48 are not read. Column 49 is written
            ' raw, and 50 and 51 go through cmConvert.
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(30).ToString) & "," '検査項目(商品コード1)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(32).ToString) & "," '検査項目(処置区分1)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(33).ToString) & "," '検査項目(詳細処置区分1)
            strRtn = strRtn & ","                                                   '検査項目(詳細処置区分4)
            strRtn = strRtn & ","                                                   '検査項目(不具合コード5-1)
            strRtn = strRtn & ","                                                   '検査項目(不具合内容5-1)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(34).ToString) & "," '検査項目(不具合コード5-2)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(35).ToString) & "," '検査項目(不具合内容5-3)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(36).ToString) & "," '検査項目(不具合コード4-1)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(37).ToString) & "," '検査項目(不具合内容4-1)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(38).ToString) & "," '検査項目(不具合コード4-2)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(39).ToString) & "," '検査項目(不具合内容4-3)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(44).ToString) & "," '検査項目(不具合コード3-1)
            strRtn = strRtn & clsCommon.cmConvert(drRow(45).ToString) & ","         '検査項目(不具合内容3-1)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(40).ToString) & "," '検査項目(不具合コード3-2)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(42).ToString) & "," '検査項目(不具合コード3-3)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(43).ToString) & "," '検査項目(不具合内容3-3)
            strRtn = strRtn & ","                                                   '検査項目4
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(31).ToString) & "," '検査項目2(商品コード)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(46).ToString) & "," '検査項目(不具合コード2-1)
            strRtn = strRtn & clsCommon.cmConvertTruncate(drRow(47).ToString) & "," '検査項目(不具合内容2-1)
            strRtn = strRtn & drRow(49).ToString & ","                              '検査項目(項目区分)
            strRtn = strRtn & clsCommon.cmConvert(drRow(50).ToString) & ","         '検査項目(不具合発生場所)
            strRtn = strRtn & clsCommon.cmConvert(drRow(51).ToString) & ","         '検査項目(補足事項)
            strRtn = strRtn & ","                                                   '検査項目(補足事項)
            strRtn = strRtn & drRow(117).ToString & ","                             '検査項目(工程関連)
            strRtn = strRtn & ","                                                   '検査項目(品質処理連番)
            strRtn = strRtn & drRow(116).ToString & ","                             '検査項目3(新不具合フラグ1~5　or　1~2)
            strRtn = strRtn & ","                                                   '検査項目3(不具合　1-6~10　or　3-4)
            strRtn = strRtn & ","                                                   '検査項目3(新不具合フラグ6~10　or　3-5)
            strRtn = strRtn & ","                                                   '検査項目3(不具合　1-11~15　or　4-4)
            strRtn = strRtn & ","                                                   '検査項目3(新不具合フラグ11~15　or　4-5)
            strRtn = strRtn & ","                                                   '検査項目3(不具合　1-16~20　or　5-4)
            strRtn = strRtn & ","                                                   '検査項目3(新不具合フラグ16~20　or　5-5)
            strRtn = strRtn & ","                                                   '検査項目(キーNo.5　or　6)
            strRtn = strRtn & ","                                                   '検査項目(商品コード5　or　品番オーダー2)
            strRtn = strRtn & ","                                                   '検査項目(処置区分5　or　品番アップ2)
            strRtn = strRtn & ","                                                   '検査項目(詳細処置区分5)
            strRtn = strRtn & ","                                                   '検査項目(不具合コード5-4)
            strRtn = strRtn & ","                                                   '検査項目(不具合内容5-4　or　手配オーダー1)
            strRtn = strRtn & ","                                                   '検査項目(手配アップ1)
            ' The last field, column 91, is written without a trailing comma, so this branch ends
            ' on a value, unlike the hoanFlg branch.
            strRtn = strRtn & drRow(88).ToString & ","                              '検査項目(発生工程)
            strRtn = strRtn & drRow(91).ToString                                    '検査項目(不具合原因1)
        End If

        ' The result always starts with "#JC002,". Nothing here catches exceptions, so failures in
        ' the lookups, the converters or an out-of-range ordinal (this branch reads up to column
        ' 129) reach the caller.
        Return strRtn

    End Function

    ''' <summary>
    ''' QRコード用原動機型式を取得.
    ''' </summary>
    ''' <param name="strGenKata">原動機型式</param>
    ''' <returns>QR用原動機型式</returns>
    ''' <remarks></remarks>
    Private Function GetQrGendokiKatashiki(ByVal strGenKata As String) As String
        ' Converts an engine-type string into its QR form. If the text, with dots removed, passes
        ' Utility.IsHankakuEiSu, it is returned unchanged. Otherwise it is split on "-" and empty
        ' pieces are dropped. In each piece that starts with a full-width character, that
        ' character is replaced by a bracketed code from the ShokkenDakoku lookup, and the pieces
        ' are joined with "@". Any exception is rethrown unchanged.
        Try
            '----------------------------------------------
            '変数
            '----------------------------------------------
            Dim strRtn As String = String.Empty

            '半角英数のみの場合
            If navi_app.common.Utility.IsHankakuEiSu(strGenKata.Replace(".", ""), True) = True Then
                ' The returned value keeps its dots; they are removed only for the check.
                strRtn = strGenKata
            Else

                Dim wkGendokiAry As String()                           '原動機型式配列

                wkGendokiAry = strGenKata.Split("-"c)

                For i As Integer = 0 To wkGendokiAry.Length - 1
                    If wkGendokiAry(i).Length > 0 Then
                        Dim KanaItem As String = wkGendokiAry(i)
                        ' Only the first character decides the branch. Substring(0, 1) is safe
                        ' here because empty pieces are filtered out by the length test just
                        ' above.
                        Dim UnitNo As String = wkGendokiAry(i).Substring(0, 1)    ' 地名、分類、ひらがな、用途

                        ' 地名、分類、ひらがな、用途は２バイト(全角)
                        If navi_app.common.Utility.IsZenkaku(UnitNo) = True Then
                            ' 国土交通省の文字のみ([国]が先頭に1回しか存在しないため)
                            If UnitNo = "国" Then
                                ' For a piece starting with 国, only that leading character is
                                ' dropped, so "国AB" keeps "AB".
                                KanaItem = KanaItem.Substring(1)
                            Else
                                ' For any other full-width first character, both the first and
                                ' last characters are dropped, so a five-character piece keeps
                                ' characters 1 to 3 and a two-character piece keeps nothing. A
                                ' one-character piece gives Substring a length of -1, which throws
                                ' ArgumentOutOfRangeException; the Catch below rethrows it.
                                KanaItem = KanaItem.Substring(1, KanaItem.Length - 2)
                            End If

                            ' Value1から[]で囲まれたコードへ変換する
                            Dim strNo As String = InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, UnitNo)
                            ' The code is looked up with the original first character UnitNo, not
                            ' the trimmed text, and placed in brackets before what remains. With
                            ' lookup result c, "国AB" becomes "[c]AB".
                            KanaItem = "[" & strNo & "]" & KanaItem
                        End If

                        ' 先頭のアイテムでない場合は"@"を設定する
                        If i <> 0 Then
                            ' The separator depends on the piece's index in the split array, not
                            ' on whether anything has been written yet. "A--B" gives "A@B", but
                            ' "-A" gives "@A": the empty first piece is skipped while "A" sits at
                            ' index 1.
                            strRtn = strRtn & "@"
                        End If

                        strRtn = strRtn & KanaItem
                    End If
                Next
            End If

            ' If the half-width check failed and every piece is empty, the result is an empty
            ' string.
            Return strRtn
        Catch ex As Exception
            ' Throw keeps the original exception and stack trace. CreateQrcodeData does not catch
            ' it either, so it reaches that method's caller.
            Throw
        End Try
    End Function

#End Region

#Region "○:還印"
    ''' <summary>
    ''' 還印QRコードにに表示するデータを作成する
    ''' </summary>
    ''' <param name="drRow">データセットの1行</param>
    ''' <returns></returns>
    Public Function CreateQrcodeDataKeinin(ByVal drRow As DataRow, ByVal pageFlg As Boolean) As String

        '----------------------------------------------
        '変数
        '----------------------------------------------
        Dim strRtn As String = String.Empty
        ' strKeinin holds the final result and stays String.Empty unless the length test at the
        ' end lets a header be added. The body in strRtn is read from seven groups of seven
        ' columns: 8 to 56 when pageFlg is True, 57 to 105 otherwise. In each group the column
        ' five after its start (13, 20, … or 62, 69, …) is never read.
        Dim strKeinin As String = String.Empty

        If pageFlg = True Then

            '----------------------------------------------
            '共通項目
            '----------------------------------------------
            strRtn = strRtn & drRow(8).ToString & ","                           '生産ライン
            strRtn = strRtn & drRow(9).ToString & ","                           '作業手順
            If drRow(10).ToString.Length > 0 Then
                ' The Katashiki lookup result is cut to the two characters at zero-based positions
                ' 1 and 2, so "X12Y" gives "12". The result must be at least three characters long
                ' or Substring throws, and nothing in this method catches that. An empty model
                ' column skips the lookup and leaves the field empty.
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(10).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式
            If drRow(11).ToString.Length > 0 Then
                ' As in the #JC002 record, a non-empty stamp code is bracketed and written
                ' directly in front of the location column with no comma, so both share one field.
                strRtn = strRtn & "[" & drRow(11).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(12).ToString & ","                          '不具合発生場所
            ' The flag is written only when it is exactly "01". Any other value, including "1" or
            ' "02", gives an empty field, but the comma that follows always emits the field.
            If drRow(14).ToString.Equals("01") Then
                strRtn = strRtn & drRow(14).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            ' Each later group of seven columns (15–21, 22–28, up to 50–56) produces the same five
            ' fields as 8–14. Those fields are two plain columns, the trimmed model, the stamp
            ' code joined to its location, and the "01"-only flag.
            strRtn = strRtn & drRow(15).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(16).ToString & ","                          '生産ライン
            If drRow(17).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(17).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(18).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(18).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(19).ToString & ","                          '不具合発生場所
            If drRow(21).ToString.Equals("01") Then
                strRtn = strRtn & drRow(21).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            strRtn = strRtn & drRow(22).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(23).ToString & ","                          '生産ライン
            If drRow(24).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(24).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(25).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(25).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(26).ToString & ","                          '不具合発生場所
            If drRow(28).ToString.Equals("01") Then
                strRtn = strRtn & drRow(28).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            strRtn = strRtn & drRow(29).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(30).ToString & ","                          '生産ライン
            If drRow(31).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(31).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(32).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(32).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(33).ToString & ","                          '不具合発生場所
            If drRow(35).ToString.Equals("01") Then
                strRtn = strRtn & drRow(35).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            strRtn = strRtn & drRow(36).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(37).ToString & ","                          '生産ライン
            If drRow(38).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(38).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(39).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(39).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(40).ToString & ","                          '不具合発生場所
            If drRow(42).ToString.Equals("01") Then
                strRtn = strRtn & drRow(42).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            strRtn = strRtn & drRow(43).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(44).ToString & ","                          '生産ライン
            If drRow(45).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(45).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(46).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(46).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(47).ToString & ","                          '不具合発生場所
            If drRow(49).ToString.Equals("01") Then
                strRtn = strRtn & drRow(49).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            strRtn = strRtn & drRow(50).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(51).ToString & ","                          '生産ライン
            If drRow(52).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(52).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(53).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(53).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(54).ToString & ","                          '不具合発生場所
            If drRow(56).ToString.Equals("01") Then
                strRtn = strRtn & drRow(56).ToString                            '新規捺印フラグ
            End If
        Else
            '----------------------------------------------
            '共通項目
            '----------------------------------------------
            strRtn = strRtn & drRow(57).ToString & ","                           '生産ライン
            ' Columns 57 to 105 are read in the same pattern as 8 to 56, with 49 added to each
            ' ordinal; for example, model 59 pairs with 10 and flag 63 pairs with 14. An edit to
            ' one branch needs the matching edit in the other.
            strRtn = strRtn & drRow(58).ToString & ","                           '作業手順
            If drRow(59).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(59).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式
            If drRow(60).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(60).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(61).ToString & ","                          '不具合発生場所
            If drRow(63).ToString.Equals("01") Then
                strRtn = strRtn & drRow(63).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            strRtn = strRtn & drRow(64).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(65).ToString & ","                          '生産ライン
            If drRow(66).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(66).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(67).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(67).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(68).ToString & ","                          '不具合発生場所
            If drRow(70).ToString.Equals("01") Then
                strRtn = strRtn & drRow(70).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            strRtn = strRtn & drRow(71).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(72).ToString & ","                          '生産ライン
            If drRow(73).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(73).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(74).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(74).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(75).ToString & ","                          '不具合発生場所
            If drRow(77).ToString.Equals("01") Then
                strRtn = strRtn & drRow(77).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            strRtn = strRtn & drRow(78).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(79).ToString & ","                          '生産ライン
            If drRow(80).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(80).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(81).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(81).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(82).ToString & ","                          '不具合発生場所
            If drRow(84).ToString.Equals("01") Then
                strRtn = strRtn & drRow(84).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            strRtn = strRtn & drRow(85).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(86).ToString & ","                          '生産ライン
            If drRow(87).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(87).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(88).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(88).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(89).ToString & ","                          '不具合発生場所
            If drRow(91).ToString.Equals("01") Then
                strRtn = strRtn & drRow(91).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            strRtn = strRtn & drRow(92).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(93).ToString & ","                          '生産ライン
            If drRow(94).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(94).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(95).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(95).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(96).ToString & ","                          '不具合発生場所
            If drRow(98).ToString.Equals("01") Then
                strRtn = strRtn & drRow(98).ToString                            '新規捺印フラグ
            End If
            strRtn = strRtn & ","                                               '新規捺印フラグ
            strRtn = strRtn & drRow(99).ToString & ","                          '処理数(b)
            strRtn = strRtn & drRow(100).ToString & ","                          '生産ライン
            If drRow(101).ToString.Length > 0 Then
                strRtn = strRtn & InitPreEntryMaster.GetValue2(InitPreEntryMasterKbn.Katashiki, drRow(101).ToString).Substring(1, 2)                           '作業型式
            End If
            strRtn = strRtn & ","                                               '作業型式型式(HASH)
            If drRow(102).ToString.Length > 0 Then
                strRtn = strRtn & "[" & drRow(102).ToString & "]"                '捺印コード
            End If
            strRtn = strRtn & drRow(103).ToString & ","                          '不具合発生場所
            If drRow(105).ToString.Equals("01") Then
                strRtn = strRtn & drRow(105).ToString                            '新規捺印フラグ
            End If
        End If

        '----------------------------------------------
        '文字数不足確認
        '----------------------------------------------
        If Len(strRtn) <> 34 Then
            ' Reached only when the body is not exactly 34 characters long; at 34, strKeinin keeps
            ' its empty initial value and the method returns "". Each branch always writes 35
            ' fields separated by 34 commas. So a row where every column read is empty, with no
            ' stamp code and no flag equal to "01", yields exactly 34 characters and an empty
            ' result.
            If drRow(5).ToString.Equals("1") Then
                ' Column 5 picks the header: exactly "1" gives "#BK001,", and any other value,
                ' including empty, gives "#BK002,". The header is added after the length test, so
                ' the 34 counts body characters only.
                strKeinin = "#BK001," & strRtn
            Else
                strKeinin = "#BK002," & strRtn
            End If
        End If

        ' Returns String.Empty, not Nothing, when the length test does not pass. Exceptions from
        ' the lookups or ordinals are not caught here.
        Return strKeinin

    End Function
#End Region

End Class
#End Region
