Option Strict On
Option Explicit On

Imports log4net
Imports System.Text

''' <summary>
''' Keeps one row of M_SHINSA_COURSE in private fields and reads the database through a DBAccess
''' passed in by the caller. Both queries build their WHERE clause from stored fields, not from
''' arguments, so the caller sets Jimusho_code first. SelectCourseRecord also needs Course_id set.
''' SelectCourceList returns a table and does not touch the fields. SelectCourseRecord copies the
''' first matching row into the fields, or resets them all when nothing matches.
''' </summary>
Public Class TblMShinsaCourse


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
  Private m_strJimusho_code As String = String.Empty
  Private m_strCourse_id As String = String.Empty
  ''' <summary>
  ''' Numeric columns start at -99999999 and dates at Date.MinValue, so a field that was never
  ''' loaded can be told apart from a real value. clrProperty restores exactly these starting
  ''' values, so an instance after a failed lookup looks like a new one.
  ''' </summary>
  Private m_lngOrder_id As Long = -99999999
  Private m_strCourse_name As String = String.Empty
  Private m_lngKeisoku_course As Long = -99999999
  Private m_lngKodo_taio As Long = -99999999
  Private m_lngIs_watch As Long = -99999999
  Private m_lngShinsa_jun_hare As Long = -99999999
  Private m_lngShinsa_jun_ame As Long = -99999999
  Private m_strCourse_name_3d As String = String.Empty
  Private m_datCreate_date As DateTime = Date.MinValue
  Private m_datLastupdate As DateTime = Date.MinValue

  '**********************************************************
  '* Function   : プロパティ Jimusho_code(Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Set) String 事務所コード
  '* Returns    : Jimusho_code
  '**********************************************************
  Public WriteOnly Property Jimusho_code As String
    Set(ByVal strValue As String)
      ' Write-only because the code uses it only as the office filter in both queries.
      ' SelectCourseRecord later overwrites it from the row, or empties it when no row matches.
      m_strJimusho_code = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Course_id(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) String コースID
  '* Returns    : Course_id
  '**********************************************************
  Public Property Course_id As String
    Get
      Return m_strCourse_id
    End Get
    Set(ByVal strValue As String)
      ' This is the second key for SelectCourseRecord. Setting it changes nothing in the database
      ' or in the other fields until that method runs.
      m_strCourse_id = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Order_id(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) Long 表示順
  '* Returns    : Long
  '**********************************************************
  Public Property Order_id As Long
    Get
      Return m_lngOrder_id
    End Get
    Set(ByVal strValue As Long)
      ' This value feeds the ORDER BY of SelectCourceList through the ORDER_ID column, not through
      ' this field.
      m_lngOrder_id = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Course_name(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) String コース名
  '* Returns    : String
  '**********************************************************
  Public Property Course_name As String
    Get
      Return m_strCourse_name
    End Get
    Set(ByVal strValue As String)
      m_strCourse_name = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Keisoku_course(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) Long 計測コースフラグ
  '* Returns    : Long
  '**********************************************************
  Public Property Keisoku_course As Long
    Get
      Return m_lngKeisoku_course
    End Get
    Set(ByVal strValue As Long)
      m_lngKeisoku_course = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Kodo_taio(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) Long 挙動対応カメラフラグ
  '* Returns    : Long
  '**********************************************************
  Public Property Kodo_taio As Long
    Get
      Return m_lngKodo_taio
    End Get
    Set(ByVal strValue As Long)
      m_lngKodo_taio = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Is_watch(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) Long 目視確認フラグ
  '* Returns    : Long
  '**********************************************************
  Public Property Is_watch As Long
    Get
      Return m_lngIs_watch
    End Get
    Set(ByVal strValue As Long)
      m_lngIs_watch = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Shinsa_jun_hare(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) Long 審査順晴天
  '* Returns    : Long
  '**********************************************************
  Public Property Shinsa_jun_hare As Long
    Get
      Return m_lngShinsa_jun_hare
    End Get
    Set(ByVal strValue As Long)
      m_lngShinsa_jun_hare = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Shinsa_jun_ame(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) Long 審査順雨天
  '* Returns    : Long
  '**********************************************************
  Public Property Shinsa_jun_ame As Long
    Get
      Return m_lngShinsa_jun_ame
    End Get
    Set(ByVal strValue As Long)
      m_lngShinsa_jun_ame = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Course_name_3d(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) String コース名
  '* Returns    : String
  '**********************************************************
  Public Property Course_name_3d As String
    Get
      Return m_strCourse_name_3d
    End Get
    Set(ByVal strValue As String)
      m_strCourse_name_3d = strValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Create_date(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) DateTime 作成日
  '* Returns    : Create_date
  '**********************************************************
  Public Property Create_date As DateTime
    Get
      Return m_datCreate_date
    End Get
    Set(ByVal datValue As DateTime)
      m_datCreate_date = datValue
    End Set
  End Property

  '**********************************************************
  '* Function   : プロパティ Lastupdate(Get/Set)
  '* Description: 引数のプロパティに設定されている値を返す
  '* Arguments  : (Get/Set) DateTime 更新日
  '* Returns    : Lastupdate
  '**********************************************************
  Public Property Lastupdate As DateTime
    Get
      Return m_datLastupdate
    End Get
    Set(ByVal datValue As DateTime)
      m_datLastupdate = datValue
    End Set
  End Property

  '**********************************************************
  '* Function   : SelectCourceList
  '* Description: M_SHINSA_COURSEテーブルよりレコードを取得する
  '* Arguments  : (Ref)typDba DBAccessオブジェクト
  '* Returns    : DataTable コースID,コース名
  '**********************************************************
  Public Function SelectCourceList(ByRef typDba As DBAccess) As DataTable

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

      'パラメータDBAccessオブジェクトがNothing?
      If typDba Is Nothing Then
        ' This is thrown inside the Try, so the Catch below logs it as fatal before it reaches the
        ' caller.
        Throw New ArgumentNullException
      End If

      'SQL作成
      SQL = New StringBuilder

      'SELECT文
      SQL.Append(" SELECT")
      ' Only these two columns come back, so code that binds the returned table cannot read the
      ' other columns the properties expose.
      SQL.Append("   COURSE_ID")
      SQL.Append("  ,COURSE_NAME")
      SQL.Append(" FROM")
      SQL.Append("  M_SHINSA_COURSE")
      ' The always-true condition lets every filter that follows start with AND.
      SQL.Append(" WHERE 1 = 1")
      ' The office code comes from the field set through Jimusho_code, so it must be assigned
      ' before this call. AddSQuot turns it into a quoted literal.
      SQL.Append("  AND JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
      SQL.Append(" ORDER BY")
      ' Rows come back in stored display order (ORDER_ID), not in course ID order.
      SQL.Append("  ORDER_ID")

      'トレース終了
      log4.Info("終了")

      'SELECT文発行
      Return typDba.ExecRTbl(SQL.ToString)

    Catch ex As Exception
      ' Every failure here, the missing DBAccess check included, is logged as fatal and then
      ' rethrown to the caller.
      log4.Fatal("エクセプション", ex)
      Throw ex
    End Try

  End Function

  '**********************************************************
  '* Function   : SelectCourseRecord
  '* Description: M_SHINSA_COURSEテーブルより該当のレコードを取得する
  '*              取得内容をプロパティに反映する
  '* Arguments  : (Ref)typDba DBAccessオブジェクト
  '* Returns    : Long 該当件数
  '**********************************************************
  Public Function SelectCourseRecord(ByRef typDba As DBAccess) As Long

    '============================================
    'ローカル変数宣言
    '============================================

    Dim SQL As StringBuilder '// SQL文
    ' Holds the query result only for this call. After the call, the fields hold their own copies
    ' of the values.
    Dim DT As DataTable      '// データテーブル

    '============================================
    ' メイン処理
    '============================================

    Try
      'トレース開始
      log4.Info("開始")

      'パラメータDBAccessオブジェクトがNothing?
      If typDba Is Nothing Then
        ' As in SelectCourceList, this passes through the Catch, which logs and rethrows it.
        Throw New ArgumentNullException
      End If

      'SQL作成
      SQL = New StringBuilder

      'SELECT文
      SQL.Append(" SELECT")
      ' All columns are selected because setProperty reads each one by name. If a column were
      ' missing from the table, the DataRow lookup would throw inside setProperty.
      SQL.Append("  *")
      SQL.Append(" FROM")
      SQL.Append("  M_SHINSA_COURSE")
      SQL.Append(" WHERE 1 = 1")
      ' When no row matches, clrProperty empties every field, including Jimusho_code and
      ' Course_id. Both keys must then be set again before the next call.
      SQL.Append("  AND JIMUSHO_CODE = " & Utility.AddSQuot(m_strJimusho_code))
      ' Office plus course ID should pick one row. If several rows still match, the returned count
      ' includes all of them, but only the first row is copied into the fields.
      SQL.Append("  AND COURSE_ID = " & Utility.AddSQuot(m_strCourse_id))

      'SELECT文発行
      DT = typDba.ExecRTbl(SQL.ToString)

      'レコード件数保持
      SelectCourseRecord = DT.Rows.Count

      '該当レコードが存在しない場合
      If SelectCourseRecord = 0 Then

        'プロパティクリア
        clrProperty()

      Else

        '該当レコードが存在する場合レコード内容をプロパティに反映する
        'データテーブルの1行目
        setProperty(DT.Rows(0))

      End If

      'トレース終了
      log4.Debug(Replace("戻り値={0}", "{0}", SelectCourseRecord.ToString))
      log4.Info("終了")

    Catch ex As Exception
      log4.Fatal("エクセプション", ex)
      ' An exception from setProperty is logged there and logged again here before it reaches the
      ' caller.
      Throw ex
    End Try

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
      m_strJimusho_code = String.Empty
      ' The key fields are reset too, so after a miss the object no longer holds the office code
      ' and course ID it searched with.
      m_strCourse_id = String.Empty
      m_lngOrder_id = -99999999
      m_strCourse_name = String.Empty
      m_lngKeisoku_course = -99999999
      m_lngKodo_taio = -99999999
      m_lngIs_watch = -99999999
      m_lngShinsa_jun_hare = -99999999
      m_lngShinsa_jun_ame = -99999999
      m_strCourse_name_3d = String.Empty
      ' Dates go back to Date.MinValue, the same marker the fields start with.
      m_datCreate_date = Date.MinValue
      m_datLastupdate = Date.MinValue

      'トレース終了
      log4.Info("終了")

    Catch ex As Exception
      log4.Fatal("エクセプション", ex)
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
      m_strJimusho_code = OracleHelper.ReplaceNullValueAsString(drRow("JIMUSHO_CODE"))
      ' Each column goes through an OracleHelper converter that matches the field's type, so NULL
      ' columns are handled there instead of failing a direct cast. The two keys are reloaded from
      ' the row as well.
      m_strCourse_id = OracleHelper.ReplaceNullValueAsString(drRow("COURSE_ID"))
      m_lngOrder_id = OracleHelper.ReplaceNullValueAsLong(drRow("ORDER_ID"))
      m_strCourse_name = OracleHelper.ReplaceNullValueAsString(drRow("COURSE_NAME"))
      m_lngKeisoku_course = OracleHelper.ReplaceNullValueAsLong(drRow("KEISOKU_COURSE"))
      m_lngKodo_taio = OracleHelper.ReplaceNullValueAsLong(drRow("KODO_TAIO"))
      m_lngIs_watch = OracleHelper.ReplaceNullValueAsLong(drRow("IS_WATCH"))
      m_lngShinsa_jun_hare = OracleHelper.ReplaceNullValueAsLong(drRow("SHINSA_JUN_HARE"))
      m_lngShinsa_jun_ame = OracleHelper.ReplaceNullValueAsLong(drRow("SHINSA_JUN_AME"))
      m_strCourse_name_3d = OracleHelper.ReplaceNullValueAsString(drRow("COURSE_NAME_3D"))
      ' The two date columns fill the DateTime fields through the DateTime converter, so these
      ' properties show database values only after a successful lookup.
      m_datCreate_date = OracleHelper.ReplaceNullValueAsDateTime(drRow("CREATE_DATE"))
      m_datLastupdate = OracleHelper.ReplaceNullValueAsDateTime(drRow("LASTUPDATE"))

      'トレース終了
      log4.Info("終了")

    Catch ex As Exception
      ' Logged as fatal here; SelectCourseRecord logs the same exception again as it passes
      ' through.
      log4.Fatal("エクセプション", ex)
      Throw ex
    End Try

  End Sub

End Class
