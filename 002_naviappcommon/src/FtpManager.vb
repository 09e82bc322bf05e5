' Wraps FtpWebRequest as a connection-style FTP client. Connect probes the host with a listing
' request and records the host root as the current URI. ChangeRemoteDirectory moves that URI into
' a subdirectory, creating it with MKD when the server answers 550, and SendFiles uploads local
' files with STOR relative to it. Disconnect sends a final non-keep-alive request and clears the
' URI, and since a non-null URI is what marks the object as connected, the directory and upload
' methods throw InvalidOperationException until Connect succeeds. Every request is built by
' createFtpRequest from the stored credentials, timeout and passive flag, executed through
' getFtpResponse, and counted as successful only for 2xx replies.
Imports System.Net
Imports System.IO
Imports System.Reflection

''' <summary>
''' FTP処理クラス
''' </summary>
Public Class FtpManager
    Implements IDisposable

#Region "必須メソッド"
    ''' <summary>
    ''' Shared logger for the class; most methods log entry and exit at Info, and log any exception
    ''' at Fatal before rethrowing it unchanged.
    ''' </summary>
    Private Shared ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
#End Region

#Region "メンバ定数"
    ''' <summary>バッファサイズ</summary>
    Private Const cstBufferSize As Integer = 1024
#End Region

#Region "メンバ変数"
    ''' <summary>ホスト名</summary>
    Private m_hostName As String = Nothing

    ''' <summary>認証情報</summary>
    Private m_credentials As ICredentials = Nothing

    ''' <summary>FTP操作コンテキスト（カレントインスタンス）</summary>
    Private m_currentUri As Uri = Nothing

    ''' <summary>ネットワーク処理でのタイムアウト値</summary>
    Private m_timeout As Integer = -1

    ''' <summary>Passiveモードを使用するか否か</summary>
    Private m_usePassive As Boolean = False

    ''' <summary>破棄済み判定フラグ</summary>
    Private m_disposed As Boolean = False
#End Region

#Region "コンストラクタ、デストラクタ、Dispose処理"
    ''' <summary>
    ''' コンストラクタ（隠蔽）
    ''' </summary>
    Protected Sub New()

    End Sub

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="hostName">ホスト名</param>
    ''' <param name="userName">ユーザー名</param>
    ''' <param name="password">パスワード</param>
    ''' <param name="timeout">接続・通信時のタイムアウト値</param>
    ''' <param name="usePassive">Passiveモードを使用するか</param>
    Public Sub New(ByVal hostName As String, ByVal userName As String, ByVal password As String, ByVal timeout As Integer, ByVal usePassive As Boolean)
        ' Only stores the settings and credentials; nothing is sent to the server until Connect is
        ' called.
        Try
            log4.Info("開始")
            ' Host, user name and password must all be non-null; timeout is stored unchecked and
            ' later copied to each FtpWebRequest.Timeout, where -1 means no time limit.
            If hostName Is Nothing OrElse userName Is Nothing OrElse password Is Nothing Then
                Throw New NullReferenceException("Argument is null.")
            End If
            m_hostName = hostName
            m_timeout = timeout
            m_usePassive = usePassive
            m_credentials = New NetworkCredential(userName, password)
        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' デストラクタ
    ''' </summary>
    Protected Overrides Sub Finalize()
        ' The finalizer does no FTP work: it neither calls Dispose(False) nor Disconnect, and once
        ' Dispose has run it is skipped entirely because Dispose suppresses finalization.
        Try
            log4.Info("開始")

        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            log4.Info("終了")
            MyBase.Finalize()
        End Try
    End Sub

    ''' <summary>
    ''' Dispose処理
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        log4.Info("開始")
        ' Dispose(True) disconnects if still connected; SuppressFinalize then keeps the
        ' logging-only finalizer from running.
        Dispose(True)
        GC.SuppressFinalize(Me)
        log4.Info("終了")
    End Sub

    ''' <summary>
    ''' Dispose処理<BR>
    ''' 直接呼ぶことはできません。
    ''' </summary>
    ''' <param name="disposing">破棄済み判定が必要か否か</param>
    Protected Sub Dispose(ByVal disposing As Boolean)
        log4.Info("開始")
        ' Disconnect runs before m_disposed is set, so its own checkDisposed call still passes;
        ' setting the flag first would make the final disconnect throw ObjectDisposedException. A
        ' second Dispose finds the flag set and does nothing.
        If Not (m_disposed) Then
            If disposing Then
                Me.Disconnect()
            End If
        End If
        ' If Disconnect threw, this line is not reached and the object stays usable; otherwise the
        ' flag is set on both the disposing and non-disposing paths.
        m_disposed = True
        log4.Info("終了")
    End Sub
#End Region

#Region "プロパティ"
    ''' <summary>
    ''' ホスト名
    ''' </summary>
    Public ReadOnly Property HostName() As String
        Get
            Return m_hostName
        End Get
    End Property

    ''' <summary>
    ''' FTP認証情報
    ''' </summary>
    Public ReadOnly Property Credentials() As ICredentials
        Get
            Return m_credentials
        End Get
    End Property

    ''' <summary>
    ''' 操作対象のホストディレクトリ
    ''' </summary>
    Public ReadOnly Property CurrentUri() As Uri
        Get
            ' Nothing until Connect succeeds and again after Disconnect; the other methods treat
            ' Nothing as not connected and otherwise resolve directory and file names against this
            ' URI.
            Return m_currentUri
        End Get
    End Property

    ''' <summary>
    ''' FTP通信タイムアウト値
    ''' </summary>
    Public Property Timeout() As Integer
        Get
            Return m_timeout
        End Get
        Set(ByVal value As Integer)
            ' createFtpRequest reads this field for each new request, so a change applies from the
            ' next operation on, not to one already in progress.
            m_timeout = value
        End Set
    End Property

    ''' <summary>
    ''' Passiveモードを使用するか否か
    ''' </summary>
    Public Property UsePassive() As Boolean
        Get
            Return m_usePassive
        End Get
        Set(ByVal value As Boolean)
            ' Like Timeout, a new value takes effect from the next request built.
            m_usePassive = value
        End Set
    End Property
