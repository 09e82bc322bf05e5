' Loads rows of the M_CODE table through a DBAccess instance and exposes one row's columns as
' read-only properties. A caller sets Group_id and List_code, then calls SelectItemList. That call
' fills every private field from the first matching row, or resets them all to their defaults
' through clrProperty. SelectGroupList reads the same Group_id but returns its rows as a table and
' leaves the fields alone. The two conversion lookups take their key as an argument and search
' fixed group ids, so they depend on no earlier call. Every method logs entry and exit, and logs
' any exception as fatal before rethrowing it.
Imports log4net

Public Class TblMCode

    ''' <summary>
    ''' The field initializer runs during construction, so GetCurrentMethod().DeclaringType resolves
    ''' to TblMCode and every log line of the class goes to that logger.
    ''' </summary>
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private m_strGroup_id As String = String.Empty
    Private m_strGroup_name As String = String.Empty
    Private m_strList_code As String = String.Empty
    Private m_strList_text As String = String.Empty
    ''' <summary>
    ''' -99999999 is the value Seq_id returns when no row has been loaded, and clrProperty restores
    ''' the same value after a miss.
    ''' </summary>
    Private m_lngSeq_id As Long = -99999999
    Private m_strSub_text1 As String = String.Empty
    Private m_strSub_text2 As String = String.Empty
    Private m_strSub_text3 As String = String.Empty
    ''' <summary>
    ''' Nothing for a DateTime is DateTime.MinValue, which is what Create_date and Lastupdate return
    ''' before a row is loaded or after a miss.
    ''' </summary>
    Private m_datCreate_date As DateTime = Nothing
    Private m_datLastupdate As DateTime = Nothing

    ''' <summary>
    ''' Write-only search key for GROUP_ID, used by SelectItemList and SelectGroupList. It cannot be
    ''' read back, and a zero-row SelectItemList clears it to empty.
    ''' </summary>
    Public WriteOnly Property Group_id() As String
        Set(ByVal Value As String)
            m_strGroup_id = Value
        End Set
    End Property

    Public ReadOnly Property Group_name() As String
        Get
            Return m_strGroup_name
        End Get
    End Property

    ''' <summary>
    ''' List_code is both a search key for SelectItemList and a loaded value. After a hit it holds
    ''' the LIST_CODE of the row read, and after a miss it is reset to empty.
    ''' </summary>
    Public Property List_code() As String
        Get
            Return m_strList_code
        End Get
        Set(ByVal Value As String)
            m_strList_code = Value
        End Set
    End Property

    Public ReadOnly Property List_text() As String
        Get
            Return m_strList_text
        End Get
    End Property

    Public ReadOnly Property Seq_id() As Long
        Get
            Return m_lngSeq_id
        End Get
    End Property

    Public ReadOnly Property Sub_text1() As String
        Get
            Return m_strSub_text1
        End Get
    End Property

    Public ReadOnly Property Sub_text2() As String
        Get
            Return m_strSub_text2
        End Get
    End Property

    Public ReadOnly Property Sub_text3() As String
        Get
            Return m_strSub_text3
        End Get
    End Property

    Public ReadOnly Property Create_date() As DateTime
        Get
            Return m_datCreate_date
        End Get
    End Property

    Public ReadOnly Property Lastupdate() As DateTime
        Get
            Return m_datLastupdate
        End Get
    End Property

    ''' <summary>
    ''' Returns the number of M_CODE rows whose GROUP_ID and LIST_CODE equal the current Group_id
    ''' and List_code, and loads only the first of them. There is no ORDER BY, so if two rows match
    ''' the result is 2 and which row gets loaded is left to the database. A result of 0 clears
    ''' every field, both keys included, so set them again before the next call.
    ''' </summary>
    Public Function SelectItemList(ByRef typDba As DBAccess) As Long

        Try
            log4.Info("開始")

            '引数チェック                
            If typDba Is Nothing Then
                ' This check comes before any SQL is built, so a missing DBAccess fails at once;
                ' the Catch below logs the ArgumentNullException and rethrows it.
                Throw New ArgumentNullException
            End If

            Dim builder As New System.Text.StringBuilder
            builder.Append(" SELECT")
            builder.Append("  *")
            builder.Append(" FROM")
            builder.Append("  M_CODE")
            ' WHERE 1 = 1 lets every real condition start with AND, so conditions can be added or
            ' removed without special-casing the first one. Each fragment begins with a space so
            ' the appended pieces stay separate tokens.
            builder.Append(" WHERE 1 = 1")
            ' Both key values pass through Utility.AddSQuot before being concatenated into the SQL
            ' text.
            builder.Append("  AND GROUP_ID = " & Utility.AddSQuot(m_strGroup_id))
            builder.Append("  AND LIST_CODE = " & Utility.AddSQuot(m_strList_code))

            Dim dtbResult As DataTable = typDba.ExecRTbl(builder.ToString())
            Dim lngResult As Long = dtbResult.Rows.Count

            ' Both branches overwrite every field, so no value from an earlier select survives
            ' this call.
            If lngResult = 0 Then
                clrProperty()
            Else
                setProperty(dtbResult.Rows(0))
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", lngResult.ToString()))
            log4.Info("終了")
            Return lngResult

        Catch ex As Exception
            ' The exception is logged as Fatal and then rethrown, so the caller sees every
            ' failure, including the null check, and no count is returned.
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns LIST_CODE and LIST_TEXT of every row in the current Group_id, ordered by SEQ_ID. It
    ''' reads only Group_id and never writes the fields, so it can run before or after
    ''' SelectItemList without changing the loaded row.
    ''' </summary>
    Public Function SelectGroupList(ByRef typDba As DBAccess) As DataTable

        Try

            log4.Info("開始")

            '引数チェック                
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            Dim builder As New System.Text.StringBuilder
            builder.Append(" SELECT")
            builder.Append("   LIST_CODE")
            builder.Append("  ,LIST_TEXT")
            builder.Append(" FROM")
            builder.Append("  M_CODE")
            builder.Append(" WHERE 1 = 1")
            builder.Append("  AND GROUP_ID = " & Utility.AddSQuot(m_strGroup_id))
            builder.Append(" ORDER BY")
            builder.Append("  SEQ_ID")

            ' The end message is logged before ExecRTbl runs, so it appears even when the query
            ' then throws.
            log4.Info("終了")
            Return typDba.ExecRTbl(builder.ToString())

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 色検知データ更新で使用する区分値の変換データを取得する 
    ''' </summary>
    ''' <param name="typDba">DBAccess</param>
    ''' <param name="strSubText1">文字列</param>
    ''' <returns>変換後文字列</returns>
    Function SelectSyokkenDakokuHenkan(ByRef typDba As DBAccess, ByVal strSubText1 As String) As String

        ' Looks up SUB_TEXT2 of the group C001 row whose SUB_TEXT1 equals the argument, and
        ' returns the single text value ExecRTxt gives back. It uses neither the fields nor the
        ' keys set on the instance.
        Try

            log4.Info("開始")

            ' The parameter is logged before the null check, so it is recorded even when the call
            ' then fails.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strSubText1"), "{1}", strSubText1))

            '引数チェック                
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            Dim builder As New System.Text.StringBuilder
            builder.Append(" SELECT")
            builder.Append("  SUB_TEXT2")
            builder.Append(" FROM")
            builder.Append("  M_CODE")
            builder.Append(" WHERE 1 = 1")
            builder.Append("  AND GROUP_ID = " & Utility.AddSQuot("C001"))
            builder.Append("  AND SUB_TEXT1 = " & Utility.AddSQuot(strSubText1))

            Dim strResult As String = typDba.ExecRTxt(builder.ToString)

            log4.Debug(Replace("戻り値={0}", "{0}", strResult))
            log4.Info("終了")
            Return strResult

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 型式名/方式をコード/区分に変換する
    ''' </summary>
    Function SelectKatashikiHenkan(ByRef typDba As DBAccess, ByVal strListText As String) As DataTable

        ' Returns SUB_TEXT1 and SUB_TEXT3 of every group C002 row whose LIST_TEXT equals the
        ' argument, as a table, without reading or changing instance state. AppendLine puts each
        ' fragment on its own line, which keeps the tokens apart just as the leading spaces do in
        ' the other queries.
        Try

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strListText"), "{1}", strListText))

            '引数チェック                
            If typDba Is Nothing Then
                Throw New ArgumentNullException
            End If

            Dim builder As New System.Text.StringBuilder
            builder.AppendLine(" SELECT")
            builder.AppendLine("  SUB_TEXT1,")
            builder.AppendLine("  SUB_TEXT3")
            builder.AppendLine(" FROM")
            builder.AppendLine("  M_CODE")
            builder.AppendLine(" WHERE 1 = 1")
            builder.AppendLine("  AND GROUP_ID = " & Utility.AddSQuot("C002"))
            builder.AppendLine("  AND LIST_TEXT = " & Utility.AddSQuot(strListText))

            log4.Info("終了")
            Return typDba.ExecRTbl(builder.ToString)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Resets every field to the same defaults as the declarations, so after a miss the object
    ''' looks like a fresh one, with its keys empty as well.
    ''' </summary>
    Private Sub clrProperty()

        Try

            log4.Info("開始")

            m_strGroup_id = String.Empty
            m_strGroup_name = String.Empty
            m_strList_code = String.Empty
            m_strList_text = String.Empty
            m_lngSeq_id = -99999999
            m_strSub_text1 = String.Empty
            m_strSub_text2 = String.Empty
            m_strSub_text3 = String.Empty
            m_datCreate_date = Nothing
            m_datLastupdate = Nothing
            log4.Info("終了")

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Copies each column of the row into its field through the OracleHelper converters, choosing
    ''' the string, long or DateTime form to match the field. Columns are read by name, so a row
    ''' lacking any of these ten makes the DataRow indexer throw, and the exception is logged and
    ''' rethrown.
    ''' </summary>
    Private Sub setProperty(ByRef drRow As DataRow)

        Try

            log4.Info("開始")

            m_strGroup_id = OracleHelper.ReplaceNullValueAsString(drRow("GROUP_ID"))
            m_strGroup_name = OracleHelper.ReplaceNullValueAsString(drRow("GROUP_NAME"))
            m_strList_code = OracleHelper.ReplaceNullValueAsString(drRow("LIST_CODE"))
            m_strList_text = OracleHelper.ReplaceNullValueAsString(drRow("LIST_TEXT"))
            m_lngSeq_id = OracleHelper.ReplaceNullValueAsLong(drRow("SEQ_ID"))
            m_strSub_text1 = OracleHelper.ReplaceNullValueAsString(drRow("SUB_TEXT1"))
            m_strSub_text2 = OracleHelper.ReplaceNullValueAsString(drRow("SUB_TEXT2"))
            m_strSub_text3 = OracleHelper.ReplaceNullValueAsString(drRow("SUB_TEXT3"))
            m_datCreate_date = OracleHelper.ReplaceNullValueAsDateTime(drRow("CREATE_DATE"))
            m_datLastupdate = OracleHelper.ReplaceNullValueAsDateTime(drRow("LASTUPDATE"))
            log4.Info("終了")

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Sub

End Class
