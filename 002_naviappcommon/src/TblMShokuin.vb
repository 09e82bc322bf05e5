Option Strict On
Option Explicit On

Imports log4net
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Keeps one M_SHOKUIN row in private fields and works on it through a DBAccess passed in by the
''' caller. Shokuin_id is write-only and most other properties are read-only. The read-only ones are
''' filled only by setProperty, which is reached only through SelectShokuin. SelectShokuin,
''' UpdatePassWord and CheckKengen all filter on the stored Shokuin_id, and CheckKengen also filters
''' on Card_date. CreatePassword only builds a string; it is stored only when assigned to Password
''' and written by UpdatePassWord.
''' </summary>
Public Class TblMShokuin

  '****************************************
  '定数宣言部
  '****************************************
  'log4netオブジェクト格納
  Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger( _
                                  System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

  '****************************************
  '変数宣言部
  '****************************************
  'テーブル項目格納用
  Private m_strShokuin_id As String = String.Empty
  Private m_strShokuin_name As String = String.Empty
  Private m_strShokuin_kana As String = String.Empty
  Private m_strFile_name As String = String.Empty
  ''' <summary>
  ''' Numeric fields use -99999999 to mean "not loaded", and clrProperty restores that value.
  ''' </summary>
  Private m_lngJimusho_kengen_level As Long = -99999999
  Private m_lngMaker_special As Long = -99999999
  ''' <summary>
  ''' Filled from the row by SelectShokuin or set through Password. UpdatePassWord writes whatever
  ''' value is held here at that moment.
  ''' </summary>
  Private m_strPassword As String = String.Empty
  Private m_lngGuidance As Long = -99999999
  Private m_lngAnswer_back As Long = -99999999
  Private m_lngOnsei_ninshiki As Long = -99999999
  Private m_strKessai_shikyoku As String = String.Empty
  Private m_strShikyoku As String = String.Empty
  Private m_lngUpdate_flag As Long = -99999999
  Private m_lngPassword_frag As Long = -99999999
  Private m_lngIs_disuse As Long = -99999999
  ''' <summary>
  ''' Held as a string and compared as a quoted literal in CheckKengen, together with the ID.
  ''' </summary>
  Private m_strCard_date As String = String.Empty
  Private m_datCreate_date As DateTime = Date.MinValue
  Private m_datLastupdate As DateTime = Date.MinValue

  '**********************************************************
  '* Function   : プロパティ Shokuin_id(Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Set) String 職員ID
  '* Returns    : Shokuin_id
  '**********************************************************
  Public WriteOnly Property Shokuin_id As String
    Set(ByVal strValue As String)
      ' Write-only key used by all three queries. SelectShokuin overwrites it from the row, or
      ' empties it when no row matches.
      m_strShokuin_id = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Shokuin_name(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) String 職員名
  '* Returns    : Shokuin_name
  '**********************************************************
  Public ReadOnly Property Shokuin_name As String
    Get
      ' Read-only; only a successful SelectShokuin fills it.
      Return m_strShokuin_name
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Shokuin_kana(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) String フリガナ
  '* Returns    : Shokuin_kana
  '**********************************************************
  Public ReadOnly Property Shokuin_kana As String
    Get
      Return m_strShokuin_kana
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ File_name(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) String ファイル名
  '* Returns    : File_name
  '**********************************************************
  Public ReadOnly Property File_name As String
    Get
      Return m_strFile_name
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Jimusho_kengen_level(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) Long 事務所管理者権限レベル
  '* Returns    : Jimusho_kengen_level
  '**********************************************************
  Public ReadOnly Property Jimusho_kengen_level As Long
    Get
      ' Shows the level from the last SelectShokuin. CheckKengen does not consult it and reads its
      ' own copy from the database.
      Return m_lngJimusho_kengen_level
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Maker_special(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) Long メーカー特注機能有無
  '* Returns    : Maker_special
  '**********************************************************
  Public ReadOnly Property Maker_special As Long
    Get
      Return m_lngMaker_special
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Password(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) String パスワード
  '* Returns    : Password
  '**********************************************************
  Public Property Password As String
    Get
      Return m_strPassword
    End Get
    Set(ByVal strValue As String)
      ' Setting this changes only memory. The database column changes only when UpdatePassWord
      ' runs.
      m_strPassword = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Guidance(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) Long 案内オペレーター権限フラグ
  '* Returns    : Guidance
  '**********************************************************
  Public ReadOnly Property Guidance As Long
    Get
      Return m_lngGuidance
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Answer_back(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) Long 回答・差し戻しオペレーター権限フラグ
  '* Returns    : Answer_back
  '**********************************************************
  Public ReadOnly Property Answer_back As Long
    Get
      Return m_lngAnswer_back
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Onsei_ninshiki(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) Long 音声認識許可書作成権限フラグ
  '* Returns    : Onsei_ninshiki
  '**********************************************************
  Public ReadOnly Property Onsei_ninshiki As Long
    Get
      Return m_lngOnsei_ninshiki
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Kessai_shikyoku(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) String 決裁支局
  '* Returns    : Kessai_shikyoku
  '**********************************************************
  Public ReadOnly Property Kessai_shikyoku As String
    Get
      Return m_strKessai_shikyoku
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Shikyoku(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) String 支局
  '* Returns    : Shikyoku
  '**********************************************************
  Public ReadOnly Property Shikyoku As String
    Get
      Return m_strShikyoku
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Update_flag(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) Long アップデートフラグ
  '* Returns    : Update_flag
  '**********************************************************
  Public ReadOnly Property Update_flag As Long
    Get
      Return m_lngUpdate_flag
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Password_frag(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) Long パスワードフラグ
  '* Returns    : Password_frag
  '**********************************************************
  Public ReadOnly Property Password_frag As Long
    Get
      Return m_lngPassword_frag
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Is_disuse(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) Long 廃止フラグ
  '* Returns    : Is_disuse
  '**********************************************************
  Public ReadOnly Property Is_disuse As Long
    Get
      Return m_lngIs_disuse
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Card_date(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) String カード日付
  '* Returns    : Card_date
  '**********************************************************
  Public Property Card_date As String
    Get
      Return m_strCard_date
    End Get
    Set(ByVal strValue As String)
      ' Must be set before CheckKengen, which needs the stored CARD_DATE to equal this value as
      ' well as the ID.
      m_strCard_date = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Create_date(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) DateTime 作成日
  '* Returns    : Create_date
  '**********************************************************
  Public ReadOnly Property Create_date As DateTime
    Get
      Return m_datCreate_date
    End Get
  End Property

  '**********************************************************
  '* Function   : プロパティ Lastupdate(Get)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get) DateTime 更新日
  '* Returns    : Lastupdate
  '**********************************************************
  Public ReadOnly Property Lastupdate As DateTime
    Get
      Return m_datLastupdate
    End Get
  End Property

  '**********************************************************
  '* Function   : SelectShokuin
  '* Description: M_SHOKUINテーブルより該当のレコードを取得する
  '*              取得内容をプロパティに反映する
  '* Arguments  : (Ref)typDba DBAccessオブジェクト
  '* Returns    : Long 該当件数
  '**********************************************************
  Public Function SelectShokuin(ByRef typDba As DBAccess) As Long

    '============================================
    'ローカル変数宣言
    '============================================

    Dim SQL As StringBuilder '// SQL文
    Dim DT As DataTable      '// データテーブル

    '============================================
    ' メイン処理
    '============================================

    Try
      'トレース開始
      log4.Info("開始")

      'パラメータDBAccessオブジェクトがNothing?
      If typDba Is Nothing Then
        ' This is thrown inside the Try, so the Catch logs it as fatal and rethrows it.
        Throw New ArgumentNullException()
      End If

      'SQL作成
      SQL = New StringBuilder

      'SELECT文
      SQL.Append(" SELECT")
      ' All columns are selected because setProperty reads every column by name.
      SQL.Append("  *")
      SQL.Append(" FROM")
      ' A miss calls clrProperty, which also empties Shokuin_id, Password and Card_date. They must
      ' be set again before UpdatePassWord or CheckKengen.
      SQL.Append("  M_SHOKUIN")
      SQL.Append(" WHERE 1 = 1")
      ' Only the ID filters the query. If more than one row matches, the count covers them all,
      ' but only the first row fills the fields.
      SQL.Append("  AND SHOKUIN_ID = " & Utility.AddSQuot(m_strShokuin_id))

      'SELECT文発行
      DT = typDba.ExecRTbl(SQL.ToString)

      'レコード件数保持
      SelectShokuin = DT.Rows.Count

      '該当レコードが存在しない場合
      If SelectShokuin = 0 Then

        'プロパティクリア
        clrProperty()

      Else

        '該当レコードが存在する場合レコード内容をプロパティに反映する
        'データテーブルの1行目
        setProperty(DT.Rows(0))

      End If

      'トレース終了
      log4.Debug(Replace("戻り値={0}", "{0}", SelectShokuin.ToString))
      log4.Info("終了")

    Catch ex As Exception
      log4.Fatal("エクセプション", ex)
      log4.Info("終了")
      ' Errors, including those from setProperty, reach the caller after logging; this method does
      ' not turn them into a count.
      Throw ex
    End Try

  End Function

  '**********************************************************
  '* Function   : UpdatePassWord
  '* Description: M_SHOKUINテーブルのパスワードを更新する
  '* Arguments  : (Ref)typDba DBAccessオブジェクト
  '*            : (In)lngPasswordFlg パスワードフラグ
  '* Returns    : Long 0：正常 -1：異常
  '**********************************************************
  Public Function UpdatePassWord(ByRef typDba As DBAccess, ByVal lngPasswordFlg As Long) As Long

    '============================================
    'ローカル変数宣言
    '============================================

    Dim SQL As StringBuilder '// SQL文

    '============================================
    ' メイン処理
    '============================================

    Try
      'トレース開始
      log4.Info("開始")

      'パラメータをログ出力
      log4.Debug( _
                 Replace(Replace("パラメータ {0}={1}", "{0}", "lngPasswordFlg"), _
                                                 "{1}", lngPasswordFlg.ToString))

      'パラメータDBAccessオブジェクトがNothing?
      If typDba Is Nothing Then
        ' Unlike the other methods, this method's Catch turns exceptions into an NG result. A
        ' missing DBAccess is therefore reported as NG, not thrown.
        Throw New ArgumentNullException()
      End If

      'SQL作成
      SQL = New StringBuilder

      'UPDATE文
      SQL.Append(" UPDATE")
      SQL.Append("  M_SHOKUIN")
      SQL.Append(" SET")
      ' The password comes from the field as it stands, either set through Password or loaded by
      ' SelectShokuin. This method writes it without changing it.
      SQL.Append("   PASSWORD = " & Utility.AddSQuot(m_strPassword))
      ' Each call also sets UPDATE_FLAG to 1. The in-memory Update_flag field is not refreshed.
      SQL.Append("  ,UPDATE_FLAG = " & 1L)
      ' The caller's flag is appended as a bare number, without quotes.
      SQL.Append("  ,PASSWORD_FRAG = " & lngPasswordFlg)
      ' SYSDATE takes the database server's clock, not the client's.
      SQL.Append("  ,LASTUPDATE = SYSDATE")
      SQL.Append(" WHERE 1 = 1")
      SQL.Append("  AND SHOKUIN_ID = " & Utility.AddSQuot(m_strShokuin_id))

      'トレース出力
      log4.Info("UPDATE")
      ' Only the key is logged, never the password value.
      log4.Debug(Replace("キー項目={0}", "{0}", m_strShokuin_id))

      'UPDATE文実行
      If (typDba.ExecCUD(SQL.ToString) = 1) Then

        'トレース終了
        log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))

        ' Reached only when ExecCUD returns 1, meaning exactly one row was updated.
        log4.Info("終了")

        '戻り値=0(正常)
        Return CommonConst.Result.OK

      Else

        'トレース終了
        log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
        ' Any other return value from ExecCUD ends here with NG.
        log4.Info("終了")

        '戻り値=-1(異常)
        Return CommonConst.Result.NG

      End If

    Catch ex As Exception
      ' Database errors are logged but not rethrown. The caller sees only NG, the same value as an
      ' update-count mismatch.
      log4.Fatal("エクセプション", ex)
      'トレース終了
      log4.Debug(Replace("戻り値={0}", "{0}", CommonConst.Result.NG.ToString))
      log4.Info("終了")

      '戻り値=-1(異常)
      Return CommonConst.Result.NG
    End Try

  End Function

  '**********************************************************
  '* Function   : CheckKengen
  '* Description: 職員の権限レベルを検査する
  '*              引数で受け取った権限レベルは無権限を表し
  '*              同等または以上の権限を所持していない場合に
  '*              警告情報を設定する
  '* Arguments  : (Ref)typDba DBAccessオブジェクト
  '*            : (In)lngKengen 権限レベル
  '* Returns    : Long 0 権限OK 0以外 権限不足
  '**********************************************************
  Public Function CheckKengen(ByRef typDba As DBAccess, _
                              ByVal lngKengen As Long) As Long

    '============================================
    ' ローカル変数宣言
    '============================================
    Dim SQL As StringBuilder '// SQL文
    Dim DT As DataTable      '// データテーブル
    Dim lngRecCnt As Long    '// レコード件数
    ' The level is read fresh from the database; the Jimusho_kengen_level field is not updated by
    ' this method.
    Dim lngJimushoKengenLv As Long '// 職員テーブルから取得した権限レベル

    '============================================
    ' メイン処理
    '============================================

    Try
      'トレース開始
      log4.Info("開始")

      'パラメータをログ出力
      log4.Debug( _
                  Replace(Replace("パラメータ {0}={1}", "{0}", "lngKengen"), _
                                                  "{1}", lngKengen.ToString))

      'パラメータDBAccessオブジェクトがNothing?
      If typDba Is Nothing Then
        ' Here the Catch logs and rethrows instead of returning a result code.
        Throw New ArgumentNullException()
      End If
      '--------------------------------------------------
      '権限レベルが存在するか検索する
      '--------------------------------------------------
      'SQL作成
      SQL = New StringBuilder

      'SELECT文
      SQL.Append(" SELECT")
      ' Only the level column is read; the other fields of this object stay unchanged.
      SQL.Append("  JIMUSHO_KENGEN_LEVEL")
      SQL.Append(" FROM")
      SQL.Append("  M_SHOKUIN")
      SQL.Append(" WHERE 1 = 1")
      SQL.Append("  AND SHOKUIN_ID = " & Utility.AddSQuot(m_strShokuin_id))
      ' Both the ID and the card date must match. A Card_date that differs from the stored value
      ' finds no row, and the call returns NG_TOUROKU before any level check.
      SQL.Append("  AND CARD_DATE = " & Utility.AddSQuot(m_strCard_date))

      'SELECT文発行
      DT = typDba.ExecRTbl(SQL.ToString)

      'レコード件数を保持
      lngRecCnt = DT.Rows.Count

      'レコードが存在しない場合
      If lngRecCnt = 0 Then

        'トレース終了
        log4.Debug( _
          Replace("戻り値={0}", "{0}", CommonConst.Result.NG_TOUROKU.ToString))
        ' With no matching ID and card-date pair, the method returns here before any level
        ' comparison.
        log4.Info("終了")

        '戻り値=-6(処理不能)
        Return CommonConst.Result.NG_TOUROKU

      End If
      '--------------------------------------------------
      'レコードが存在する場合
      '--------------------------------------------------
      '権限レベルを詰める
      'データテーブルの1行目を取り出し、データテーブル
      '1列目を引数に数値に変換する
      lngJimushoKengenLv = _
        OracleHelper.ReplaceNullValueAsLong( _
          DT.Rows(0).Item(0))

      '権限不足の場合
      If lngJimushoKengenLv < lngKengen Then

        'トレース終了
        log4.Debug( _
          Replace("戻り値={0}", "{0}", CommonConst.Result.NG_KENGEN.ToString))
        ' Example: a stored level of 2 against a required lngKengen of 3 ends here. A stored level
        ' of 3 or higher passes on to OK.
        log4.Info("終了")

        '戻り値=-7(権限不足)
        Return CommonConst.Result.NG_KENGEN

      End If

      'トレース終了
      log4.Debug( _
        Replace("戻り値={0}", "{0}", CommonConst.Result.OK.ToString))
      ' Equal levels pass, since only a strictly lower stored level is rejected.
      log4.Info("終了")

      '戻り値=0 権限OK
      Return CommonConst.Result.OK

    Catch ex As Exception
      log4.Fatal("エクセプション", ex)

      'トレース終了
      log4.Info("終了")

      ' Unlike UpdatePassWord, failures here are rethrown, so callers must handle exceptions as
      ' well as the three result codes.
      Throw ex
    End Try

  End Function

  '**********************************************************
  '* Function   : CreatePassword
  '* Description: ランダムパスワードを作成する
  '* Arguments  : (in)intPasswordCharCount パスワード文字数
  '* Returns    :作成パスワード
  '**********************************************************
  Public Function CreatePassword(ByVal intPasswordCharCount As Integer) As String

    '============================================
    'ローカル変数宣言
    '============================================
    Dim ccount As Integer
    ' A cryptographic generator, so each character comes from RandomNumberGenerator output drawn
    ' through nextSecureInt.
    Dim rnd As RandomNumberGenerator
    Dim strPassword As String
    Dim rand As Integer
    '============================================
    ' メイン処理
    '============================================

    Try
      'トレース開始
      log4.Info("開始")

      'パラメータをログ出力
      log4.Debug( _
        Replace(Replace( _
          "パラメータ {0}={1}", "{0}", "intPasswordCharCount"), _
                          "{1}", intPasswordCharCount.ToString))

      '返り値初期化
      strPassword = String.Empty
      '乱数オブジェクトを作成
      rnd = RandomNumberGenerator.Create()
      'ランダムパスワード作成
      For ccount = 0 To intPasswordCharCount - 1
        ' Draws 1, 2 or 3 with equal chance to pick the character class: digit, uppercase letter
        ' or lowercase letter.
        rand = nextSecureInt(rnd, 1, 4)
        If rand = 1 Then
          ' Chr maps 50 to 57 to the ASCII digits 2 through 9, so 0 and 1 never appear.
          rand = nextSecureInt(rnd, 50, 58)
        ElseIf rand = 2 Then
          Do
            rand = nextSecureInt(rnd, 65, 91)
          Loop Until rand <> 73 And rand <> 79
        Else
          ' Same approach for lowercase, excluding only 108 (ASCII l), which leaves 25 letters.
          Do
            rand = nextSecureInt(rnd, 97, 123)
          Loop Until rand <> 108
        End If

        ' Because the class is chosen first, each digit has probability 1/24 per position. Each
        ' uppercase letter has 1/72 and each lowercase letter 1/75.
        strPassword = strPassword & Chr(rand)
      Next
      'トレース終了
      log4.Debug(Replace("戻り値={0}", "{0}", New String("*"c, strPassword.Length)))
      log4.Info("終了")
      ' A count of zero or less skips the loop, so the result is a zero-length string.
      Return strPassword

    Catch ex As Exception
      log4.Fatal("エクセプション", ex)

      'トレース終了
      log4.Info("終了")

      ' Reached after logging; the exception goes on to the caller.
      Throw ex
    End Try

  End Function

  '**********************************************************
  '* Function   : nextSecureInt
  '* Description: 暗号論的乱数で minValue 以上 maxValue 未満の整数を返す
  '* Arguments  : (in)rng 乱数生成器 (in)minValue 下限 (in)maxValue 上限(含まない)
  '* Returns    : Integer 乱数
  '**********************************************************
  Private Function nextSecureInt(ByVal rng As RandomNumberGenerator, _
                                 ByVal minValue As Integer, _
                                 ByVal maxValue As Integer) As Integer
    ' maxValue must be greater than minValue. Equal values give a range of 0, and the Mod below
    ' then divides by zero. A smaller maxValue makes the CUInt conversion overflow.
    Dim range As UInteger = CUInt(maxValue - minValue)
    ' limit is a multiple of range, so the accepted values 0 to limit-1 hit each remainder equally
    ' often. Example: for range 8, UInteger.MaxValue Mod 8 is 7, limit is 4294967288, and only the
    ' top 7 values are redrawn.
    Dim limit As UInteger = UInteger.MaxValue - (UInteger.MaxValue Mod range)
    Dim bytes(3) As Byte
    Dim value As UInteger
    Do
      ' Four fresh bytes per attempt are turned into one unsigned 32-bit value.
      rng.GetBytes(bytes)
      value = BitConverter.ToUInt32(bytes, 0)
    Loop While value >= limit
    ' The remainder is added to minValue, so the result runs from minValue to maxValue - 1. For 50
    ' and 58 that is 50 through 57.
    Return minValue + CInt(value Mod range)
  End Function

  '**********************************************************
  '* Function   : clrProperty
  '* Description: プロパティをクリア
  '* Arguments  : なし
  '* Returns    : なし
  '**********************************************************
  Private Sub clrProperty()

    '============================================
    ' メイン処理
    '============================================

    Try
      'トレース開始
      log4.Info("開始")

      'プロパティクリア
      m_strShokuin_id = String.Empty
      ' The ID, password and card date are cleared along with the loaded columns. After a miss,
      ' nothing is left to key a later UpdatePassWord or CheckKengen call.
      m_strShokuin_name = String.Empty
      m_strShokuin_kana = String.Empty
      m_strFile_name = String.Empty
      m_lngJimusho_kengen_level = -99999999
      m_lngMaker_special = -99999999
      m_strPassword = String.Empty
      m_lngGuidance = -99999999
      m_lngAnswer_back = -99999999
      m_lngOnsei_ninshiki = -99999999
      m_strKessai_shikyoku = String.Empty
      m_strShikyoku = String.Empty
      m_lngUpdate_flag = -99999999
      m_lngPassword_frag = -99999999
      m_lngIs_disuse = -99999999
      m_strCard_date = String.Empty
      m_datCreate_date = Date.MinValue
      m_datLastupdate = Date.MinValue

      'トレース終了
      log4.Info("終了")

    Catch ex As Exception
      log4.Fatal("エクセプション", ex)
      'トレース終了
      log4.Info("終了")
      Throw ex
    End Try

  End Sub

  '**********************************************************
  '* Function   : setProperty
  '* Description: 引数の行にプロパティを設定
  '* Arguments  : (参照), DataRowオブジェクト
  '* Returns    : なし
  '**********************************************************
  Private Sub setProperty(ByRef drRow As DataRow)
    '============================================
    ' メイン処理
    '============================================

    Try
      'トレース開始
      log4.Info("開始")

      'DataRowの内容をプロパティに設定
      m_strShokuin_id = OracleHelper.ReplaceNullValueAsString(drRow("SHOKUIN_ID"))
      ' Every column is copied, PASSWORD and CARD_DATE included. After a hit, Password holds the
      ' stored value, and CheckKengen uses the stored card date unless the caller sets new values.
      m_strShokuin_name = OracleHelper.ReplaceNullValueAsString(drRow("SHOKUIN_NAME"))
      m_strShokuin_kana = OracleHelper.ReplaceNullValueAsString(drRow("SHOKUIN_KANA"))
      m_strFile_name = OracleHelper.ReplaceNullValueAsString(drRow("FILE_NAME"))
      ' This is the level that Jimusho_kengen_level returns.
      m_lngJimusho_kengen_level = OracleHelper.ReplaceNullValueAsLong(drRow("JIMUSHO_KENGEN_LEVEL"))
      m_lngMaker_special = OracleHelper.ReplaceNullValueAsLong(drRow("MAKER_SPECIAL"))
      m_strPassword = OracleHelper.ReplaceNullValueAsString(drRow("PASSWORD"))
      m_lngGuidance = OracleHelper.ReplaceNullValueAsLong(drRow("GUIDANCE"))
      m_lngAnswer_back = OracleHelper.ReplaceNullValueAsLong(drRow("ANSWER_BACK"))
      m_lngOnsei_ninshiki = OracleHelper.ReplaceNullValueAsLong(drRow("ONSEI_NINSHIKI"))
      m_strKessai_shikyoku = OracleHelper.ReplaceNullValueAsString(drRow("KESSAI_SHIKYOKU"))
      m_strShikyoku = OracleHelper.ReplaceNullValueAsString(drRow("SHIKYOKU"))
      m_lngUpdate_flag = OracleHelper.ReplaceNullValueAsLong(drRow("UPDATE_FLAG"))
      m_lngPassword_frag = OracleHelper.ReplaceNullValueAsLong(drRow("PASSWORD_FRAG"))
      m_lngIs_disuse = OracleHelper.ReplaceNullValueAsLong(drRow("IS_DISUSE"))
      m_strCard_date = OracleHelper.ReplaceNullValueAsString(drRow("CARD_DATE"))
      m_datCreate_date = OracleHelper.ReplaceNullValueAsDateTime(drRow("CREATE_DATE"))
      m_datLastupdate = OracleHelper.ReplaceNullValueAsDateTime(drRow("LASTUPDATE"))

      'トレース終了
      log4.Info("終了")

    Catch ex As Exception
      ' Logged here and again by SelectShokuin as the exception passes through it.
      log4.Fatal("エクセプション", ex)
      'トレース終了
      log4.Info("終了")
      Throw ex
    End Try

  End Sub

End Class
