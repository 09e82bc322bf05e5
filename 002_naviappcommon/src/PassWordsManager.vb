Option Explicit On

Imports log4net

''' <summary>パスワード</summary>
Public Class PassWordsManager

    '-パスワード定数定義-----------------------------------
    '画面ID・タイトル：   001：K250：パスワード変更・初期化
    '                     002：K251：パスワード変更
    '                     003：K252：パスワード初期化
    Private Const cstFORM_TITLE_K250 As String = "K250：パスワード変更・初期化"
    ''' <summary>
    ''' Screen titles. CheckShokuinID assigns the K250 title for the K250 kind, PasswordChange
    ''' assigns the K251 title for that kind, and PasswordInit assigns the K252 title for every kind
    ''' other than Keisei.
    ''' </summary>
    Private Const cstFORM_TITLE_K251 As String = "K251：パスワード変更"
    Private Const cstFORM_TITLE_K252 As String = "K252：パスワード初期化"
    '画面ID・タイトル：   H : 職員マスタ更新
    Private Const cstFORM_TITLE_J102 As String = "J202：パスワード変更"
    ''' <summary>
    ''' The S102 and J102 titles are assigned by CheckShokuinID and PasswordChange for the S and J
    ''' kinds. H1 serves both of those methods for the Keisei kind, and H2 serves PasswordInit for
    ''' Keisei.
    ''' </summary>
    Private Const cstFORM_TITLE_S102 As String = "S102：パスワード変更"
    Private Const cstFORM_TITLE_H1 As String = "H：パスワード変更"
    Private Const cstFORM_TITLE_H2 As String = "H：パスワード初期化"

    'メッセージ：メッセージレベル「警告」
    '画面ID・タイトルの設定（メッセージid：「C700-E001」：警告）
    Private Const cstFORM_CAPTION_K951 As String = "K951：警告"
    ''' <summary>
    ''' Caption and title pairs for the staff-ID warnings of the K250 kind. The methods log only the
    ''' first four characters of a caption, so "K951：警告" is logged as screen ID K951.
    ''' </summary>
    Private Const cstFORM_TITLE_K951 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C700-E002」：警告）
    Private Const cstFORM_CAPTION_K952 As String = "K952：警告"
    Private Const cstFORM_TITLE_K952 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C700-E003」：警告）
    Private Const cstFORM_CAPTION_K953 As String = "K953：警告"
    Private Const cstFORM_TITLE_K953 As String = "警告"

    '職員マスタ更新
    '画面ID・タイトルの設定（メッセージid：「C700-E001」：警告）
    Private Const cstFORM_CAPTION_H951 As String = "H951：警告"
    ''' <summary>
    ''' These are the same three staff-ID warnings for the Keisei kind, used by CheckShokuinID in
    ''' place of the K95x set.
    ''' </summary>
    Private Const cstFORM_TITLE_H951 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C700-E002」：警告）
    Private Const cstFORM_CAPTION_H952 As String = "H952：警告"
    Private Const cstFORM_TITLE_H952 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C700-E003」：警告）
    Private Const cstFORM_CAPTION_H953 As String = "H953：警告"
    Private Const cstFORM_TITLE_H953 As String = "警告"

    '画面ID・タイトルの設定（メッセージid：「C711-E001」：警告）
    Private Const cstFORM_CAPTION_K962 As String = "K962：警告"
    ''' <summary>
    ''' K962 to K969 are the eight PasswordChange warnings for the K250 kind, in the order the
    ''' method runs its checks: old required, old format, new required, new format, confirmation
    ''' required, old mismatch, length, confirmation mismatch.
    ''' </summary>
    Private Const cstFORM_TITLE_K962 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E002」：警告）
    Private Const cstFORM_CAPTION_K963 As String = "K963：警告"
    Private Const cstFORM_TITLE_K963 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E003」：警告）
    Private Const cstFORM_CAPTION_K964 As String = "K964：警告"
    Private Const cstFORM_TITLE_K964 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E004」：警告）
    Private Const cstFORM_CAPTION_K965 As String = "K965：警告"
    Private Const cstFORM_TITLE_K965 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E005」：警告）
    Private Const cstFORM_CAPTION_K966 As String = "K966：警告"
    Private Const cstFORM_TITLE_K966 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E006」：警告）
    Private Const cstFORM_CAPTION_K967 As String = "K967：警告"
    Private Const cstFORM_TITLE_K967 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E007」：警告）
    Private Const cstFORM_CAPTION_K968 As String = "K968：警告"
    Private Const cstFORM_TITLE_K968 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E008」：警告）
    Private Const cstFORM_CAPTION_K969 As String = "K969：警告"
    Private Const cstFORM_TITLE_K969 As String = "警告"

    '職員マスタ更新
    '画面ID・タイトルの設定（メッセージid：「C711-E001」：警告）
    Private Const cstFORM_CAPTION_H962 As String = "H962：警告"
    ''' <summary>
    ''' H962 to H969 mirror the K96x set for the Keisei kind, in the same check order.
    ''' </summary>
    Private Const cstFORM_TITLE_H962 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E002」：警告）
    Private Const cstFORM_CAPTION_H963 As String = "H963：警告"
    Private Const cstFORM_TITLE_H963 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E003」：警告）
    Private Const cstFORM_CAPTION_H964 As String = "H964：警告"
    Private Const cstFORM_TITLE_H964 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E004」：警告）
    Private Const cstFORM_CAPTION_H965 As String = "H965：警告"
    Private Const cstFORM_TITLE_H965 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E005」：警告）
    Private Const cstFORM_CAPTION_H966 As String = "H966：警告"
    Private Const cstFORM_TITLE_H966 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E006」：警告）
    Private Const cstFORM_CAPTION_H967 As String = "H967：警告"
    Private Const cstFORM_TITLE_H967 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E007」：警告）
    Private Const cstFORM_CAPTION_H968 As String = "H968：警告"
    Private Const cstFORM_TITLE_H968 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E008」：警告）
    Private Const cstFORM_CAPTION_H969 As String = "H969：警告"
    Private Const cstFORM_TITLE_H969 As String = "警告"

    '画面ID・タイトルの設定（メッセージid：「C711-E001」：警告）
    Private Const cstFORM_CAPTION_S111 As String = "S211：警告"
    ''' <summary>
    ''' Eight PasswordChange warnings for the S kind, in the same check order as the K96x set. The
    ''' caption strings, not the constant names, carry the IDs that get logged.
    ''' </summary>
    Private Const cstFORM_TITLE_S111 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E002」：警告）
    Private Const cstFORM_CAPTION_S112 As String = "S212：警告"
    Private Const cstFORM_TITLE_S112 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E003」：警告）
    Private Const cstFORM_CAPTION_S113 As String = "S213：警告"
    Private Const cstFORM_TITLE_S113 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E004」：警告）
    Private Const cstFORM_CAPTION_S114 As String = "S214：警告"
    Private Const cstFORM_TITLE_S114 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E005」：警告）
    Private Const cstFORM_CAPTION_S115 As String = "S215：警告"
    Private Const cstFORM_TITLE_S115 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E006」：警告）
    Private Const cstFORM_CAPTION_S116 As String = "S216：警告"
    Private Const cstFORM_TITLE_S116 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E007」：警告）
    Private Const cstFORM_CAPTION_S117 As String = "S217：警告"
    Private Const cstFORM_TITLE_S117 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E008」：警告）
    Private Const cstFORM_CAPTION_S118 As String = "S218：警告"
    Private Const cstFORM_TITLE_S118 As String = "警告"

    '画面ID・タイトルの設定（メッセージid：「C711-E001」：警告）
    Private Const cstFORM_CAPTION_J211 As String = "J211：警告"
    ''' <summary>
    ''' Eight PasswordChange warnings for the J kind, in the same check order as the K96x set.
    ''' </summary>
    Private Const cstFORM_TITLE_J211 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E002」：警告）
    Private Const cstFORM_CAPTION_J212 As String = "J212：警告"
    Private Const cstFORM_TITLE_J212 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E003」：警告）
    Private Const cstFORM_CAPTION_J213 As String = "J213：警告"
    Private Const cstFORM_TITLE_J213 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E004」：警告）
    Private Const cstFORM_CAPTION_J214 As String = "J214：警告"
    Private Const cstFORM_TITLE_J214 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E005」：警告）
    Private Const cstFORM_CAPTION_J215 As String = "J215：警告"
    Private Const cstFORM_TITLE_J215 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E006」：警告）
    Private Const cstFORM_CAPTION_J216 As String = "J216：警告"
    Private Const cstFORM_TITLE_J216 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E007」：警告）
    Private Const cstFORM_CAPTION_J217 As String = "J217：警告"
    Private Const cstFORM_TITLE_J217 As String = "警告"
    '画面ID・タイトルの設定（メッセージid：「C711-E008」：警告）
    Private Const cstFORM_CAPTION_J218 As String = "J218：警告"
    Private Const cstFORM_TITLE_J218 As String = "警告"

    'ディスプレイ
    '職員マスタ更新
    Private Const cstDISP_TITLE_PASSWORD As String = "職員パスワード変更・初期化"
    ''' <summary>
    ''' Function titles. CheckShokuinID assigns the first one for Keisei and K250 and this one for S
    ''' and J. PasswordChange and PasswordInit assign the change and initialise titles respectively.
    ''' </summary>
    Private Const cstDISP_TITLE_PASSWORD_HJ As String = "職員パスワード変更"
    Private Const cstDISP_TITLE_CHANGE As String = "パスワード変更"
    Private Const cstDISP_TITLE_INIT As String = "パスワード初期化"

    'メッセージ定数定義-------------------------------------------------------------------
    Private Const cstC700_E001 As String = "C700-E001"      '必須エラー   「職員ID」には値が必要です。
    ''' <summary>
    ''' Staff-ID message IDs used by CheckShokuinID. C700-E003 is also reused by PasswordChange for
    ''' both password format checks, with the field-name array as its parameter.
    ''' </summary>
    Private Const cstC700_E002 As String = "C700-E002"      '存在エラー   「指定された職員は、存在しません。」
    Private Const cstC700_E003 As String = "C700-E003"      '半英数エラー 「職員ID」は半角英数値のみです。

    ''' <summary>
    ''' Message IDs used by PasswordChange. Each is passed to FormC903.Show together with the
    ''' caption chosen for the current kind.
    ''' </summary>
    Private Const cstC711_E001 As String = "C711-E001"      '必須エラー   「旧パスワード」には値が必要です。
    Private Const cstC711_E002 As String = "C711-E002"      '不一致エラー 入力された旧パスワードと、現在設定されているパスワードが一致しません。
    Private Const cstC711_E003 As String = "C711-E003"      '必須エラー   「新パスワード」には値が必要です。
    ''' <summary>
    ''' PasswordChange passes the required minimum length as the only parameter, e.g. {"4"} when
    ''' StringCount was never set.
    ''' </summary>
    Private Const cstC711_E004 As String = "C711-E004"      '桁エラー     入力された新パスワードは最低{0}文字以上で入力してください。
    Private Const cstC711_E005 As String = "C711-E005"      '必須エラー   「新パスワード確認」には値が必要です。
    Private Const cstC711_E006 As String = "C711-E006"      '不一致エラー 「新パスワード」と一致しません。

    '権限エラー
    Private Const cstC721_E003 As String = "C721-E003"      '必須エラー
    ''' <summary>
    ''' The C721 messages are used only by PasswordInit. It looks up their text through
    ''' MessageFileManager and stores it for ErrorMessage rather than showing a dialog.
    ''' </summary>
    Private Const cstC721_E004 As String = "C721-E004"      '権限無し
    Private Const cstC721_E005 As String = "C721-E005"      '時間外

    ''パスワード ダミー
    Private Const cstPASSWORD_DUMMY As String = "あ"


    'ログの宣言---------------------------------------------------------------------------
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    'プロパティ変数
    Private m_strID As String                       '職員ID
    ''' <summary>
    ''' Selects which caption set the methods use. It is compared against
    ''' CommonConst.Password_Ketsugou values, and a value that matches none of the cases leaves the
    ''' default C7xx captions declared inside each method in place.
    ''' </summary>
    Private m_lngShubetsu As Long                   '種別
    ''' <summary>
    ''' Each method builds its own DBAccess from this string, so it must be set before
    ''' CheckShokuinID, PasswordChange or PasswordInit is called.
    ''' </summary>
    Private m_strConnection As String               '接続文字列
    Private m_strShokuinName As String              '職員氏名
    ''' <summary>
    ''' Holds the plain, decrypted password. CheckShokuinID fills it, PasswordChange compares the
    ''' old password against it, and both update methods overwrite it with the new or generated
    ''' password.
    ''' </summary>
    Private m_strPassword As String                 '現在パスワード
    Private m_strOldPassword As String              '旧パスワード
    Private m_strNewPassword As String              '新パスワード
    Private m_strCheckPassword As String            '新パスワード（確認用）
    ''' <summary>
    ''' Text read with CInt. It is the minimum new-password length in PasswordChange (4 when unset)
    ''' and the generated password length in PasswordInit (12 when unset). Text that CInt cannot
    ''' convert raises an exception inside those methods.
    ''' </summary>
    Private m_strCnt As String                      '文字数
    ''' <summary>
    ''' Only PasswordInit writes this field, and nothing in this class resets it between calls.
    ''' </summary>
    Private m_strMsg As String                      'メッセージ

    ''' <summary>
    ''' 職員ID プロパティ
    ''' </summary>
    Public Property ShokuinID() As String
        Get
            Return m_strID
        End Get
        Set(ByVal Value As String)
            m_strID = Value
        End Set
    End Property

    ''' <summary>
    ''' 種別
    ''' </summary>
    ''' <value>種別</value>
    Public WriteOnly Property Shubetsu() As Long
        Set(ByVal Value As Long)
            m_lngShubetsu = Value
        End Set
    End Property

    ''' <summary>
    ''' 接続文字列
    ''' </summary>
    ''' <value>接続文字列</value>
    Public WriteOnly Property Connection() As String
        Set(ByVal Value As String)
            m_strConnection = Value
        End Set
    End Property

    ''' <summary>
    ''' 職員氏名 プロパティ
    ''' </summary>
    Public Property ShokuinName() As String
        Get
            Return m_strShokuinName
        End Get
        Set(ByVal Value As String)
            m_strShokuinName = Value
        End Set
    End Property

    ''' <summary>
    ''' 現在パスワード プロパティ
    ''' </summary>
    Public Property Password() As String
        Get
            ' After PasswordInit this returns the generated password in plain text, while the
            ' table receives only its Encryption form.
            Return m_strPassword
        End Get
        Set(ByVal Value As String)
            m_strPassword = Value
        End Set
    End Property

    ''' <summary>
    ''' 旧パスワード
    ''' </summary>
    ''' <value>旧パスワード</value>
    Public WriteOnly Property OldPassword() As String
        Set(ByVal value As String)
            ' PasswordChange requires this value, checks it as half-width alphanumeric, and
            ' compares it with Password.
            m_strOldPassword = value
        End Set
    End Property

    ''' <summary>
    ''' 新パスワード
    ''' </summary>
    ''' <value>新パスワード</value>
    Public WriteOnly Property NewPassword() As String
        Set(ByVal value As String)
            m_strNewPassword = value
        End Set
    End Property

    ''' <summary>
    ''' 新パスワード確認
    ''' </summary>
    ''' <value>新パスワード確認</value>
    Public WriteOnly Property CheckPassword() As String
        Set(ByVal value As String)
            ' PasswordChange checks this only for presence and for equality with NewPassword, not
            ' for format on its own.
            m_strCheckPassword = value
        End Set
    End Property

    ''' <summary>
    ''' 文字数P
    ''' </summary>
    ''' <value>文字数</value>
    Public WriteOnly Property StringCount() As String
        Set(ByVal value As String)
            m_strCnt = value
        End Set
    End Property

    ''' <summary>
    ''' エラーMessage
    ''' </summary>
    ''' <value>エラーMessage</value>
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return m_strMsg
        End Get
    End Property

#Region "Public Function"
    ''''''''''''''''''''''''''''''''
    '内部一覧
    ''''''''''''''''''''''''''''''''
    '* Encryption(パスワード情報の暗号化)
    '* Decryption(パスワード情報の復号化)
    '* CheckShokuinID(職員IDの存在チェック)
    '* PasswordChange(パスワード変更)
    '* PasswordInit(パスワード初期化)

    ''' <summary>
    ''' パスワード情報の暗号化
    ''' </summary>
    ''' <param name="strPlainText">パスワード情報</param>
    ''' <returns>暗号化されたパスワード、エラーの場合空白</returns>
    Public Function Encryption(ByVal strPlainText As String) As String

        '変数の宣言２
        Dim dtbParam As New DataTable                       'パスワードデータを格納用
        ' Index of the last character. A 4-character input gives 3, and every column after it is
        ' padded.
        Dim lngVolume As Integer = 0                        '文字数を格納用
        Dim strOneString As String                          '一文字
        Dim sbResult As New System.Text.StringBuilder       '結果を格納用
        Dim intColumnsCount As Integer = 0                  'データテーブルの列数を定義

        Try
            ' The parameter and the result are both logged as a mask, so the plain text handled
            ' here is not written to the log.
            log4.Info("開始")
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "strPlainText").
                           Replace("{1}", "********"))

            ' A null input returns an empty string at once, without building the table.
            If (Utility.IsNull(strPlainText)) Then
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                log4.Info("終了")
                Return String.Empty
            End If

            'パスワード情報の文字数を取得
            lngVolume = strPlainText.Length - 1

            'データテーブルの列を生成
            For intColumnsCount = 0 To 11
                ' Twelve untyped columns, one for each position of the fixed-size scrambled block.
                dtbParam.Columns.Add()
            Next

            '行を生成
            dtbParam.Rows.Add()

            '暗号化対象のパスワード情報をデータテーブルにセットする
            strOneString = String.Empty
            ' Fills columns 0 to 11 from the input, putting cstPASSWORD_DUMMY in positions past
            ' its end so the block is always twelve characters. If an empty string gets past the
            ' null check, lngVolume is -1 and every column is padding.
            For intColumnsCount = 0 To 11

                If intColumnsCount > lngVolume Then

                    dtbParam.Rows(0)(intColumnsCount) = cstPASSWORD_DUMMY

                Else

                    ' Characters are taken one at a time in order, so column n holds input
                    ' character n.
                    strOneString = strPlainText.Substring(intColumnsCount, 1)
                    dtbParam.Rows(0)(intColumnsCount) = strOneString

                End If

            Next

            'パスワードを暗号化する
            sbResult.Append(dtbParam.Rows(0)(11))
            ' Output position 0 takes column 11, position 1 column 3, position 2 column 0, and so
            ' on; Decryption reads them back in the inverse order. Example: "abcd" is padded with
            ' eight あ characters and comes out as あdaあああbあああcあ.
            sbResult.Append(dtbParam.Rows(0)(3))
            sbResult.Append(dtbParam.Rows(0)(0))
            sbResult.Append(dtbParam.Rows(0)(7))
            sbResult.Append(dtbParam.Rows(0)(10))
            sbResult.Append(dtbParam.Rows(0)(4))
            sbResult.Append(dtbParam.Rows(0)(1))
            sbResult.Append(dtbParam.Rows(0)(6))
            sbResult.Append(dtbParam.Rows(0)(9))
            sbResult.Append(dtbParam.Rows(0)(5))
            sbResult.Append(dtbParam.Rows(0)(2))
            sbResult.Append(dtbParam.Rows(0)(8))
            ' Characters from index 12 onward are not scrambled; they are appended unchanged after
            ' the block. For example, a 15-character input gives 12 scrambled characters followed
            ' by its last 3 as they were.
            If lngVolume > 11 Then sbResult.Append(strPlainText.Substring(12))


        Catch ex As Exception
            ' Errors are logged and rethrown rather than turned into an empty result.
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
        log4.Debug(Replace("戻り値={0}", "{0}", "********"))
        log4.Info("終了")
        Return sbResult.ToString()
    End Function

    ''' <summary>
    ''' パスワード情報の復号化
    ''' </summary>
    ''' <param name="strEncryptionText">パスワード情報</param>
    ''' <returns>複号化されたパスワード、エラーの場合空白</returns>
    Public Function Decryption(ByVal strEncryptionText As String) As String

        '変数の宣言２
        Dim dtbParam As New DataTable                       '設定値データ
        ' Index of the last input character. Positions past it become empty.
        Dim lngVolume As Integer = 0                        '文字数を格納用
        Dim strOneString As String                          '一文字
        Dim sbResult As New System.Text.StringBuilder       '結果を格納用
        Dim intColumnsCount As Integer = 0                  'データテーブルの列数を定義

        Try
            log4.Info("開始")
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "strEncryptionText").
                           Replace("{1}", "********"))

            ' A null input returns an empty string at once, as in Encryption.
            If (Utility.IsNull(strEncryptionText)) Then
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                log4.Info("終了")
                Return String.Empty
            End If

            'パスワード情報の文字数を取得
            lngVolume = strEncryptionText.Length - 1

            'データテーブルの列を生成
            For intColumnsCount = 0 To 11
                dtbParam.Columns.Add()
            Next

            '行を生成
            dtbParam.Rows.Add()

            '復号化対象のパスワード情報をデータテーブルにセットする
            strOneString = String.Empty
            ' Rebuilds the twelve positions of the scrambled block. Positions past the input and
            ' any padding character become empty strings, so the padding drops out of the result.
            For intColumnsCount = 0 To 11

                If intColumnsCount > lngVolume Then

                    dtbParam.Rows(0)(intColumnsCount) = String.Empty

                Else

                    strOneString = strEncryptionText.Substring(intColumnsCount, 1)
                    ' Any input character equal to cstPASSWORD_DUMMY is treated as padding,
                    ' wherever it occurs in the first twelve positions.
                    If (strOneString) = cstPASSWORD_DUMMY Then
                        dtbParam.Rows(0)(intColumnsCount) = String.Empty
                    Else
                        dtbParam.Rows(0)(intColumnsCount) = strOneString
                    End If

                End If

            Next

            'パスワードを復号化する
            sbResult.Append(dtbParam.Rows(0)(2))
            ' Reads positions 2, 6, 10, 1, 5, 9, 7, 3, 11, 8, 4, 0, the inverse of Encryption's
            ' order. Example: for あdaあああbあああcあ, positions 2, 6, 10 and 1 give a, b, c and d, and
            ' the rest are empty, so the result is "abcd".
            sbResult.Append(dtbParam.Rows(0)(6))
            sbResult.Append(dtbParam.Rows(0)(10))
            sbResult.Append(dtbParam.Rows(0)(1))
            sbResult.Append(dtbParam.Rows(0)(5))
            sbResult.Append(dtbParam.Rows(0)(9))
            sbResult.Append(dtbParam.Rows(0)(7))
            sbResult.Append(dtbParam.Rows(0)(3))
            sbResult.Append(dtbParam.Rows(0)(11))
            sbResult.Append(dtbParam.Rows(0)(8))
            sbResult.Append(dtbParam.Rows(0)(4))
            sbResult.Append(dtbParam.Rows(0)(0))
            ' The tail after the twelfth character is copied unchanged, matching the plain append
            ' in Encryption.
            If lngVolume > 11 Then sbResult.Append(strEncryptionText.Substring(12))

        Catch ex As Exception
            ' Errors are logged and rethrown rather than turned into an empty result.
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
        log4.Debug(Replace("戻り値={0}", "{0}", "********"))
        log4.Info("終了")
        Return sbResult.ToString()
    End Function

    ''' <summary>
    ''' 職員IDの存在チェックを行う
    ''' </summary>
    ''' <returns>０:成功、マイナス値:失敗</returns>
    Public Function CheckShokuinID() As Long

        ' This method never calls Open or Close on this object; it only hands it to SelectShokuin.
        Dim objDBAccess As New DBAccess(m_strConnection)                    '職員マスタ DBアクセス

        'テーブルのオープン
        Dim tblMShokuin As New TblMShokuin                                  '職員マスタ

        '変数宣言
        Dim lngResult As Long = 0                                           '関数の戻り値
        Dim strForm_Title As String = String.Empty                          'フォームのタイトル
        Dim strDisp_Title As String = String.Empty                          'フォームのタイトル
        ' Default captions. Only the Keisei and K250 cases replace them, so they stay for the S
        ' kind, the J kind and any unmatched kind.
        Dim strForm_Id_C701 As String = "C701：警告"                        'エラーメッセージ出力フォームのID
        Dim strForm_Title_C701 As String = "警告"                           'エラーメッセージ出力フォームのタイトル
        Dim strForm_Id_C702 As String = "C702：警告"                        'エラーメッセージ出力フォームのID
        Dim strForm_Title_C702 As String = "警告"                           'エラーメッセージ出力フォームのタイトル
        Dim strForm_Id_C703 As String = "C703：警告"                        'エラーメッセージ出力フォームのID
        Dim strForm_Title_C703 As String = "警告"                           'エラーメッセージ出力フォームのタイトル
        ' Passed as the message parameter for the half-width alphanumeric warning.
        Dim strFieldName As String() = New String() {"職員ＩＤ"}            'フィールドの項目名

        Try
            log4.Info("開始")

            ' Chooses the captions for the three warnings below according to the kind set through
            ' Shubetsu.
            Select Case Me.m_lngShubetsu
                Case CommonConst.Password_Ketsugou.Keisei
                    strForm_Title = cstFORM_TITLE_H1
                    strDisp_Title = cstDISP_TITLE_PASSWORD
                    '               フォームID                 フォームタイトル
                    strForm_Id_C701 = cstFORM_CAPTION_H951 : strForm_Title_C701 = cstFORM_TITLE_H951     '存在チェック
                    strForm_Id_C702 = cstFORM_CAPTION_H952 : strForm_Title_C702 = cstFORM_TITLE_H952     'データチェック
                    strForm_Id_C703 = cstFORM_CAPTION_H953 : strForm_Title_C703 = cstFORM_TITLE_H953     'データチェック

                Case CommonConst.Password_Ketsugou.K250
                    '画面ID・タイトルの設定
                    strForm_Title = cstFORM_TITLE_K250
                    strDisp_Title = cstDISP_TITLE_PASSWORD
                    '               フォームID                 フォームタイトル
                    strForm_Id_C701 = cstFORM_CAPTION_K951 : strForm_Title_C701 = cstFORM_TITLE_K951     '存在チェック
                    strForm_Id_C702 = cstFORM_CAPTION_K952 : strForm_Title_C702 = cstFORM_TITLE_K952     'データチェック
                    strForm_Id_C703 = cstFORM_CAPTION_K953 : strForm_Title_C703 = cstFORM_TITLE_K953     'データチェック

                Case CommonConst.Password_Ketsugou.S
                    '画面ID・タイトルの設定
                    strForm_Title = cstFORM_TITLE_S102
                    strDisp_Title = cstDISP_TITLE_PASSWORD_HJ

                Case CommonConst.Password_Ketsugou.J
                    '画面ID・タイトルの設定
                    strForm_Title = cstFORM_TITLE_J102
                    strDisp_Title = cstDISP_TITLE_PASSWORD_HJ

            End Select

            '職員ID必須チェック
            If (Utility.IsNull(Me.m_strID) = True) Then
                '画面遷移
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strForm_Id_C701.Substring(0, 4)))                            'ログ出力
                ' The checks run in order: required, then half-width alphanumeric, then existence.
                ' The first failure shows its warning and returns CANCEL, and the two input checks
                ' never reach the database.
                FormC903.Show(strForm_Id_C701, strForm_Title_C701, cstC700_E001, Nothing, False, False, 0)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString()))
                Return CommonConst.Result.CANCEL
            End If

            '職員ID半角チェック
            If (Utility.IsHankakuEiSu(Me.m_strID, False) = False) Then
                '画面遷移
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strForm_Id_C702.Substring(0, 4)))                                'ログ出力
                ' IsHankakuEiSu is called with False as its second argument. PasswordChange uses
                ' the same call for both passwords.
                FormC903.Show(strForm_Id_C702, strForm_Title_C702, cstC700_E003, strFieldName, False, False, 0)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString()))
                Return CommonConst.Result.CANCEL
            End If

            '条件をセットする
            tblMShokuin.Shokuin_id = Me.m_strID
            '存在チェック
            lngResult = tblMShokuin.SelectShokuin(objDBAccess)
            ' A result of 0 from SelectShokuin is treated as no matching staff record.
            If (lngResult = 0) Then
                '画面遷移
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strForm_Id_C703.Substring(0, 4)))
                FormC903.Show(strForm_Id_C703, strForm_Title_C703, cstC700_E002, Nothing, False, False, 0)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString()))
                Return CommonConst.Result.CANCEL
            End If

            '成功時は処理結果を返す
            Me.m_strShokuinName = tblMShokuin.Shokuin_name
            ' Caches the name and the decrypted stored password. PasswordChange compares the
            ' entered old password with this value, so this method (or setting Password) must run
            ' before it.
            Me.m_strPassword = Me.Decryption(tblMShokuin.Password)

            '戻り値
            log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString()))
            Return CommonConst.Result.OK

        Catch ex As DBException
            ' DBException and other exceptions are handled alike: logged and rethrown.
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
    ''' パスワード変更
    ''' </summary>
    ''' <returns>０:成功、マイナス値:失敗</returns>
    Public Function PasswordChange() As Long

        ' This connection is opened only after every check passes. Close in Finally runs in all
        ' cases.
        Dim objDBAccess As New DBAccess(m_strConnection)                    '職員マスタ DBアクセス

        'テーブルのオープン
        Dim tblMShokuin As New TblMShokuin                                  '職員マスタ

        '変数宣言
        Dim lngCount As Long = 0                                            '行数を格納用
        ' Minimum length for the new password, taken from StringCount.
        Dim intLength As Long = 0                                           '文字数
        Dim strForm_Title As String = String.Empty                          'フォームのタイトル
        Dim strDisp_Title As String = String.Empty                          'フォームのタイトル
        Dim strForm_Id_C711 As String = "C711：警告"                        'エラーメッセージ出力フォームのID
        Dim strForm_Title_C711 As String = "警告"                           'エラーメッセージ出力フォームのタイトル
        Dim strForm_Id_C712 As String = "C712：警告"                        'エラーメッセージ出力フォームのID
        Dim strForm_Title_C712 As String = "警告"                           'エラーメッセージ出力フォームのタイトル
        Dim strForm_Id_C713 As String = "C713：警告"                        'エラーメッセージ出力フォームのID
        Dim strForm_Title_C713 As String = "警告"                           'エラーメッセージ出力フォームのタイトル
        Dim strForm_Id_C714 As String = "C714：警告"                        'エラーメッセージ出力フォームのID
        Dim strForm_Title_C714 As String = "警告"                           'エラーメッセージ出力フォームのタイトル
        Dim strForm_Id_C715 As String = "C715：警告"                        'エラーメッセージ出力フォームのID
        Dim strForm_Title_C715 As String = "警告"                           'エラーメッセージ出力フォームのタイトル
        Dim strForm_Id_C716 As String = "C716：警告"                        'エラーメッセージ出力フォームのID
        Dim strForm_Title_C716 As String = "警告"                           'エラーメッセージ出力フォームのタイトル
        Dim strForm_Id_C717 As String = "C717：警告"                        'エラーメッセージ出力フォームのID
        Dim strForm_Title_C717 As String = "警告"                           'エラーメッセージ出力フォームのタイトル
        Dim strForm_Id_C718 As String = "C718：警告"                        'エラーメッセージ出力フォームのID
        Dim strForm_Title_C718 As String = "警告"                           'エラーメッセージ出力フォームのタイトル
        ' Starts as the old-password label and is replaced before the new-password format check.
        Dim strFieldName As String() = New String() {"旧パスワード"}        'フィールドの項目名
        ' Carries the minimum length as the single parameter of the length warning.
        Dim strParam As String()                                            'メッセージ出力件目

        Try
            log4.Info("開始")

            ' Chooses the caption set by kind. With an unmatched kind, the C711 to C718 defaults
            ' stay.
            Select Case Me.m_lngShubetsu
                Case CommonConst.Password_Ketsugou.Keisei
                    '画面ID・タイトルの設定
                    strForm_Title = cstFORM_TITLE_H1
                    '               フォームID                 フォームタイトル
                    strForm_Id_C711 = cstFORM_CAPTION_H962 : strForm_Title_C711 = cstFORM_TITLE_H962     '必須チェック 
                    strForm_Id_C712 = cstFORM_CAPTION_H963 : strForm_Title_C712 = cstFORM_TITLE_H963     '半英数チェック
                    strForm_Id_C713 = cstFORM_CAPTION_H964 : strForm_Title_C713 = cstFORM_TITLE_H964     '必須チェック
                    strForm_Id_C714 = cstFORM_CAPTION_H965 : strForm_Title_C714 = cstFORM_TITLE_H965     '半英数チェック
                    strForm_Id_C715 = cstFORM_CAPTION_H966 : strForm_Title_C715 = cstFORM_TITLE_H966     '必須チェック 
                    strForm_Id_C716 = cstFORM_CAPTION_H967 : strForm_Title_C716 = cstFORM_TITLE_H967     '桁数チェック
                    strForm_Id_C717 = cstFORM_CAPTION_H968 : strForm_Title_C717 = cstFORM_TITLE_H968     '整合性チェック
                    strForm_Id_C718 = cstFORM_CAPTION_H969 : strForm_Title_C718 = cstFORM_TITLE_H969     '整合性チェック

                Case CommonConst.Password_Ketsugou.K250
                    '画面ID・タイトルの設定
                    strForm_Title = cstFORM_TITLE_K251
                    '               フォームID                 フォームタイトル
                    strForm_Id_C711 = cstFORM_CAPTION_K962 : strForm_Title_C711 = cstFORM_TITLE_K962     '必須チェック 
                    strForm_Id_C712 = cstFORM_CAPTION_K963 : strForm_Title_C712 = cstFORM_TITLE_K963     '半英数チェック
                    strForm_Id_C713 = cstFORM_CAPTION_K964 : strForm_Title_C713 = cstFORM_TITLE_K964     '必須チェック
                    strForm_Id_C714 = cstFORM_CAPTION_K965 : strForm_Title_C714 = cstFORM_TITLE_K965     '半英数チェック
                    strForm_Id_C715 = cstFORM_CAPTION_K966 : strForm_Title_C715 = cstFORM_TITLE_K966     '必須チェック 
                    strForm_Id_C716 = cstFORM_CAPTION_K967 : strForm_Title_C716 = cstFORM_TITLE_K967     '桁数チェック
                    strForm_Id_C717 = cstFORM_CAPTION_K968 : strForm_Title_C717 = cstFORM_TITLE_K968     '整合性チェック
                    strForm_Id_C718 = cstFORM_CAPTION_K969 : strForm_Title_C718 = cstFORM_TITLE_K969     '整合性チェック

                Case CommonConst.Password_Ketsugou.S
                    '画面ID・タイトルの設定
                    strForm_Title = cstFORM_TITLE_S102
                    strForm_Id_C711 = cstFORM_CAPTION_S111 : strForm_Title_C711 = cstFORM_TITLE_S111     '必須チェック 
                    strForm_Id_C712 = cstFORM_CAPTION_S112 : strForm_Title_C712 = cstFORM_TITLE_S112     '半英数チェック
                    strForm_Id_C713 = cstFORM_CAPTION_S113 : strForm_Title_C713 = cstFORM_TITLE_S113     '必須チェック
                    strForm_Id_C714 = cstFORM_CAPTION_S114 : strForm_Title_C714 = cstFORM_TITLE_S114     '半英数チェック
                    strForm_Id_C715 = cstFORM_CAPTION_S115 : strForm_Title_C715 = cstFORM_TITLE_S115     '必須チェック 
                    strForm_Id_C716 = cstFORM_CAPTION_S116 : strForm_Title_C716 = cstFORM_TITLE_S116     '桁数チェック
                    strForm_Id_C717 = cstFORM_CAPTION_S117 : strForm_Title_C717 = cstFORM_TITLE_S117     '整合性チェック
                    strForm_Id_C718 = cstFORM_CAPTION_S118 : strForm_Title_C718 = cstFORM_TITLE_S118     '整合性チェック

                Case CommonConst.Password_Ketsugou.J
                    '画面ID・タイトルの設定
                    strForm_Title = cstFORM_TITLE_J102
                    strForm_Id_C711 = cstFORM_CAPTION_J211 : strForm_Title_C711 = cstFORM_TITLE_J211     '必須チェック 
                    strForm_Id_C712 = cstFORM_CAPTION_J212 : strForm_Title_C712 = cstFORM_TITLE_J212     '半英数チェック
                    strForm_Id_C713 = cstFORM_CAPTION_J213 : strForm_Title_C713 = cstFORM_TITLE_J213     '必須チェック
                    strForm_Id_C714 = cstFORM_CAPTION_J214 : strForm_Title_C714 = cstFORM_TITLE_J214     '半英数チェック
                    strForm_Id_C715 = cstFORM_CAPTION_J215 : strForm_Title_C715 = cstFORM_TITLE_J215     '必須チェック 
                    strForm_Id_C716 = cstFORM_CAPTION_J216 : strForm_Title_C716 = cstFORM_TITLE_J216     '桁数チェック
                    strForm_Id_C717 = cstFORM_CAPTION_J217 : strForm_Title_C717 = cstFORM_TITLE_J217     '整合性チェック
                    strForm_Id_C718 = cstFORM_CAPTION_J218 : strForm_Title_C718 = cstFORM_TITLE_J218     '整合性チェック
            End Select

            '選択中の機能を表すタイトルを設定する
            strDisp_Title = cstDISP_TITLE_CHANGE

            '旧パスワードの必須チェック
            If (Utility.IsNull(Me.m_strOldPassword) = True) Then
                '画面遷移
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strForm_Id_C711.Substring(0, 4)))
                ' Check order: old required, old format, new required, new format, confirmation
                ' required, old matches current, length, new matches confirmation. The first
                ' failure shows its warning and returns CANCEL.
                FormC903.Show(strForm_Id_C711, strForm_Title_C711, cstC711_E001, Nothing, False, False, 0)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString()))
                Return CommonConst.Result.CANCEL
            End If

            '旧パスワードの半英数チェック
            If (Utility.IsHankakuEiSu(Me.m_strOldPassword, False) = False) Then
                '画面遷移
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strForm_Id_C712.Substring(0, 4)))
                FormC903.Show(strForm_Id_C712, strForm_Title_C712, cstC700_E003, strFieldName, False, False, 0)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString()))
                Return CommonConst.Result.CANCEL
            End If

            '新パスワードの必須チェック
            If (Utility.IsNull(Me.m_strNewPassword) = True) Then
                '画面遷移
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strForm_Id_C713.Substring(0, 4)))
                FormC903.Show(strForm_Id_C713, strForm_Title_C713, cstC711_E003, Nothing, False, False, 0)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString()))
                Return CommonConst.Result.CANCEL
            End If
            ' Switches the field label so the next format warning names the new password instead
            ' of the old one.
            strFieldName = New String() {"新パスワード"}

            '新パスワードの半英数チェック
            If (Utility.IsHankakuEiSu(Me.m_strNewPassword, False) = False) Then
                '画面遷移
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strForm_Id_C714.Substring(0, 4)))
                FormC903.Show(strForm_Id_C714, strForm_Title_C714, cstC700_E003, strFieldName, False, False, 0)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString()))
                Return CommonConst.Result.CANCEL
            End If

            '新パスワードの必須チェック
            If (Utility.IsNull(Me.m_strCheckPassword) = True) Then
                '画面遷移
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strForm_Id_C715.Substring(0, 4)))
                FormC903.Show(strForm_Id_C715, strForm_Title_C715, cstC711_E005, Nothing, False, False, 0)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString()))
                Return CommonConst.Result.CANCEL
            End If

            '整合性チェック
            If (Me.m_strPassword <> Me.m_strOldPassword) Then
                '画面遷移
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strForm_Id_C716.Substring(0, 4)))
                ' Plain-text comparison against m_strPassword. If nothing was loaded, that field
                ' is Nothing, and a non-empty old password compares unequal and stops here.
                FormC903.Show(strForm_Id_C716, strForm_Title_C716, cstC711_E002, Nothing, False, False, 0)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString()))
                Return CommonConst.Result.CANCEL
            End If

            ' The minimum length comes from StringCount, defaulting to 4 when it is unset.
            If (Utility.IsNull(Me.m_strCnt) = True) Then
                intLength = 4
            Else
                intLength = CInt(Me.m_strCnt)
            End If

            '桁数チェック
            If (Me.m_strNewPassword.Length < intLength) Then
                ' Example: with StringCount "6" and new password "abc12", the length 5 is less
                ' than 6, so the warning gets the parameter {"6"}.
                strParam = New String() {intLength.ToString()}
                '画面遷移
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strForm_Id_C717.Substring(0, 4)))
                FormC903.Show(strForm_Id_C717, strForm_Title_C717, cstC711_E004, strParam, False, False, 0)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString()))
                Return CommonConst.Result.CANCEL
            End If

            '整合性チェック
            If (Me.m_strNewPassword <> Me.m_strCheckPassword) Then
                '画面遷移
                log4.Info(Replace("画面遷移 画面ID={0}", "{0}", strForm_Id_C718.Substring(0, 4)))
                ' This runs after the length check, so a new password that is too short reports
                ' the length warning even when the confirmation also differs.
                FormC903.Show(strForm_Id_C718, strForm_Title_C718, cstC711_E006, Nothing, False, False, 0)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.CANCEL.ToString()))
                Return CommonConst.Result.CANCEL
            End If

            '条件をセットする
            tblMShokuin.Shokuin_id = Me.m_strID
            'パスワードを暗号化
            tblMShokuin.Password = Me.Encryption(Me.m_strNewPassword)

            ' The connection and transaction start only once validation has passed. Rollback in
            ' the Catch blocks and Close in Finally pair with them.
            objDBAccess.Open()
            objDBAccess.BeginTransaction()
            ' The stored value is the Encryption form of the new password. UpdatePassWord receives
            ' 2 here and 1 in PasswordInit.
            lngCount = tblMShokuin.UpdatePassWord(objDBAccess, 2)
            objDBAccess.Commit()

            ' The cached password is updated before the row count is examined, so it holds the new
            ' value whichever result is returned.
            Me.m_strPassword = Me.m_strNewPassword

            ' A count of 0 from UpdatePassWord maps to OK, and any other value maps to NG.
            If (lngCount = 0) Then
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString()))
                Return CommonConst.Result.OK
            Else
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString()))
                Return CommonConst.Result.NG
            End If

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            objDBAccess.Rollback()
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            objDBAccess.Rollback()
            Throw ex
        Finally
            If Not IsNothing(objDBAccess) Then
                objDBAccess.Close()
            End If
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>
    ''' パスワード初期化
    ''' </summary>
    ''' <returns>０:成功、マイナス値:失敗</returns>
    ''' <remarks>
    ''' 戻り値 ＝  　０       　：問題なし
    '''　　　   　 　−７      　：権限無し
    '''　　　　 　　−６　     ：時間外、休日
    '''             −１       ：エラー
    ''' </remarks>
    Public Function PasswordInit(ByVal strSyokuinID As String, ByVal strCaedDate As String) As Long
        ' strSyokuinID and strCaedDate drive the authority and time check, while the update itself
        ' targets the ShokuinID property.
        Dim objDBAccess As New DBAccess(m_strConnection)                    '職員マスタ DBアクセス

        'テーブルのオープン
        Dim tblMShokuin As New TblMShokuin                                  '職員マスタ
        '変数宣言
        Dim intLength As Integer = 0                                        'パスワードの文字数を格納用
        Dim lngResult As Long = 0                                           '関数の戻り値
        ' The plain generated password. Only its encrypted form is written to the table.
        Dim strCreatePassword As String = String.Empty                      '初期化パスワードを格納用
        Dim strForm_Title As String = String.Empty                          'フォームのタイトル
        Dim strDisp_Title As String = String.Empty                          'フォームのタイトル

        Try
            log4.Info("開始")
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "strSyokuinID").
                           Replace("{1}", strSyokuinID))
            log4.Debug(Replace("パラメータ {0}={1}", "{0}", "strCaedDate").
                           Replace("{1}", strCaedDate))

            ' Only the Keisei kind gets the H2 title; every other kind, including S and J, gets
            ' K252.
            If m_lngShubetsu = CommonConst.Password_Ketsugou.Keisei Then
                'フォームのタイトルを設定
                strForm_Title = cstFORM_TITLE_H2
            Else
                'フォームのタイトルを設定（Ｋ２５２：パスワード初期化）
                strForm_Title = cstFORM_TITLE_K252
            End If

            '選択中の機能を表すタイトルを設定する
            strDisp_Title = cstDISP_TITLE_INIT

            '処理結果の判定
            If (Utility.IsNull(strSyokuinID) = True) Then
                ' Failures here store the message text for ErrorMessage and return a code instead
                ' of showing a warning dialog.
                m_strMsg = MessageFileManager.GetMessage(cstC721_E003, Nothing)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString()))
                Return CommonConst.Result.NG
            End If

            '権限・時間外チェック
            objDBAccess.Open()
            ' The connection is opened before the authority check because GetHanteiLevel and
            ' CheckKengen both use it. The transaction starts later, only for the update.
            tblMShokuin.Shokuin_id = strSyokuinID
            tblMShokuin.Card_date = strCaedDate
            ' The level is read through Utility.GetHanteiLevel with key "101" on the open
            ' connection, then CheckKengen runs for the staff ID and date just set. It returns -7
            ' and -6 as the codes handled here; any other value continues.
            lngResult = tblMShokuin.CheckKengen(objDBAccess, CLng(Utility.GetHanteiLevel(objDBAccess, "101")))
            If lngResult = -7 Then
                m_strMsg = MessageFileManager.GetMessage(cstC721_E004, Nothing)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_KENGEN.ToString()))
                Return CommonConst.Result.NG_KENGEN
            End If
            ' -6 maps to NG_TOUROKU with the C721-E005 text, matching the remarks above.
            If lngResult = -6 Then
                m_strMsg = MessageFileManager.GetMessage(cstC721_E005, Nothing)
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG_TOUROKU.ToString()))
                Return CommonConst.Result.NG_TOUROKU
            End If

            ' The generated password length comes from StringCount, defaulting to 12 when unset.
            If (Utility.IsNull(Me.m_strCnt) = True) Then
                intLength = 12
            Else
                intLength = CInt(Me.m_strCnt)
            End If

            '初期化パスワードを作成する
            strCreatePassword = tblMShokuin.CreatePassword(intLength)

            '条件をセットする
            tblMShokuin.Shokuin_id = Me.m_strID
            'パスワードを暗号化
            tblMShokuin.Password = Me.Encryption(strCreatePassword)

            ' Shokuin_id was switched from strSyokuinID to ShokuinID just above. The update
            ' therefore goes to the staff member held by this object, not the one whose authority
            ' was checked.
            objDBAccess.BeginTransaction()
            lngResult = tblMShokuin.UpdatePassWord(objDBAccess, 1)
            objDBAccess.Commit()

            ' Keeps the generated password in plain text for the Password property, whichever
            ' result is returned below.
            Me.m_strPassword = strCreatePassword

            ' A value of 0 from UpdatePassWord means OK, and any other value means NG.
            If (lngResult = 0) Then
                '戻り値
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString()))
                Return CommonConst.Result.OK
            Else
                log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString()))
                Return CommonConst.Result.NG
            End If

        Catch ex As Exception
            ' A single Catch covers database and other errors alike: they are logged, rolled back
            ' and rethrown.
            log4.Fatal("エクセプション", ex)
            objDBAccess.Rollback()
            Throw ex
        Finally
            If Not objDBAccess Is Nothing Then
                objDBAccess.Close()
            End If
            log4.Info("終了")
        End Try
    End Function
#End Region

End Class