#End Region

#Region "メソッド"
    ''' <summary>
    ''' 接続
    ''' </summary>
    ''' <exception cref="ObjectDisposedException">すでに破棄されたオブジェクト上で操作が行われた</exception>
    ''' <exception cref="ApplicationException">その他、ロジック・処理エラー</exception>
    ''' <exception cref="WebException">その他、Webリクエスト起因の通信処理エラー</exception>
    Public Sub Connect()
        log4.Info("開始")
        Dim oFtpResponse As FtpWebResponse = Nothing
        Try
            checkDisposed()
            ' Reconnecting first disconnects, which also resets the working directory back to the
            ' host root.
            If (m_currentUri IsNot Nothing) Then
                Me.Disconnect()
            End If
            Dim uriHost As New Uri("ftp://" & m_hostName)
            ' Keep-alive lets later requests reuse the logged-in control connection; the request
            ' keeps the default NLST method, so connecting means listing the root, which proves
            ' both login and access.
            Dim oFtpRequest As FtpWebRequest = Me.createFtpRequest(uriHost, True)
            oFtpResponse = Me.getFtpResponse(oFtpRequest)
            oFtpResponse.Close()
            ' Only a 2xx reply marks the connection; an FTP error reply normally surfaces earlier
            ' as a WebException thrown from getFtpResponse.
            If (Not (Me.checkStatusCode(oFtpResponse.StatusCode))) Then
                Throw New ApplicationException(oFtpResponse.StatusDescription)
            Else
                ' This assignment is what makes the instance count as connected for the other
                ' methods.
                m_currentUri = uriHost
            End If
        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            If (oFtpResponse IsNot Nothing) Then
                oFtpResponse.Close()
            End If
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 切断
    ''' </summary>
    ''' <exception cref="ObjectDisposedException">すでに破棄されたオブジェクト上で操作が行われた</exception>
    ''' <exception cref="ApplicationException">その他、ロジック・処理エラー</exception>
    ''' <exception cref="WebException">その他、Webリクエスト起因の通信処理エラー</exception>
    Public Sub Disconnect()
        Dim oFtpResponse As FtpWebResponse = Nothing
        Try
            log4.Info("開始")
            checkDisposed()
            ' Not connected means nothing to send, so Disconnect is a no-op, which is also why
            ' disposing an unconnected instance contacts no server.
            If (m_currentUri Is Nothing) Then
                Return
            End If
            ' KeepAlive False makes FtpWebRequest close the control connection after this request
            ' instead of keeping it for reuse. The NLST listing is read but not used.
            Dim oFtpRequest As FtpWebRequest = Me.createFtpRequest(m_currentUri, False)
            oFtpResponse = Me.getFtpResponse(oFtpRequest)
            oFtpResponse.Close()
            If (Not (Me.checkStatusCode(oFtpResponse.StatusCode))) Then
                Throw New ApplicationException(oFtpResponse.StatusDescription)
            Else
                ' The URI is cleared only after a 2xx reply; if the request fails, the instance
                ' still counts as connected.
                m_currentUri = Nothing
            End If
        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            If (oFtpResponse IsNot Nothing) Then
                oFtpResponse.Close()
            End If
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 操作対象のディレクトリを変更する
    ''' </summary>
    ''' <param name="relativePath">操作対象とする、カレントディレクトリに対する派生ディレクトリ</param>
    ''' <exception cref="NullReferenceException">引数にnullが渡された</exception>
    ''' <exception cref="InvalidOperationException">接続確立していない状態でメソッドが呼ばれた</exception>
    ''' <exception cref="InvalidCastException">Webリクエスト・レスポンスのキャストに失敗した</exception>
    Public Sub ChangeRemoteDirectory(ByVal relativePath As String)
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "relativePath"), "{1}", relativePath))
            checkDisposed()
            ' Null is rejected, but an empty string is accepted and resolves to the current
            ' directory itself through getDirectoryUri.
            If (relativePath Is Nothing) Then
                Throw New NullReferenceException("Argument is null.")
            End If
            If (m_currentUri Is Nothing) Then
                Throw New InvalidOperationException("FTP is not connected.")
            End If
            Dim uriTarget As Uri = Me.getDirectoryUri(m_currentUri, relativePath)
            Dim oWebRequest As FtpWebRequest = Me.createFtpRequest(uriTarget, True)
            ' Listing the target directory is the existence test: it succeeds only if the
            ' directory is already there.
            oWebRequest.Method = "NLST"
            Dim oWebResponse As FtpWebResponse = Nothing
            Dim oCreateDirResponse As FtpWebResponse = Nothing
            Try
                oWebResponse = Me.getFtpResponse(oWebRequest)
                oWebResponse.Close()
            Catch oExcept As WebException
                log4.Warn("エクセプション", oExcept)
                ' Only a protocol-level 550 reply is taken to mean the directory is missing and
                ' triggers MKD. Any other WebException is passed on to the caller.
                If (oExcept.Status = WebExceptionStatus.ProtocolError) Then
                    Dim oFtpResponse As System.Net.FtpWebResponse = CType(oExcept.Response, FtpWebResponse)
                    If (oFtpResponse.StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable) Then
                        ' A fresh request is built because an FtpWebRequest carries out only one
                        ' command; MKD on the same URI creates the missing directory.
                        oWebRequest = Me.createFtpRequest(uriTarget, True)
                        oWebRequest.Method = "MKD"
                        oCreateDirResponse = Me.getFtpResponse(oWebRequest)
                        oCreateDirResponse.Close()
                        ' An MKD error reply normally arrives as a WebException from
                        ' getFtpResponse and leaves m_currentUri unchanged; on 2xx the newly
                        ' created directory becomes current.
                        If Not (Me.checkStatusCode(oCreateDirResponse.StatusCode)) Then
                            Throw New ApplicationException(oCreateDirResponse.StatusDescription)
                        Else
                            m_currentUri = uriTarget
                        End If
                    Else
                        Throw
                    End If
                Else
                    Throw
                End If
                ' Returning here after the 550 case skips the status check below, which reads
                ' oWebResponse and would find it still Nothing on this path.
                Return
            Finally
                ' Both responses were already closed right after they were obtained; closing again
                ' here covers the paths that leave through an exception.
                If (oWebResponse IsNot Nothing) Then
                    oWebResponse.Close()
                End If
                If (oCreateDirResponse IsNot Nothing) Then
                    oCreateDirResponse.Close()
                End If
            End Try
            ' Reached only when the listing succeeded, meaning the directory already existed; a
            ' 2xx reply moves the working directory there.
            If Not (Me.checkStatusCode(oWebResponse.StatusCode)) Then
                Throw New ApplicationException(oWebResponse.StatusDescription)
            Else
                m_currentUri = uriTarget
            End If
        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' ファイルの送信処理
    ''' </summary>
    ''' <param name="srcFilePath">送信するファイルのVFS上の相対パス</param>
    ''' <param name="dstFileName">相手方に送信する際の名前</param>
    ''' <param name="deleteAfterSend">送信成功時にソースファイルを削除するか否か</param>
    ''' <exception cref="ObjectDisposedException">すでに破棄されたオブジェクト上で操作が行われた</exception>
    ''' <exception cref="NullReferenceException">引数にnullが渡された</exception>
    ''' <exception cref="InvalidOperationException">接続確立していない状態でメソッドが呼ばれた</exception>
    ''' <exception cref="InvalidCastException">Webリクエスト・レスポンスのキャストに失敗した</exception>
    ''' <remarks>全ての送信が終了した後に接続を切断したい場合、それはクライアント側の責務とする。</remarks>
    Public Sub SendFiles(ByVal srcFilePath() As String, ByVal dstFileName() As String, ByVal deleteAfterSend As Boolean)
        Dim oFtpResponse As FtpWebResponse = Nothing
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "srcFilePath"), "{1}", Convert.ToString(srcFilePath)))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "dstFileName"), "{1}", Convert.ToString(dstFileName)))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "deleteAfterSend"), "{1}", deleteAfterSend.ToString()))
            checkDisposed()
            ' Both arrays are required, and entries are paired by index, so dstFileName must be at
            ' least as long as srcFilePath; extra dstFileName entries are ignored.
            If (srcFilePath Is Nothing) OrElse (dstFileName Is Nothing) Then
                Throw New NullReferenceException("Argument is null.")
            End If
            If (m_currentUri Is Nothing) Then
                Throw New InvalidOperationException("FTP is not connected.")
            End If
            For idx As Integer = 0 To (srcFilePath.Length - 1)
                ' A missing local file is skipped silently, with no log entry and no exception,
                ' and is never deleted.
                If (Not (System.IO.File.Exists(srcFilePath(idx)))) Then
                    Continue For
                End If
                Dim oTargetUri As New Uri(m_currentUri, dstFileName(idx))
                Dim oFtpRequest As FtpWebRequest = Me.createFtpRequest(oTargetUri, True)
                oFtpRequest.Method = "STOR"
                Dim oFileStream As System.IO.FileStream = Nothing
                Dim oRequestStream As System.IO.Stream = Nothing
                Try
                    ' Opening read-only with FileShare.Read lets other readers keep the file open
                    ' but fails if another process holds it for writing; that failure, like any
                    ' stream error in this block, is logged as a warning and skips only this file.
                    oFileStream = New System.IO.FileStream(srcFilePath(idx), System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read)
                    oRequestStream = oFtpRequest.GetRequestStream()
                    ' transmitDataBetweenStream closes both streams itself; closing the request
                    ' stream is what ends the STOR data transfer, so the server's reply can be
                    ' read below.
                    Me.transmitDataBetweenStream(oFileStream, oRequestStream)
                Catch oExcept As Exception
                    log4.Warn("エクセプション", oExcept)
                    Continue For
                Finally
                    If (oRequestStream IsNot Nothing) Then
                        oRequestStream.Close()
                    End If
                    If (oFileStream IsNot Nothing) Then
                        oFileStream.Close()
                    End If
                End Try
                ' An FTP error reply here throws WebException out of the loop, so files after a
                ' rejected upload are not attempted, and files already sent or deleted stay that
                ' way.
                oFtpResponse = Me.getFtpResponse(oFtpRequest)
                oFtpResponse.Close()
                ' The local file is deleted only when requested and the reply is 2xx, e.g. 226
                ' after a completed transfer; any other reply keeps it.
                If (deleteAfterSend) AndAlso (Me.checkStatusCode(oFtpResponse.StatusCode)) Then
                    System.IO.File.Delete(srcFilePath(idx))
                End If
            Next
        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            ' oFtpResponse holds only the last file's response, and each response was already
            ' closed inside the loop.
            If (oFtpResponse IsNot Nothing) Then
                oFtpResponse.Close()
            End If
            log4.Info("終了")
        End Try
    End Sub
