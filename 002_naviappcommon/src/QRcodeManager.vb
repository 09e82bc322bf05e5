Imports System.Text
Imports Oracle.DataAccess.Client
Imports log4net

''' <summary>
''' QRcodeManagerクラス
''' </summary>
''' <remarks>QRcode管理クラス</remarks>
Public Class QRcodeManager

    ''' <summary>
    ''' Logger named after the declaring type. Each method logs its start, parameters, return value
    ''' and end through it, and some of these calls swap a value for asterisks.
    ''' </summary>
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private Const cstSTR_UPPER_A As String = "A"
    Private Const cstSTR_UPPER_B As String = "B"
    Private Const cstSTR_UPPER_C As String = "C"
    Private Const cstSTR_UPPER_D As String = "D"
    Private Const cstSTR_UPPER_E As String = "E"
    Private Const cstSTR_UPPER_F As String = "F"
    Private Const cstSTR_UPPER_G As String = "G"
    Private Const cstSTR_UPPER_H As String = "H"
    Private Const cstSTR_UPPER_I As String = "I"
    Private Const cstSTR_UPPER_J As String = "J"
    Private Const cstSTR_UPPER_K As String = "K"
    Private Const cstSTR_UPPER_L As String = "L"
    Private Const cstSTR_UPPER_M As String = "M"
    Private Const cstSTR_UPPER_N As String = "N"
    Private Const cstSTR_UPPER_O As String = "O"
    Private Const cstSTR_UPPER_P As String = "P"
    Private Const cstSTR_UPPER_Q As String = "Q"
    Private Const cstSTR_UPPER_R As String = "R"
    Private Const cstSTR_UPPER_S As String = "S"
    Private Const cstSTR_UPPER_T As String = "T"
    Private Const cstSTR_UPPER_U As String = "U"
    Private Const cstSTR_UPPER_V As String = "V"
    Private Const cstSTR_UPPER_W As String = "W"
    Private Const cstSTR_UPPER_X As String = "X"
    Private Const cstSTR_UPPER_Y As String = "Y"
    Private Const cstSTR_UPPER_Z As String = "Z"
    Private Const cstSTR_LOWER_A As String = "a"
    Private Const cstSTR_LOWER_B As String = "b"
    Private Const cstSTR_LOWER_C As String = "c"
    Private Const cstSTR_LOWER_D As String = "d"
    Private Const cstSTR_LOWER_E As String = "e"
    Private Const cstSTR_LOWER_F As String = "f"
    Private Const cstSTR_LOWER_G As String = "g"
    Private Const cstSTR_LOWER_H As String = "h"
    Private Const cstSTR_LOWER_I As String = "i"
    Private Const cstSTR_LOWER_J As String = "j"
    Private Const cstSTR_LOWER_K As String = "k"
    Private Const cstSTR_LOWER_L As String = "l"
    Private Const cstSTR_LOWER_M As String = "m"
    Private Const cstSTR_LOWER_N As String = "n"
    Private Const cstSTR_LOWER_O As String = "o"
    Private Const cstSTR_LOWER_P As String = "p"
    Private Const cstSTR_LOWER_Q As String = "q"
    Private Const cstSTR_LOWER_R As String = "r"
    Private Const cstSTR_LOWER_S As String = "s"
    Private Const cstSTR_LOWER_T As String = "t"
    Private Const cstSTR_LOWER_U As String = "u"
    Private Const cstSTR_LOWER_V As String = "v"
    Private Const cstSTR_LOWER_W As String = "w"
    Private Const cstSTR_LOWER_X As String = "x"
    Private Const cstSTR_LOWER_Y As String = "y"
    Private Const cstSTR_LOWER_Z As String = "z"
    '記号（コード配列）
    Private Const cstSTR_COMMA As String = ","          ' コンマ
    Private Const cstSTR_HYPHEN As String = "-"         ' ハイフン
    Private Const cstSTR_LEFT_KAKKO As String = "("     ' 左括弧
    Private Const cstSTR_RIGHT_KAKKO As String = ")"     ' 右括弧
    Private Const cstSTR_DOT As String = "."          ' ドット

    Private Const cstSTR_QUOT As String = """"          ' クォーテーション

    '記号コード
    Private Const cstINT_COMMA As Integer = 0       ' コンマ
    ''' <summary>
    ''' The five symbols form a cycle in the order comma, hyphen, left bracket, right bracket, dot.
    ''' Symbol encryption and decryption shift along this cycle modulo 5, so changing these values
    ''' or their order changes every encrypted symbol and stops existing encrypted text from
    ''' decrypting.
    ''' </summary>
    Private Const cstINT_HYPHEN As Integer = 1      ' ハイフン
    Private Const cstINT_LEFT_KAKKO As Integer = 2  ' 左括弧
    Private Const cstINT_RIGHT_KAKKO As Integer = 3 ' 右括弧
    Private Const cstINT_DOT As Integer = 4         ' ドット

    ''' <summary>
    ''' Character classes that Encryption and Decryption pick from the character code.
    ''' codeEncryption and codeDecryption use the class to choose the modulus: 10 for digits, 26 for
    ''' letters, 5 for symbols.
    ''' </summary>
    Private Const cstCODE_NUMBER As Integer = 0 ' 0-9
    Private Const cstCODE_ALPH_UPPER As Integer = 1 ' A-Z
    Private Const cstCODE_ALPH_LOWER As Integer = 2 ' a-z
    Private Const cstCODE_SYMBOM As Integer = 3     ' 記号

    ''' <summary>
    ''' SplitCSVtoDt appends a 0-based field index to this prefix, giving column names Column0,
    ''' Column1 and so on.
    ''' </summary>
    Private Const cstCOLUMN_NAME As String = "Column"

    '日本国
    Private Const cstKUNI As String = "国"

    '括弧（カタカナ　ギリシャ）
    Private Const cstKAKKO_KA As String = "[KA]"

    ''' <summary>
    ''' 1次暗号化
    ''' </summary>
    ''' <param name="strPlainText">平文</param>
    ''' <returns>暗号文</returns>
    ''' <remarks>1次暗号化 public関数</remarks>
    Public Function Encryption(ByVal strPlainText As String, _
            Optional ByVal bolPasswordFlg As Boolean = False) As String

        Dim intCount As Integer
        Dim intCode As Integer
        Dim bufEncryptionText As New StringBuilder

        Try

            log4.Info("開始")
            ' In password mode the plain text is written to the log as asterisks, and the return
            ' value below is masked the same way.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strPlainText"), "{1}", If(bolPasswordFlg, "********", strPlainText)))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "bolPasswordFlg"), "{1}", bolPasswordFlg.ToString))

            ' VB's = operator treats Nothing as equal to String.Empty, so a Nothing input also
            ' returns an empty string here instead of failing on Length.
            If strPlainText = String.Empty Then
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                log4.Info("終了")
                Return String.Empty
            End If

            ' Walks each character with a 0-based index. The cipher shift uses the 1-based
            ' position intCount + 1, so the same letter encrypts differently at different
            ' positions.
            For intCount = 0 To strPlainText.Length - 1

                ' Unless password mode is on, the first seven characters (indexes 0 to 6) are
                ' copied unchanged, so "ABCDEFG1" keeps "ABCDEFG" and only encrypts "1".
                ' Decryption applies the same rule, so both calls must use the same flag value or
                ' the text will not round-trip.
                If intCount < 7 And bolPasswordFlg = False Then

                    bufEncryptionText.Append(strPlainText.Substring(intCount, 1))
                Else
                    ' Asc gives the character code. The ranges below pick the class: 48-57 for
                    ' digits, 65-90 for upper case and 97-122 for lower case.
                    intCode = Asc(strPlainText.Substring(intCount, 1))

                    Select Case intCode

                        Case 48 To 57

                            bufEncryptionText.Append(codeEncryption(intCode, intCount + 1, cstCODE_NUMBER))
                        Case 65 To 90

                            bufEncryptionText.Append(codeEncryption(intCode, intCount + 1, cstCODE_ALPH_UPPER))
                        Case 97 To 122

                            bufEncryptionText.Append(codeEncryption(intCode, intCount + 1, cstCODE_ALPH_LOWER))
                        ' Codes 40, 41, 44, 45 and 46 are "(", ")", ",", "-" and "." in ASCII,
                        ' which are the five symbols of the cycle.
                        Case 40, 41, 44, 45, 46

                            bufEncryptionText.Append(codeEncryption(intCode, intCount + 1, cstCODE_SYMBOM))
                        Case Else

                            ' Every other character, such as a space or a double-byte character,
                            ' is copied unchanged. Each branch appends exactly one character, so
                            ' the output is as long as the input.
                            bufEncryptionText.Append(strPlainText.Substring(intCount, 1))
                    End Select
                End If
            Next
        Catch ex As Exception

            ' Logs at Fatal level and rethrows. Throw ex keeps the exception object but restarts
            ' its stack trace at this line.
            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

        log4.Debug(Replace("戻り値={0}", "{0}", If(bolPasswordFlg, "********", bufEncryptionText.ToString)))
        log4.Info("終了")

        Return bufEncryptionText.ToString

    End Function

    ''' <summary>
    ''' 各文字暗号化
    ''' </summary>
    ''' <param name="intCode">asc値</param>
    ''' <param name="intCount">1文字目は１</param>
    ''' <param name="intCodeKind">文字区分</param>
    ''' <returns>暗号文</returns>
    ''' <remarks>各文字暗号化public関数</remarks>
    Public Function codeEncryption(ByVal intCode As Integer, _
                                    ByVal intCount As Integer, _
                                    ByVal intCodeKind As Integer) As String

        Dim intBuf As Integer
        Dim strBuf As String = String.Empty

        Try

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intCode"), "{1}", "********"))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intCount"), "{1}", intCount.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intCodeKind"), "{1}", intCodeKind.ToString))

            ' Nothing for an Integer is 0, so a code of 0 or a position of 0 raises
            ' ArgumentNullException. Encryption only ever passes positions from 1 and codes from
            ' 40.
            If intCode = Nothing Then

                Throw New System.ArgumentNullException
            End If
            If intCount = Nothing Then

                Throw New System.ArgumentNullException
            End If

            'カウントの数分ずらす
            Select Case intCodeKind
                Case cstCODE_NUMBER '数字

                    ' Adds the 1-based position to the digit and wraps modulo 10. For example, "1"
                    ' at position 8 gives (1 + 8) Mod 10 = 9, and "2" at position 9 gives 11 Mod
                    ' 10 = 1.
                    intBuf = intCode - 48 + intCount
                    intBuf = intBuf Mod 10
                    strBuf = intBuf.ToString
                Case cstCODE_ALPH_UPPER '大文字

                    ' Adds the position to the letter's offset from "A" and wraps modulo 26. For
                    ' example, "A" at position 8 gives 8, which is "I", and "Z" at position 8
                    ' gives 33 Mod 26 = 7, which is "H".
                    intBuf = intCode - 65 + intCount
                    intBuf = intBuf Mod 26
                    intBuf += 65
                    strBuf = Chr(intBuf).ToString
                Case cstCODE_ALPH_LOWER '小文字

                    ' Same shift as for upper case, but based on "a". For example, "z" at position
                    ' 8 gives (25 + 8) Mod 26 = 7, which is "h".
                    intBuf = intCode - 97 + intCount
                    intBuf = intBuf Mod 26
                    intBuf += 97
                    strBuf = Chr(intBuf).ToString
                Case cstCODE_SYMBOM '記号

                    'カンマを0とする
                    Select Case intCode
                        ' Converts the symbol to its index in the five-symbol cycle, so the shift
                        ' below can work on numbers.
                        Case Asc(cstSTR_LEFT_KAKKO)

                            intBuf = cstINT_LEFT_KAKKO
                        Case Asc(cstSTR_RIGHT_KAKKO)

                            intBuf = cstINT_RIGHT_KAKKO
                        Case Asc(cstSTR_COMMA)

                            intBuf = cstINT_COMMA
                        Case Asc(cstSTR_HYPHEN)

                            intBuf = cstINT_HYPHEN
                        Case Asc(cstSTR_DOT)

                            intBuf = cstINT_DOT
                        Case Else

                            ' Any other character passed with the symbol class is returned
                            ' unchanged. This can only happen when the method is called directly,
                            ' because Encryption sends only the five symbols.
                            strBuf = Chr(intCode).ToString

                            log4.Debug(Replace("戻り値={0}", "{0}", strBuf))
                            log4.Info("終了")

                            Return strBuf
                    End Select

                    ' Shifts the cycle index by the position. For example, "(" (index 2) at
                    ' position 8 gives 10 Mod 5 = 0, which is a comma. The result is always
                    ' between 0 and 4.
                    intBuf = intBuf + intCount
                    intBuf = intBuf Mod 5

                    ' Turns the shifted index back into one of the five symbols.
                    Select Case intBuf

                        Case cstINT_COMMA

                            strBuf = cstSTR_COMMA
                        Case cstINT_HYPHEN

                            strBuf = cstSTR_HYPHEN
                        Case cstINT_LEFT_KAKKO

                            strBuf = cstSTR_LEFT_KAKKO
                        Case cstINT_RIGHT_KAKKO

                            strBuf = cstSTR_RIGHT_KAKKO
                        Case cstINT_DOT

                            strBuf = cstSTR_DOT
                        Case Else

                            strBuf = Chr(intCode).ToString

                            log4.Debug(Replace("戻り値={0}", "{0}", strBuf))
                            log4.Info("終了")

                            Return strBuf
                    End Select
                Case Else '特殊文字

                    ' A class value outside the four known ones returns the character unchanged.
                    intBuf = intCode
                    strBuf = Chr(intBuf).ToString
            End Select
        Catch ex As Exception

            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

        ' The return value is always masked in the log, whatever the mode.
        log4.Debug(Replace("戻り値={0}", "{0}", "********"))
        log4.Info("終了")

        Return strBuf

    End Function

    ''' <summary>
    ''' 1次複合化
    ''' </summary>
    ''' <param name="strEncryptionText">暗号文</param>
    ''' <returns>平文</returns>
    ''' <remarks>1次複合化 public関数</remarks>
    Public Function Decryption(ByVal strEncryptionText As String, _
                            Optional ByVal bolPasswordFlg As Boolean = False) As String

        Dim intCount As Integer
        Dim intCode As Integer
        Dim bufPlainText As New StringBuilder

        Try

            log4.Info("開始")
            ' The encrypted input is logged as given. Only the return value further down is
            ' masked, and only in password mode.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strEncryptionText"), "{1}", strEncryptionText))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "bolPasswordFlg"), "{1}", bolPasswordFlg.ToString))

            ' As in Encryption, an empty or Nothing input returns an empty string.
            If strEncryptionText = String.Empty Then
                log4.Debug(Replace("戻り値={0}", "{0}", String.Empty))
                log4.Info("終了")
                Return String.Empty
            End If

            For intCount = 0 To strEncryptionText.Length - 1

                intCode = Asc(strEncryptionText.Substring(intCount, 1))

                ' Mirrors Encryption: without password mode, the first seven characters are taken
                ' as plain text and copied.
                If intCount < 7 And bolPasswordFlg = False Then

                    bufPlainText.Append(strEncryptionText.Substring(intCount, 1))
                Else
                    ' The same ranges as Encryption work here because every shift keeps a
                    ' character inside its own class. An encrypted digit is still a digit, and an
                    ' encrypted symbol is still one of the five symbols.
                    Select Case intCode
                        Case 48 To 57

                            bufPlainText.Append(codeDecryption(intCode, intCount + 1, cstCODE_NUMBER))
                        Case 65 To 90

                            bufPlainText.Append(codeDecryption(intCode, intCount + 1, cstCODE_ALPH_UPPER))
                        Case 97 To 122

                            bufPlainText.Append(codeDecryption(intCode, intCount + 1, cstCODE_ALPH_LOWER))
                        Case 40, 41, 44, 45, 46

                            bufPlainText.Append(codeDecryption(intCode, intCount + 1, cstCODE_SYMBOM))
                        Case Else

                            ' Characters outside the four classes were never changed by
                            ' Encryption, so they are copied back unchanged.
                            bufPlainText.Append(strEncryptionText.Substring(intCount, 1))
                    End Select
                End If

            Next
        Catch ex As Exception

            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

        log4.Debug(Replace("戻り値={0}", "{0}", If(bolPasswordFlg, "********", bufPlainText.ToString)))
        log4.Info("終了")

        Return bufPlainText.ToString

    End Function

    ''' <summary>
    ''' 各文字複合化
    ''' </summary>
    ''' <param name="intCode">asc値</param>
    ''' <param name="intCount">1文字目は１</param>
    ''' <param name="intCodeKind">文字区分</param>
    ''' <returns>平文</returns>
    ''' <remarks>各文字複合化 public関数</remarks>
    Public Function codeDecryption(ByVal intCode As Integer, _
                                    ByVal intCount As Integer, _
                                    ByVal intCodeKind As Integer) As String

        Dim intLoop As Integer
        Dim intBuf As Integer
        Dim intSymbol As Integer
        Dim strBuf As String = String.Empty

        Try

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intCode"), "{1}", intCode.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intCount"), "{1}", intCount.ToString))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intCodeKind"), "{1}", intCodeKind.ToString))

            ' As in codeEncryption, a code or position of 0 counts as Nothing and raises
            ' ArgumentNullException.
            If intCode = Nothing Then

                Throw New System.ArgumentNullException
            End If
            If intCount = Nothing Then

                Throw New System.ArgumentNullException
            End If

            'カウントの数分ずらす
            Select Case intCodeKind
                Case cstCODE_NUMBER '数字

                    ' Adds a multiple of 10 larger than the position before subtracting it. This
                    ' keeps the value non-negative, which matters because VB's Mod keeps the sign
                    ' of the dividend. For example, "9" at position 8: intLoop = 1, so 10 + 9 - 8
                    ' = 11, and 11 Mod 10 gives "1" back.
                    intLoop = intCount \ 10 + 1
                    intBuf = intLoop * 10 + (intCode - 48)
                    intBuf = intBuf - intCount
                    intBuf = intBuf Mod 10

                    strBuf = intBuf.ToString
                Case cstCODE_ALPH_UPPER '大文字

                    ' The same approach with modulus 26. For example, "I" at position 8: intLoop =
                    ' 1, so 26 + 8 - 8 = 26, and 26 Mod 26 = 0, which is "A".
                    intLoop = intCount \ 26 + 1
                    intBuf = intLoop * 26 + (intCode - 65)
                    intBuf = intBuf - intCount
                    intBuf = intBuf Mod 26
                    intBuf += 65

                    strBuf = Chr(intBuf).ToString
                Case cstCODE_ALPH_LOWER '小文字

                    ' The same approach for lower case. For example, "h" at position 8: 26 + 7 - 8
                    ' = 25, which is "z".
                    intLoop = intCount \ 26 + 1
                    intBuf = intLoop * 26 + (intCode - 97)
                    intBuf = intBuf - intCount
                    strBuf = Chr(intBuf).ToString
                    intBuf = intBuf Mod 26
                    intBuf += 97

                    strBuf = Chr(intBuf).ToString
                Case cstCODE_SYMBOM '記号

                    ' Converts the encrypted symbol to its cycle index, using the same table as
                    ' codeEncryption.
                    Select Case intCode
                        Case Asc(cstSTR_LEFT_KAKKO)

                            intSymbol = cstINT_LEFT_KAKKO
                        Case Asc(cstSTR_RIGHT_KAKKO)

                            intSymbol = cstINT_RIGHT_KAKKO
                        Case Asc(cstSTR_COMMA)

                            intSymbol = cstINT_COMMA
                        Case Asc(cstSTR_HYPHEN)

                            intSymbol = cstINT_HYPHEN
                        Case Asc(cstSTR_DOT)

                            intSymbol = cstINT_DOT
                        Case Else

                            strBuf = Chr(intCode).ToString

                            log4.Debug(Replace("戻り値={0}", "{0}", strBuf))
                            log4.Info("終了")

                            Return strBuf
                    End Select

                    ' Undoes the symbol shift without going negative. For example, a comma (index
                    ' 0) at position 8: intLoop = 2, so 10 + 0 - 8 = 2, which is "(".
                    intLoop = intCount \ 5 + 1
                    intBuf = intLoop * 5 + intSymbol
                    intBuf = intBuf - intCount
                    intBuf = intBuf Mod 5

                    ' Turns the recovered index back into its symbol.
                    Select Case intBuf

                        Case cstINT_COMMA

                            strBuf = cstSTR_COMMA
                        Case cstINT_HYPHEN

                            strBuf = cstSTR_HYPHEN
                        Case cstINT_LEFT_KAKKO

                            strBuf = cstSTR_LEFT_KAKKO
                        Case cstINT_RIGHT_KAKKO

                            strBuf = cstSTR_RIGHT_KAKKO
                        Case cstINT_DOT

                            strBuf = cstSTR_DOT
                        Case Else

                            strBuf = Chr(intCode).ToString

                            log4.Debug(Replace("戻り値={0}", "{0}", strBuf))
                            log4.Info("終了")

                            Return strBuf
                    End Select
                Case Else '特殊文字

                    ' A class value outside the four known ones returns the character unchanged.
                    intBuf = intCode
                    strBuf = Chr(intBuf).ToString
            End Select
        Catch ex As Exception

            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

        log4.Debug(Replace("戻り値={0}", "{0}", strBuf))
        log4.Info("終了")

        Return strBuf


    End Function

    ''' <summary>
    ''' 複合化CSV分割
    ''' </summary>
    ''' <param name="strEncryptionText">1次複合化文字列</param>
    ''' <returns>DataTable</returns>
    ''' <remarks>命題CSV分割copy</remarks>
    Public Function DecryptionDt(ByVal strEncryptionText As String) As DataTable

        Dim strDecryptionText As String = String.Empty

        Dim dt As DataTable

        Try

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strEncryptionText"), "{1}", strEncryptionText))

            ' Decrypts with the default flag, so the first seven characters are treated as plain
            ' text, and then splits the result into fields.
            strDecryptionText = Decryption(strEncryptionText)

            dt = SplitCSVtoDt(strDecryptionText)

        Catch ex As Exception

            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

        log4.Info("終了")

        Return dt

    End Function

    ''' <summary>
    ''' カンマ区切りから配列変換
    ''' </summary>
    ''' <param name="strDecryptionText">平文</param>
    ''' <returns>配列</returns>
    ''' <remarks>カンマ区切りから配列変換 public関数</remarks>
    Public Function SplitCSVtoDt(ByVal strDecryptionText As String) As DataTable

        Dim intCnt As Integer = 0   'Columnカウント
        Dim intNowIn As Integer     '開始位置
        Dim intLen As Integer       '設定位置
        Dim intCnt2 As Integer      'Columnカウント
        Dim strBuf As String = String.Empty
        Dim cnt As Char
        Dim kaigyou As Boolean
        Dim dt As DataTable
        Dim dr As DataRow


        Try

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strDecryptionText"), "{1}", strDecryptionText))

            ' Builds one DataTable with a single row. Each field found adds a new column to the
            ' table and sets its value in the row, and the row is added to the table only after
            ' the whole string has been walked.
            dt = New DataTable
            dr = dt.NewRow
            intCnt2 = 0
            intLen = strDecryptionText.Length
            intNowIn = 0
            cnt = Nothing           'カウンター
            kaigyou = False         '改行フラグ

            ' Scans character by character. intNowIn marks where the current field starts, and
            ' kaigyou is True while inside double quotes.
            While intCnt2 < intLen
                cnt = strDecryptionText(intCnt2)

                '「ダブルクォーテーション」が開始の場合、改行フラグON
                '「ダブルクォーテーション」が終了の場合、改行フラグOFF
                '「,」で改行フラグがOFFの場合、カラムに設定
                '「,」で改行フラグがONの場合、スルー

                If kaigyou = False Then
                    ' A comma outside quotes ends the field that runs from intNowIn up to, but not
                    ' including, the comma. Quotes stay in the value, so 'a,"b,c",d' gives the
                    ' fields a, "b,c" (with its quotes) and d.
                    If String.Compare(cnt.ToString, cstSTR_COMMA) = 0 Then
                        strBuf = strDecryptionText.Substring(intNowIn, intCnt2 - intNowIn)

                        dt.Columns.Add(cstCOLUMN_NAME & intCnt.ToString)
                        dr(intCnt) = strBuf
                        intCnt += 1
                        intNowIn = intCnt2 + 1
                        strBuf = String.Empty

                    End If
                End If

                ' Each double quote flips the inside-quotes state. A doubled quote "" flips it
                ' twice and so leaves the state as it was.
                If String.Compare(cnt.ToString, cstSTR_QUOT) = 0 Then
                    kaigyou = Not kaigyou
                End If

                intCnt2 += 1

            End While

            ' If the last character is a comma, an empty final column is added. For example,
            ' "a,b," gives Column0 = a, Column1 = b and Column2 = empty.
            If String.Compare(cnt.ToString, cstSTR_COMMA) = 0 Then
                dt.Columns.Add(cstCOLUMN_NAME & intCnt.ToString)
                dr(intCnt) = String.Empty
                Exit Try
            End If

            ' Takes the text after the last comma as the final field. For an empty input the loop
            ' never runs, so the result is a single empty Column0.
            strBuf = strDecryptionText.Substring(intNowIn, intCnt2 - intNowIn)
            dt.Columns.Add(cstCOLUMN_NAME & intCnt.ToString)
            dr(intCnt) = strBuf

        Catch ex As Exception

            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

        ' Runs after End Try, so the row is also added when the trailing-comma branch leaves
        ' through Exit Try.
        dt.Rows.Add(dr)
        log4.Info("終了")
        Return dt

    End Function

    ''' <summary>
    ''' 在庫・入庫場所の駄コードを変換する
    ''' </summary>
    ''' <param name="dba">DB[開放] DBインスタンス</param>
    ''' <param name="strOrg">変換前文字列</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks>在庫・入庫場所の駄コードを変換する public関数</remarks>
    Public Function ChengeShadaiDakoku(ByRef dba As DBAccess, ByVal strOrg As String) As String

        ' The result starts as the input, so every early Exit Try returns the input unchanged.
        ChengeShadaiDakoku = strOrg

        Try

            Dim bufSql As StringBuilder
            Dim strNoDakoku As String
            Dim strDakokuKetteiInfo As String
            Dim strDakoku As String

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strOrg"), "{1}", strOrg))

            ' Inputs shorter than four characters cannot hold a "[xx]" prefix and are returned
            ' unchanged.
            If strOrg.Length < 4 Then

                log4.Debug(Replace("戻り値={0}", "{0}", ChengeShadaiDakoku))

                Exit Try
            End If

            ' Requires "[" at index 0 and "]" at index 3, as in "[AB]123". Anything else is
            ' returned unchanged.
            If strOrg.Substring(0, 1).Equals("[") And strOrg.Substring(3, 1).Equals("]") Then

            Else

                log4.Debug(Replace("戻り値={0}", "{0}", ChengeShadaiDakoku))

                Exit Try
            End If

            ' The four-character bracketed prefix is the lookup key.
            strDakokuKetteiInfo = strOrg.Substring(0, 4)

            bufSql = New StringBuilder

            With bufSql
                ' Looks up group C001 rows whose SUB_TEXT2 equals the key, reads SUB_TEXT1, and
                ' passes the key through Utility.AddSQuot.
                .AppendLine("SELECT SUB_TEXT1")
                .AppendLine("FROM   M_CODE")
                .AppendLine("WHERE  GROUP_ID='C001'")
                .AppendLine("AND    SUB_TEXT2=" & Utility.AddSQuot(strDakokuKetteiInfo))
            End With

            'SELECT実行
            strDakoku = dba.ExecRTxt(bufSql.ToString)

            ' An empty result from ExecRTxt is treated as "no mapping", and the input is returned
            ' unchanged.
            If strDakoku.Equals(String.Empty) Then

                log4.Debug(Replace("戻り値={0}", "{0}", ChengeShadaiDakoku))

                Exit Try
            End If

            ' Replace changes every occurrence of the key in the input, not only the leading one.
            strNoDakoku = Replace(strOrg, strDakokuKetteiInfo, strDakoku)

            ' Unless the mapped text is 国, it is also appended at the end. For example, "[AB]123"
            ' mapped to "X" gives "X123X", while a mapping to 国 gives "国123".
            If strDakoku.Equals(cstKUNI) = False Then

                strNoDakoku &= strDakoku
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", strNoDakoku))

            ChengeShadaiDakoku = strNoDakoku

        Catch ex As DBException

            log4.Fatal("エクセプション", ex)

            Throw ex
        Catch ex As Exception

            log4.Fatal("エクセプション", ex)

            Throw ex
        Finally

            ' The end marker is logged on every path, including early exits and rethrown
            ' exceptions.
            log4.Info("終了")
        End Try

    End Function

    ''' <summary>
    ''' 機種情報の駄コードを変換する
    ''' </summary>
    ''' <param name="dba">DB[開放] DBインスタンス</param>
    ''' <param name="strOrg">変換前文字列</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks>機種情報の駄コードを変換する public関数</remarks>
    Public Function ChengeKatashikiDakoku(ByRef dba As DBAccess, ByVal strOrg As String) As String

        ' The result starts as the input, so paths that leave by Exit Try return the input
        ' unchanged.
        ChengeKatashikiDakoku = strOrg

        Dim blnKa As Boolean = False

        Dim bufSql As StringBuilder
        Dim strDakokuKetteiInfo As String = String.Empty
        Dim strNoDakoku As String = String.Empty

        Try

            bufSql = New StringBuilder

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strOrg"), "{1}", strOrg))

            If strOrg.Length < 4 Then

                log4.Debug(Replace("戻り値={0}", "{0}", ChengeKatashikiDakoku))

                Exit Try
            End If

            ' A four-character input must be "(" + two characters + ")" as a whole, and the entire
            ' string becomes the lookup key.
            If strOrg.Length = 4 Then
                'クイック　英数
                If strOrg.Substring(0, 1).Equals("(") And strOrg.Substring(3, 1).Equals(")") Then

                    strDakokuKetteiInfo = strOrg
                Else

                    log4.Debug(Replace("戻り値={0}", "{0}", ChengeKatashikiDakoku))
                    log4.Info("終了")
                    Exit Try
                End If
            Else
                ' A longer input must end in "(KA)". blnKa records this suffix case, which changes
                ' how the lookup result is applied below.
                If strOrg.Substring(strOrg.Length - 4, 4).Equals("(KA)") Then
                    blnKa = True
                    strDakokuKetteiInfo = "(KA)"
                Else
                    log4.Debug(Replace("戻り値={0}", "{0}", ChengeKatashikiDakoku))
                    log4.Info("終了")
                    Exit Try
                End If
            End If

            With bufSql
                ' Looks up group C002 rows whose SUB_TEXT1 equals the key and reads LIST_TEXT.
                .AppendLine("SELECT LIST_TEXT")
                .AppendLine("FROM   M_CODE")
                .AppendLine("WHERE  GROUP_ID='C002'")
                .AppendLine("AND    SUB_TEXT1=" & Utility.AddSQuot(strDakokuKetteiInfo))
            End With

            'SELECT実行
            strNoDakoku = dba.ExecRTxt(bufSql.ToString)

            If strNoDakoku.Equals(String.Empty) Then

                log4.Debug(Replace("戻り値={0}", "{0}", ChengeKatashikiDakoku))
                log4.Info("終了")

                Exit Try
            Else

                ' In the four-character case the looked-up text replaces the whole input.
                If blnKa = False Then
                    log4.Debug(Replace("戻り値={0}", "{0}", strNoDakoku))
                    log4.Info("終了")

                    Return strNoDakoku

                End If
            End If

            log4.Debug(Replace("戻り値={0}", "{0}", Replace(strOrg, strDakokuKetteiInfo, strNoDakoku)))
            log4.Info("終了")

            ' In the suffix case every "(KA)" in the input is replaced. For example, "AB12(KA)"
            ' with LIST_TEXT "T" gives "AB12T".
            Return Replace(strOrg, strDakokuKetteiInfo, strNoDakoku)

        Catch ex As Exception

            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 機種情報の源動機.機種型式の駄コードを変換する
    ''' </summary>
    ''' <param name="dba">DB[開放] DBインスタンス</param>
    ''' <param name="strOrg">変換前文字列</param>
    ''' <returns>変換後文字列</returns>
    ''' <remarks>機種情報の源動機.機種型式の駄コードを変換する public関数</remarks>
    Public Function ChengeGendokiKatashikiDakoku(ByRef dba As DBAccess, ByVal strOrg As String) As String

        ChengeGendokiKatashikiDakoku = strOrg

        Try

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strOrg"), "{1}", strOrg))

            ' Tries the square-bracket prefix conversion first and treats any change as a match.
            ' If nothing changes, including when a "[xx]" prefix has no C001 row, it falls back to
            ' the parenthesis conversion.
            Dim res As String = ChengeShadaiDakoku(dba, strOrg)

            If res.Equals(strOrg) = False Then

                ChengeGendokiKatashikiDakoku = res

                log4.Debug(Replace("戻り値={0}", "{0}", ChengeGendokiKatashikiDakoku))
                log4.Info("終了")

                Exit Try
            Else

                res = ChengeKatashikiDakoku(dba, strOrg)

                ChengeGendokiKatashikiDakoku = res

                log4.Debug(Replace("戻り値={0}", "{0}", ChengeGendokiKatashikiDakoku))
                log4.Info("終了")

                Exit Try
            End If

        Catch ex As Exception

            log4.Fatal("エクセプション", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 中文字を抽出する
    ''' </summary>
    ''' <param name="dba">DB[開放] DBインスタンス</param>
    ''' <param name="strOrg">変換前文字列</param>
    ''' <param name="StrDakoku_1">文字 取付位置</param>
    ''' <param name="StrDakoku_2">文字 形状</param>
    ''' <param name="StrNoDakoku">中文字[駄コードなし]</param>
    ''' <remarks>中文字を抽出する public関数</remarks>
    Public Sub TyushutsuDakoku(ByRef dba As DBAccess, ByVal strOrg As String, ByRef StrDakoku_1 As String, ByRef StrDakoku_2 As String, ByRef StrNoDakoku As String)

        Try

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strOrg"), "{1}", strOrg))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "StrDakoku_1"), "{1}", StrDakoku_1))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "StrDakoku_2"), "{1}", StrDakoku_2))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "StrNoDakoku"), "{1}", StrNoDakoku))

            ' An empty input gives two empty markers and returns the input as the remaining text.
            If strOrg.Length < 1 Then

                StrDakoku_1 = String.Empty
                StrDakoku_2 = String.Empty
                StrNoDakoku = strOrg

                '駄コードなし

                Exit Try
            End If

            Dim strOrg_01 As String = String.Empty
            Dim iLength As Integer = 0

            If strOrg <> String.Empty Then
                ' Counts the Shift_JIS bytes of the first character. Only a character that takes
                ' more than one byte, such as a kanji or a full-width character, is treated as a
                ' marker; a single-byte first character means there is no marker.
                iLength = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(strOrg.Substring(0, 1))

                If iLength > 1 Then
                    strOrg_01 = strOrg.Substring(0, 1)
                Else
                    strOrg_01 = String.Empty
                End If
            End If

            If String.Empty.Equals(strOrg_01) Then

                StrDakoku_1 = String.Empty
                StrDakoku_2 = String.Empty
                StrNoDakoku = strOrg

                '駄コードなし

                Exit Try
            End If

            Dim strOrgKeep As String = String.Empty

            ' The 国 marker fills only the first output, and the second stays empty.
            If strOrg_01.Equals(cstKUNI) Then

                ' Replace removes every occurrence of the marker, not just the leading one. For
                ' example, "国ABC" gives the outputs ("国", "", "ABC").
                strOrgKeep = Replace(strOrg, strOrg_01, String.Empty)

                StrDakoku_1 = strOrg_01
                StrDakoku_2 = String.Empty
                StrNoDakoku = strOrgKeep

                Exit Try
            Else

                ' Any other double-byte marker fills both outputs, and every occurrence of it is
                ' removed from the remaining text.
                strOrgKeep = Replace(strOrg, strOrg_01, String.Empty)

                StrDakoku_1 = strOrg_01
                StrDakoku_2 = strOrg_01
                StrNoDakoku = strOrgKeep

                Exit Try
            End If

        Catch ex As DBException

            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception

            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally

            ' The end marker is logged on every path, including rethrown exceptions.
            log4.Info("終了")
        End Try

    End Sub

    ''' <summary>
    ''' 機種型式漢字変換
    ''' </summary>
    ''' <param name="dba">DB[開放] DBインスタンス</param>
    ''' <param name="strOrg">機種型式[駄コードあり]</param>
    ''' <param name="strKatashikiSuchibu">機種型式.型式数値部</param>
    ''' <param name="strKatashikiKanjibu">機種型式.型式漢字部</param>
    ''' <remarks>機種型式漢字変換 public関数</remarks>
    Public Sub ChangeKatashikiKanji(ByRef dba As DBAccess, ByVal strOrg As String, ByRef strKatashikiSuchibu As String, ByRef strKatashikiKanjibu As String)

        '"[KA]" カタカナ
        '"[SI]" ギリシャ

        'CR253[KA]の分解
        'strKatashikiSuchibu=CR253

        Dim strKakko As String = String.Empty
        Dim strToStr As String

        Try

            Dim bufSql As StringBuilder

            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strOrg"), "{1}", strOrg))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strKatashikiSuchibu"), "{1}", strKatashikiSuchibu))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strKatashikiKanjibu"), "{1}", strKatashikiKanjibu))

            ' Inputs shorter than four characters are treated entirely as the numeric part, with
            ' no kanji part.
            If strOrg.Length < 4 Then

                strKatashikiSuchibu = strOrg
                strKatashikiKanjibu = String.Empty

                Exit Try
            End If

            ' An exact four-character "[xx]" input becomes the whole lookup key.
            ' strKatashikiSuchibu is not assigned on this path unless the lookup fails, so it
            ' keeps the value the caller passed in.
            If strOrg.Length = 4 Then
                'カタカナ　英数

                If strOrg.StartsWith("[") And strOrg.EndsWith("]") Then

                    strKakko = strOrg

                Else

                    strKatashikiSuchibu = strOrg
                    strKatashikiKanjibu = String.Empty

                    Exit Try
                End If

            Else
                ' A "[KA]" or "[SI]" suffix is split off as the key. For example, "CR253[KA]"
                ' gives the numeric part "CR253" and the key "[KA]".
                If strOrg.EndsWith(cstKAKKO_KA) Then
                    strKakko = cstKAKKO_KA
                    strKatashikiSuchibu = strOrg.Substring(0, strOrg.Length - 4)
                ElseIf strOrg.EndsWith("[SI]") Then
                    strKakko = "[SI]"
                    strKatashikiSuchibu = strOrg.Substring(0, strOrg.Length - 4)
                Else

                    strKatashikiSuchibu = strOrg
                    strKatashikiKanjibu = String.Empty

                    Exit Try
                End If
            End If

            bufSql = New StringBuilder

            With bufSql
                ' Uses the same C002 group as ChengeKatashikiDakoku, but the key here is in square
                ' brackets.
                .AppendLine("SELECT LIST_TEXT ")
                .AppendLine("FROM   M_CODE ")
                .AppendLine("WHERE  GROUP_ID='C002' ")
                .AppendLine("AND    SUB_TEXT1 =" & Utility.AddSQuot(strKakko))
            End With

            'SELECT実行
            strToStr = dba.ExecRTxt(bufSql.ToString)

            ' With no kanji text found, the numeric part is reset to the whole input, which undoes
            ' the suffix split made above.
            If String.Empty.Equals(strToStr) Then

                strKatashikiSuchibu = strOrg
                strKatashikiKanjibu = String.Empty

                Exit Try
            Else
                ' The LIST_TEXT found becomes the kanji part, and the numeric part keeps the text
                ' before the suffix.
                strKatashikiKanjibu = strToStr

                Exit Try
            End If

        Catch ex As DBException

            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception

            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally

            ' Logs both outputs on every path, including early exits and rethrown exceptions.
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strKatashikiSuchibu"), "{1}", strKatashikiSuchibu))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strKatashikiKanjibu"), "{1}", strKatashikiKanjibu))
            log4.Info("終了")

        End Try

    End Sub

End Class
