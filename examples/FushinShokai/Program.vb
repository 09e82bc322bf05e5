' navi_app.common の使い方の例：呼び出し側プログラム（ホスト）の役目だけを書いたもの。
' 設定を InitCheck.StartInit で確かめてから、コマンドラインで渡された車両について
' 不審車両照会 ShokaiManager.StartFushinSharyoShokai を呼ぶ（警告 C300 → 照会 C400 → 照会結果 C800）。
' 使い方: FushinShokai.exe <自事務所コード> <車台番号>
Module Program

    Function Main(ByVal args As String()) As Integer
        ' 窓口端末は日本語環境（全角・半角の変換に要る）
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ja-JP")
        Application.EnableVisualStyles()

        ' 設定ファイル（navi_app.common.dll と同じフォルダの VenusSetting.xml）・DB・結果フォルダの確認（1：保安）
        If New InitCheck().StartInit(1) <> CommonConst.Result.OK Then
            Return 1
        End If
        Dim objConfig As New ConfigFileManager
        objConfig.ReadConfigFile()

        Dim objShokai As New ShokaiManager
        objShokai.Connection = objConfig.DbConnInfo
        objShokai.Shubetsu = 1
        objShokai.JimushoCode = args(0)
        objShokai.ShadaiNo = args(1)
        Dim lngRet As Long = objShokai.StartFushinSharyoShokai("H300", "H400", "H900")
        ' NO：不審車両ではない　CANCEL：照会結果を見た・照会しなかった　NG：エラー
        Console.WriteLine("StartFushinSharyoShokai = " & CType(lngRet, CommonConst.Result).ToString & " " & objShokai.Reason)
        Return CInt(lngRet)
    End Function

End Module
