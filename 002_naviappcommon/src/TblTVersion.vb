''' <summary>
''' Reads the VERSION column from T_VERSION through the DBAccess passed to ReadVersion and returns
''' it as a string, with no WHERE clause, so the result is whatever single text value ExecRTxt
''' yields. A Nothing DBAccess raises ArgumentNullException. Every exception is logged as fatal and
''' rethrown, and the end log is written only when the read succeeds.
''' </summary>
Public Class TblTVersion

#Region "変数群"

  ' ログ用オブジェクト
  Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

#End Region

#Region "メソッド群"

#Region "外部呼出し用メソッド"

  ''' <summary>
  ''' 現在のソフトバージョンを取得する
  ''' </summary>
  ''' <param name="typDba">DBアクセスクラス</param>
  ''' <returns>ソフトバージョン</returns>
  ''' <remarks></remarks>
  Public Function ReadVersion(ByRef typDba As DBAccess) As String

    Dim strMsg As String

    Try

      log4.Info("開始")

      If typDba Is Nothing Then
        ' nullの場合（初期化されていない）
        Throw New System.ArgumentNullException
      End If

      Dim strSQL As New System.Text.StringBuilder
      strSQL.Append(" SELECT")
      strSQL.Append("  VERSION")
      strSQL.Append(" FROM")
      strSQL.Append("  T_VERSION")

      strMsg = typDba.ExecRTxt(strSQL.ToString)

      log4.Debug(Replace("戻り値={0}", "{0}", strMsg))
      log4.Info("終了")

      Return strMsg

    Catch objException_p As Exception
      log4.Fatal("エクセプション", objException_p)
      Throw objException_p

    End Try


  End Function

#End Region

#End Region

End Class