#End Region

#Region "関数"
    ''' <summary>
    ''' FTPから返ってくる応答コードが成功を示すもの（指定範囲内）であることの確認
    ''' </summary>
    ''' <param name="statusCode">FTP応答</param>
    ''' <returns>正常終了時true</returns>
    Private Shared Function checkStatusCode(ByVal statusCode As FtpStatusCode) As Boolean
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "statusCode"), "{1}", statusCode.ToString()))
            ' Only the 2xx range counts as success: 226 (transfer complete) and 257 (directory
            ' created) pass, while preliminary 150 and error 550 fail.
            Return ((200 <= CType(statusCode, Integer)) AndAlso (CType(statusCode, Integer) < 300))
        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            log4.Info("終了")
            log4.Debug(Replace("戻り値={0}", "{0}", checkStatusCode.ToString()))
        End Try
    End Function

    ''' <summary>
    ''' ストリームを介したデータの転送
    ''' </summary>
    ''' <param name="sender">入力ストリーム</param>
    ''' <param name="receiver">出力ストリーム</param>
    ''' <exception cref="NullReferenceException">引数にnullが渡された</exception>
    ''' <exception cref="ArgumentException">その他、アプリケーションロジックエラー</exception>
    Private Shared Sub transmitDataBetweenStream(ByVal sender As Stream, ByVal receiver As Stream)
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "sender"), "{1}", Convert.ToString(sender)))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "receiver"), "{1}", Convert.ToString(receiver)))
            ' A closed or write-only source is rejected before any data moves, as is a closed or
            ' read-only target; the two cases throw different exception types.
            If (sender Is Nothing) OrElse (Not (sender.CanRead)) Then
                Throw New NullReferenceException("Cannot read data from sender.")
            End If
            If (receiver Is Nothing) OrElse (Not (receiver.CanWrite)) Then
                Throw New ArgumentException("Cannot write data to receiver.")
            End If
            ' One buffer of cstBufferSize bytes is reused for every chunk.
            Dim bufferDatas(cstBufferSize - 1) As Byte
            ' Disposing the BinaryReader and BinaryWriter also closes the streams they wrap, so
            ' both streams are closed once the loop ends.
            Using oReader As New BinaryReader(sender)
                Using oWriter As New BinaryWriter(receiver)
                    While True
                        ' Read returns up to 1024 bytes and 0 only at end of stream; writing
                        ' readLength rather than the buffer size keeps the last chunk exact, e.g.
                        ' a 2500-byte file moves as 1024, 1024 and 452 bytes.
                        Dim readLength As Integer = oReader.Read(bufferDatas, 0, cstBufferSize)
                        If (readLength <= 0) Then
                            Exit While
                        End If
                        oWriter.Write(bufferDatas, 0, readLength)
                    End While
                End Using
            End Using
        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            ' Closing here also covers the validation-failure paths, so the caller's streams end
            ' up closed whether or not any data was copied.
            If (sender IsNot Nothing) Then
                sender.Close()
            End If
            If (receiver IsNot Nothing) Then
                receiver.Close()
            End If
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' すでに破棄されているならマークダウンして例外を伝播する
    ''' </summary>
    ''' <exception cref="ObjectDisposedException">すでに破棄されたオブジェクト上で操作が行われた</exception>
    Private Sub checkDisposed()
        Try
            log4.Info("開始")
            ' Connect, Disconnect, ChangeRemoteDirectory and SendFiles call this first, so using
            ' them after Dispose throws ObjectDisposedException.
            If (m_disposed) Then
                Throw New ObjectDisposedException("This object already disposed.")
            End If
        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>
    ''' 共通のFTPリクエストを生成する
    ''' </summary>
    ''' <param name="hostUri">接続先ホストのUri</param>
    ''' <param name="keepAlive">接続を維持するか否か</param>
    ''' <returns>生成されたリクエストオブジェクト</returns>
    ''' <exception cref="NullReferenceException">引数にnullが渡された</exception>
    ''' <exception cref="InvalidCastException">Webリクエスト・レスポンスのキャストに失敗した</exception>
    Private Function createFtpRequest(ByVal hostUri As Uri, ByVal keepAlive As Boolean) As FtpWebRequest
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "hostUri"), "{1}", Convert.ToString(hostUri)))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "keepAlive"), "{1}", keepAlive.ToString()))
            If (hostUri Is Nothing) Then
                Throw New NullReferenceException("Argument is null.")
            End If
            ' The URI scheme decides the request type; a non-ftp URI yields another WebRequest
            ' subtype and is rejected by the cast check below.
            Dim oNewRequest As WebRequest = WebRequest.CreateDefault(hostUri)
            If Not (TypeOf oNewRequest Is FtpWebRequest) Then
                Throw New InvalidCastException("Cannot cast.")
            End If
            Dim oFtpRequest As FtpWebRequest = CType(oNewRequest, FtpWebRequest)
            ' Every request carries the same stored credentials along with the current timeout and
            ' passive settings. NLST is set as the default method, which callers overwrite for
            ' STOR and MKD.
            oFtpRequest.Credentials = m_credentials
            oFtpRequest.KeepAlive = keepAlive
            oFtpRequest.Timeout = m_timeout
            oFtpRequest.UsePassive = m_usePassive
            oFtpRequest.Method = "NLST"
            Return oFtpRequest
        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            log4.Info("終了")
            log4.Debug(Replace("戻り値={0}", "{0}", Convert.ToString(createFtpRequest)))
        End Try
    End Function

    ''' <summary>
    ''' FTPレスポンスの取得
    ''' </summary>
    ''' <param name="request">発行するFTPリクエスト</param>
    ''' <returns>結果を示すFTPレスポンス</returns>
    ''' <exception cref="ArgumentException">その他、アプリケーションロジックエラー</exception>
    ''' <exception cref="InvalidCastException">Webリクエスト・レスポンスのキャストに失敗した</exception>
    Private Function getFtpResponse(ByVal request As FtpWebRequest) As FtpWebResponse
        Dim responseCont As WebResponse = Nothing
        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "request"), "{1}", Convert.ToString(request)))
            If (request Is Nothing) Then
                Throw New ArgumentException("Argument is null.")
            End If
            ' GetResponse throws WebException for FTP error replies, so callers see failures as
            ' exceptions and checkStatusCode only screens replies that were not errors.
            responseCont = request.GetResponse()
            ' A listing is read to its end before the close below: closed unread, the server reports
            ' the transfer as aborted (426) and the caller's status check fails.
            If request.Method = WebRequestMethods.Ftp.ListDirectory Then responseCont.GetResponseStream().CopyTo(Stream.Null)
            If Not (TypeOf responseCont Is FtpWebResponse) Then
                Throw New InvalidCastException("Cannot cast.")
            Else
                Return CType(responseCont, FtpWebResponse)
            End If
        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            ' The response is closed before it is returned; callers afterwards read only
            ' StatusCode and StatusDescription, never a response stream.
            If (responseCont IsNot Nothing) Then
                responseCont.Close()
            End If
            log4.Info("終了")
            log4.Debug(Replace("戻り値={0}", "{0}", Convert.ToString(getFtpResponse)))
        End Try
    End Function

    ''' <summary>
    ''' ホストディレクトリの取得
    ''' </summary>
    ''' <param name="parentUri">ベースとなる親ディレクトリのUri</param>
    ''' <param name="dirName">親ディレクトリに対する、派生サブディレクトリ</param>
    ''' <returns>取得された派生サブディレクトリUri</returns>
    Private Function getDirectoryUri(ByVal parentUri As Uri, ByVal dirName As String) As Uri
        Try
            log4.Info("開始")
            Dim validName As String
            If (String.IsNullOrEmpty(dirName)) Then
                validName = "."
            ElseIf (Not (dirName.Chars(dirName.Length - 1) = "/"c)) Then
                validName = dirName & "/"
            Else
                validName = dirName
            End If
            Dim oResult As New Uri(parentUri, validName)
            Return oResult
        Catch oExcept As DBException
            log4.Fatal("エクセプション", oExcept)
            Throw
        Catch oExcept As Exception
            log4.Fatal("エクセプション", oExcept)
            Throw
        Finally
            log4.Info("終了")
            log4.Debug(Replace("戻り値={0}", "{0}", Convert.ToString(getDirectoryUri)))
        End Try
    End Function
#End Region
End Class
