' Drives a serial barcode reader through a connect, read and disconnect cycle that shares one
' SerialPort created in the constructor. Connect opens COM plus the given number at 38400 baud
' with DTR and RTS on, retrying failed opens, and then sends "R" and CR. Read waits for bytes,
' lets the burst settle, then decodes it as code page 932 text. DisConnect sends "Z" and CR and
' closes the port. Read returns an empty string unless Connect has opened the port, and CancelFlag
' only matters while Read is waiting for data.
Imports log4net
Imports System
Imports System.Data
Imports System.Text
Imports System.Threading
Imports System.Net.Mail
Imports System.Reflection
Imports navi_app.common.CommonConst
Imports System.Windows.Forms
Imports System.IO.Ports


''' <summary>
''' バーコードリーダー操作共通処理（使用機種 F-501A）
''' </summary>
''' <remarks></remarks>
Public Class BarcodeReaderManager

#Region "変数宣言"
    '共通処理ログ
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>COM ポート名</summary>
    Private Const cstSTR_COM_PROT_NAME As String = "COM"

    ''' <summary>最大バイト数</summary>
    Private Const cstMAX_BYTE As Long = 65535

    ''' <summary>エラーメッセージ(ポートが存在しません)</summary>
    Private Const cstSTR_NOT_EXIST_S As String = "ポート '"
    ''' <summary>エラーメッセージ(ポートが存在しません)</summary>
    Private Const cstSTR_NOT_EXIST_E As String = "' は存在しません。"

    ''' <summary>通信クラス</summary>
    Private m_comPort As SerialPort = Nothing

    ''' <summary>キャンセル</summary>
    Private m_bolCancelFlag As Boolean = False
#End Region

#Region "Win32API"
    ''' <summary>スレッドの作成元のプロセスに属する内部キューの入力状態をチェックするWin32API</summary>
    ''' <returns>0:入力なし／1:入力あり</returns>
    Private Declare Function GetInputState Lib "user32" Alias "GetInputState" () As Long

#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()

        log4.Info("開始")

        ' The port object is built once and reused, but it has no port name or speed until Connect
        ' sets them, so Connect must run before Read or DisConnect can do anything.
        m_comPort = New SerialPort()

        log4.Info("終了")

    End Sub
#End Region

#Region "Public Function"
    ''' <summary>
    ''' キャンセルフラグ設定
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public WriteOnly Property CancelFlag() As Boolean
        Set(Value As Boolean)
            ' Read resets this to False on entry, so a True set beforehand is lost; it only stops
            ' Read when set during the wait loop, for example from a UI event that DoEvents
            ' dispatches.
            m_bolCancelFlag = Value
        End Set
    End Property

    ''' <summary>
    ''' 接続処理
    ''' </summary>
    ''' <param name="lngPortNo">ポート番号</param>
    ''' <returns>0:正常終了／0&lt;異常終了</returns>
    ''' <remarks></remarks>
    Public Function Connect(ByVal lngPortNo As Long) As Long

        Dim lngResult As Long '戻り値(処理結果)
        Dim lngConnectCount As Long '接続回数
        Dim strPort As String = String.Empty '通信ポート
        Dim strEx As String = String.Empty '例外時のエラーメッセージ

        lngConnectCount = 0

        Try
            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngPortNo"), "{1}", lngPortNo.ToString))

            ' For example, lngPortNo 3 gives "COM3".
            strPort = cstSTR_COM_PROT_NAME & lngPortNo.ToString

            '通信設定
            '入力バッファ設定
            m_comPort.ReadBufferSize = 4096
            'ポート名
            m_comPort.PortName = strPort
            'データ端末レディを使用する
            m_comPort.DtrEnable = True
            '送信要求を使用する
            m_comPort.RtsEnable = True
            m_comPort.BaudRate = 38400

            ' The count is checked before it is incremented, so failures at counts 0 through 10
            ' sleep 100 ms and retry, and the twelfth failure returns NG_COM_OPEN after about 1.1
            ' seconds of sleeps.
            While True

                Try
                    'ポートオープン
                    m_comPort.Open()

                    'トリガースキャンモードを設定する
                    m_comPort.Write("R" & Chr(13))

                    log4.Debug("戻り値=" & CommonConst.Result.OK.ToString)
                    Return CommonConst.Result.OK

                Catch ex As System.Exception

                    log4.Fatal("エクセプション", ex)

                    strEx = ex.Message

                    ' A missing port is recognised only when the exception message matches this
                    ' exact text; any other failure, including a differently worded one, takes the
                    ' retry path.
                    If String.Compare(strEx, cstSTR_NOT_EXIST_S & strPort & cstSTR_NOT_EXIST_E) = 0 Then

                        'COMポート名が不正な場合は中断する
                        log4.Debug("戻り値=" & CommonConst.Result.NG_COM_NAME.ToString)
                        Return CommonConst.Result.NG_COM_NAME

                    ElseIf lngConnectCount > 10 Then
                        'それ以外はリトライ
                        log4.Debug("戻り値=" & CommonConst.Result.NG_COM_OPEN.ToString)
                        Return CommonConst.Result.NG_COM_OPEN

                    Else
                        Threading.Thread.Sleep(100)
                    End If

                End Try

                lngConnectCount += 1

            End While

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally
            log4.Info("終了")
        End Try

    End Function

    ''' <summary>
    ''' 読込処理
    ''' </summary>
    ''' <returns>読込値</returns>
    ''' <remarks></remarks>
    Public Function Read() As String

        Dim strValue As String = String.Empty '読込値
        Dim bytes(65535) As Byte '読込データ
        Dim lngLength As Integer '読込値バイト数
        Dim lngReadBytes As Long '読込バイト数
        Dim lngReadTimeout As Long '読込タイムアウト
        Dim lngTotalBytes As Long '読込バイト総数
        Dim lngTotalTimeout As Long '読込総時間

        lngReadBytes = 0
        lngTotalBytes = 0
        lngReadTimeout = 0
        lngTotalTimeout = 0

        Try
            log4.Info("開始")

            '通信設定
            If m_comPort.IsOpen = False Then
                ' A closed port yields an empty string without touching the buffer, the same
                ' result as a cancel or a timeout, so callers cannot tell these cases apart.
                log4.Debug("戻り値=" & strValue)
                log4.Info("終了")
                Return strValue
            End If

            '初期化
            For i As Integer = 0 To 65534

                bytes(i) = 0

            Next

            '入力バッファをアイドル状態に戻す
            m_comPort.DiscardInBuffer()
            ' These settings only affect text-based SerialPort calls; the bytes read below are
            ' decoded separately with code page 932.
            m_comPort.Encoding = System.Text.Encoding.Default
            '改行コードをCRに設定
            m_comPort.NewLine = Chr(13)

            '読込ループ
            m_bolCancelFlag = False

            lngReadBytes = m_comPort.BytesToRead

            '読込データがあるまで待機
            While lngReadBytes = 0

                ' This loop has no time limit: it runs until bytes arrive or CancelFlag is set.
                ' DoEvents keeps the form responsive and is the only way the flag can change here.
                Application.DoEvents()
                If m_bolCancelFlag Then

                    log4.Debug("戻り値=" & strValue)
                    log4.Info("終了")
                    Return strValue

                End If

                lngReadBytes = m_comPort.BytesToRead

            End While

            '読込データ数分読込むまで待機
            lngTotalBytes = lngReadBytes

            ' Polls every 50 ms and stops once BytesToRead is unchanged for two polls in a row.
            ' For example, counts 5 then 12, 12 give resets to 0, then 1, then 2, then exit. After
            ' more than 100 polls (about 5 seconds) the data is abandoned and an empty string
            ' returned.
            While lngReadTimeout < 2

                Threading.Thread.Sleep(50)

                lngTotalTimeout += 1
                If lngTotalTimeout > 100 Then

                    log4.Debug("戻り値=" & strValue)
                    log4.Info("終了")
                    Return strValue

                End If

                lngReadBytes = lngTotalBytes
                lngTotalBytes = m_comPort.BytesToRead
                If lngTotalBytes = lngReadBytes Then
                    lngReadTimeout += 1
                Else
                    lngReadTimeout = 0
                End If

            End While

            'データ読込み
            lngLength = m_comPort.Read(bytes, 0, cstMAX_BYTE)

            If lngLength > 0 Then
                ' Only the bytes actually returned by Read are decoded, so leftover zeros in the
                ' buffer never reach the string.
                strValue = System.Text.Encoding.GetEncoding(932).GetString(bytes, 0, lngLength)
            End If

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

        log4.Debug("戻り値=" & strValue)
        log4.Info("終了")

        Return strValue

    End Function

    ''' <summary>
    ''' 切断処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub DisConnect()
        ' "Z" is sent and the port closed only if it is open, so calling this twice or before
        ' Connect does nothing; failures are logged and rethrown.
        Try
            log4.Info("開始")

            '通信設定
            If m_comPort.IsOpen Then
                'トリガー起動モードを設定する
                m_comPort.Write("Z" & Chr(13))
                'ポートクローズ
                m_comPort.Close()
            End If

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex

        Finally
            log4.Info("終了")
        End Try

    End Sub
#End Region


End Class
