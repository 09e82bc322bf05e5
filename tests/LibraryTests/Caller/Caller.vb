''' <summary>
''' テスト用の呼び出し元プログラム。ライブラリは version.xml・KeisokuMessage.xml・ログフォルダを
''' 起動プログラム（GetEntryAssembly）のフォルダから読むので、テストはこの exe を起動プログラムとする
''' AppDomain の中でそれらのジョブを動かす（Ui.AsCaller）。
''' </summary>
Module Caller
    Sub Main()
    End Sub
End Module
