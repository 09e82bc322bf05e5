''' <summary>
''' Converts values read from a database record, which may be DBNull, into String, Long, Double or
''' DateTime. String, Long and Double each have one overload that returns a fixed default on DBNull
''' and one that returns a caller-supplied replacement; DateTime has only the default form. The
''' Double overloads can also pass the number and intValid through Utility.ToHalfAdjust. Every
''' method logs start and end at Info and parameters and results at Debug, and on any exception logs
''' it as Fatal and rethrows it. The class keeps no state besides the shared logger, so calls can be
''' made in any order.
''' </summary>
Public NotInheritable Class OracleHelper
    ''' <summary>
    ''' Log4Netのロガーを取得します。
    ''' </summary>
    Private Shared ReadOnly log4 As log4net.ILog = _
        log4net.LogManager.GetLogger(Reflection.MethodBase.GetCurrentMethod.DeclaringType)

    '"インスタンスを生成しないこと" 
    Private Sub New()
        ' The private constructor keeps callers from creating instances, so the class is reached
        ' only through its Shared methods; the constructor itself only writes start and end log
        ' entries.
        Try
            log4.Info("開始")

            log4.Info("終了")
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Nullの可能性のある値をString型にして返します。
    ''' </summary>
    ''' <param name="objDatabaseValue">引数は、読み出しレコードセットなどを指定します。</param>
    ''' <returns>
    ''' 戻り値は、データ型のデフォルト値です。
    ''' </returns>
    ''' <remarks>
    ''' この関数は、読み出したレコードにNull値が含まれている場合、
    ''' データ型の標準的なデフォルト値を返します。
    ''' </remarks>
    Public Shared Function ReplaceNullValueAsString( _
            ByVal objDatabaseValue As Object) As String

        Try
            log4.Info("開始")

            ' Only DBNull.Value counts as null here: a Nothing argument fails the IsDBNull test,
            ' and ToString then throws a NullReferenceException, which the Catch logs as Fatal and
            ' rethrows.
            If Convert.IsDBNull(objDatabaseValue) = True Then
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                log4.Info("終了")
                Return String.Empty
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", objDatabaseValue.ToString()))
            log4.Info("終了")
            ' Non-null values use their own type's ToString, so the text follows that type's
            ' formatting and the current culture; for example, a Decimal 1.50 gives "1.50".
            Return objDatabaseValue.ToString()


        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Nullの可能性のある値をString型にして返します。
    ''' </summary>
    ''' <param name="objDatabaseValue">引数は、読み出しレコードセットなどを指定します。</param>
    ''' <param name="strReplaceValue">引数、置き換え値を指定します。</param>
    ''' <returns>
    ''' 引数、置き換え値を返します。
    ''' </returns>
    ''' <remarks>
    ''' この関数は、読み出したレコードにNull値が含まれている場合、
    ''' 引数、置き換え値を返します。</remarks>
    Public Shared Function ReplaceNullValueAsString( _
            ByVal objDatabaseValue As Object, _
            ByVal strReplaceValue As String) As String

        Try
            log4.Info("開始")
            ' The replacement value is logged before the null test, so it appears in the log on
            ' both paths.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strReplaceValue"), "{1}", strReplaceValue))

            ' On DBNull the caller's strReplaceValue comes back unchanged, and this can itself be
            ' Nothing.
            If Convert.IsDBNull(objDatabaseValue) = True Then
                log4.Debug(Replace("戻り値={0}", "{0}", strReplaceValue))
                log4.Info("終了")
                Return strReplaceValue
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", objDatabaseValue.ToString()))
            log4.Info("終了")
            Return objDatabaseValue.ToString()

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' Nullの可能性のある値をLong型にして返します。
    ''' </summary>
    ''' <param name="objDatabaseValue">引数は、読み出しレコードセットなどを指定します。</param>
    ''' <returns>
    ''' 戻り値は、データ型のデフォルト値です。
    ''' </returns>
    ''' <remarks>
    ''' この関数は、読み出したレコードにNull値が含まれている場合、
    ''' データ型の標準的なデフォルト値を返します。
    ''' </remarks>
    Public Shared Function ReplaceNullValueAsLong( _
            ByVal objDatabaseValue As Object) As Long

        Try
            log4.Info("開始")

            ' DBNull is replaced by the fixed value -99999999 rather than zero, so a stored zero
            ' stays distinguishable from a missing value.
            If Convert.IsDBNull(objDatabaseValue) = True Then
                log4.Debug(Replace("戻り値={0}", "{0}", (-99999999L).ToString()))
                log4.Info("終了")
                Return -99999999L
            End If

            ' Convert.ToInt64 rounds fractional numbers to the nearest integer with ties to even:
            ' 2.5 gives 2, and 3.5 gives 4. Strings are parsed, and values outside the Long range
            ' raise OverflowException, which the Catch rethrows. The conversion runs twice, once
            ' for the log and once for the return.
            log4.Debug(Replace("戻り値={0}", "{0}", Convert.ToInt64(objDatabaseValue).ToString()))
            log4.Info("終了")
            Return Convert.ToInt64(objDatabaseValue)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Nullの可能性のある値をLong型にして返します。
    ''' </summary>
    ''' <param name="objDatabaseValue">引数は、読み出しレコードセットなどを指定します。</param>
    ''' <param name="lngReplaceValue">引数、置き換え値を指定します。</param>
    ''' <returns>
    ''' 引数、置き換え値を返します。
    ''' </returns>
    ''' <remarks>
    ''' この関数は、読み出したレコードにNull値が含まれている場合、
    ''' 引数、置き換え値を返します。</remarks>
    Public Shared Function ReplaceNullValueAsLong( _
            ByVal objDatabaseValue As Object, _
            ByVal lngReplaceValue As Long) As Long

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "lngReplaceValue"), "{1}", lngReplaceValue.ToString()))

            ' Non-null values follow the same Convert.ToInt64 rounding and overflow rules as the
            ' one-argument overload.
            If Convert.IsDBNull(objDatabaseValue) = True Then
                log4.Debug(Replace("戻り値={0}", "{0}", lngReplaceValue.ToString()))
                log4.Info("終了")
                Return lngReplaceValue
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", Convert.ToInt64(objDatabaseValue).ToString()))
            log4.Info("終了")
            Return Convert.ToInt64(objDatabaseValue)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Nullの可能性のある値をDouble型にして返します。
    ''' </summary>
    ''' <param name="objDatabaseValue">引数は、読み出しレコードセットなどを指定します。</param>
    ''' <param name="intValid">引数は、有効桁数を指定します。</param>
    ''' <returns>
    ''' 戻り値は、データ型のデフォルト値です。
    ''' </returns>
    ''' <remarks>
    ''' この関数は、読み出したレコードにNull値が含まれている場合、
    ''' データ型の標準的なデフォルト値を返します。
    ''' </remarks>
    Public Shared Function ReplaceNullValueAsDouble( _
            ByVal objDatabaseValue As Object, _
                Optional ByVal intValid As Integer = -1) As Double

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intValid"), "{1}", intValid.ToString))

            ' DBNull returns the fixed value -100000000.0 whatever intValid is, so no rounding is
            ' applied to it.
            If Convert.IsDBNull(objDatabaseValue) = True Then
                log4.Debug(Replace("戻り値={0}", "{0}", (-100000000L).ToString()))
                log4.Info("終了")
                Return -100000000.0
            End If

            Dim dReturnValue As Double = Convert.ToDouble(objDatabaseValue)
            ' With intValid at -1, the default, the converted Double is returned as it is. Any
            ' other value, including other negatives, is passed with the number to
            ' Utility.ToHalfAdjust.
            If intValid = -1 Then
                log4.Debug(Replace("戻り値={0}", "{0}", dReturnValue.ToString()))
                log4.Info("終了")
                Return dReturnValue
            End If

            ' Utility.ToHalfAdjust is evaluated twice with the same arguments, once for the log
            ' text and once for the return value.
            log4.Debug(Replace("戻り値={0}", "{0}", Utility.ToHalfAdjust(dReturnValue, intValid).ToString()))
            log4.Info("終了")
            Return Utility.ToHalfAdjust(dReturnValue, intValid)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Nullの可能性のある値をDouble型にして返します。
    ''' </summary>
    ''' <param name="objDatabaseValue">引数は、読み出しレコードセットなどを指定します。</param>
    ''' <param name="dblReplaceValue">引数、置き換え値を指定します。</param>
    ''' <param name="intValid">引数は、有効桁数を指定します。</param>
    ''' <returns>
    ''' 引数、置き換え値を返します。
    ''' </returns>
    ''' <remarks>
    ''' この関数は、読み出したレコードにNull値が含まれている場合、
    ''' 引数、置き換え値を返します。</remarks>
    Public Shared Function ReplaceNullValueAsDouble( _
            ByVal objDatabaseValue As Object, _
            ByVal dblReplaceValue As Double, _
            Optional ByVal intValid As Integer = -1) As Double

        Try
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "dblReplaceValue"), "{1}", dblReplaceValue.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intValid"), "{1}", intValid.ToString))

            ' The replacement is returned without rounding even when intValid is given; for
            ' example, dblReplaceValue 1.2345 with intValid 2 comes back as 1.2345.
            If Convert.IsDBNull(objDatabaseValue) = True Then
                log4.Debug(Replace("戻り値={0}", "{0}", dblReplaceValue.ToString()))
                log4.Info("終了")
                Return dblReplaceValue
            End If

            Dim dReturnValue As Double = Convert.ToDouble(objDatabaseValue)
            If intValid = -1 Then
                log4.Debug(Replace("戻り値={0}", "{0}", dReturnValue.ToString()))
                log4.Info("終了")
                Return dReturnValue
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", Utility.ToHalfAdjust(dReturnValue, intValid).ToString()))
            log4.Info("終了")
            Return Utility.ToHalfAdjust(dReturnValue, intValid)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Nullの可能性のある値をDateTime型にして返します。
    ''' </summary>
    ''' <param name="objDatabaseValue">引数は、読み出しレコードセットなどを指定します。</param>
    ''' <returns>
    ''' 戻り値は、データ型のデフォルト値です。
    ''' </returns>
    ''' <remarks>
    ''' この関数は、読み出したレコードにNull値が含まれている場合、
    ''' データ型の標準的なデフォルト値を返します。
    ''' </remarks>
    Public Shared Function ReplaceNullValueAsDateTime( _
            ByVal objDatabaseValue As Object) As DateTime

        Try
            log4.Info("開始")

            ' DBNull maps to DateTime.MinValue, so callers can test for that value to detect a
            ' missing date.
            If Convert.IsDBNull(objDatabaseValue) = True Then
                log4.Debug(Replace("戻り値={0}", "{0}", DateTime.MinValue.ToString()))
                log4.Info("終了")
                Return DateTime.MinValue
            End If

            ' Convert.ToDateTime returns a DateTime as it is and parses strings using the current
            ' culture. A string it cannot parse throws FormatException, which is logged and
            ' rethrown.
            log4.Debug(Replace("戻り値={0}", "{0}", Convert.ToDateTime(objDatabaseValue).ToString()))
            log4.Info("終了")
            Return Convert.ToDateTime(objDatabaseValue)

        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try
    End Function

End Class
