' Holds the background colours and text conversions behind the on-site inspection status buttons,
' and runs Oracle queries for a course's inspection order and a non-conformity's text. The
' constructor reads colour overrides from the hoan section of VenusSetting.xml into private
' fields, so each instance carries those colours from creation, and a missing or unreadable file
' makes construction fail. checkShinsaMarker turns a two-digit result code into a marker string,
' and getShinsaMarkerToVal turns such a marker back into a code. checkJudgeMarker and
' getHanteicolor map one set of judge codes to a label and a colour. The query methods build SQL
' text and run it through the caller's DBAccess.ExecRTbl.
Imports System.IO
Imports System.Xml
Imports System.Text
Imports log4net

Friend Class clsHoanHenshu
#Region "定数定義"
#Region "ODPビュー関連"
#End Region
#End Region

#Region "現場審査表示関連"
    ''' <summary>
    ''' One logger named after the declaring type. Every method logs 開始 and 終了 at Info around its
    ''' body, and its parameters and results at Debug. Exceptions are logged at Fatal before being
    ''' rethrown.
    ''' </summary>
    Private ReadOnly log4 As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Built when the instance is created from the executable's folder, so the settings file is
    ''' looked up next to the program and not in the current directory.
    ''' </summary>
    Private m_strConfigPath As String = System.Windows.Forms.Application.StartupPath & "\VenusSetting.xml"
    ''' <summary>
    ''' Silver as a signed ARGB integer. getHanteicolor builds its fallback from Color.Silver
    ''' directly, so changing this field does not change that fallback.
    ''' </summary>
    Public m_intButtonBackColor_default As Integer = Color.Silver.ToArgb

    ''' <summary>
    ''' These defaults stay in force for any colour whose element is absent from the hoan section.
    ''' All colours are kept as Color.ToArgb integers, with alpha in the top byte, so they share one
    ''' format with the hex values parsed from the XML.
    ''' </summary>
    Private m_intButtonTekigo_backcolor As Integer = Color.FromArgb(0, 254, 0).ToArgb    '現状適合の背景色
    Private m_intButtonFutekigo_backcolor As Integer = Color.FromArgb(254, 102, 0).ToArgb   '現状不適合の背景色
    Private m_intButtonHoryu_backcolor As Integer = Color.Yellow.ToArgb   '現状保留の背景色
    Private m_intButtonKeisokumachi_backcolor As Integer = Color.DodgerBlue.ToArgb   '計測待の背景色
    Private m_intButtonKeizoku_backcolor As Integer = Color.White.ToArgb  '審査継続の背景色
    Private m_intButtonHanteimachi_backcolor As Integer = Color.Pink.ToArgb  '判定待の背景色
    Private m_intButtonJukenchu_backcolor As Integer = Color.DeepSkyBlue.ToArgb   '受験中の背景色
    Private m_intButtonShinsachu_backcolor As Integer = Color.DeepSkyBlue.ToArgb   '審査中の背景色
    ''' <summary>
    ''' No element handled in getBackcolor sets this colour, so Line_backcolor always returns this
    ''' default.
    ''' </summary>
    Private m_intLine_backcolor As Integer = Color.DeepSkyBlue.ToArgb   'ラインの背景色
    Private m_intTenmetsu_backcolor As Integer = Color.LightCyan.ToArgb   '点滅の背景色
    ''' <summary>
    ''' Loaded from the SaiHanteiBackColor element and exposed as Chief_backcolor.
    ''' </summary>
    Private m_intChief_backcolor As Integer = Color.MistyRose.ToArgb   '再判定の背景色

    ''' <summary>審査現場状況ボタンの適合背景色読込み</summary>
    ''' <returns>Integer</returns>
    Public Property ButtonTekigo_backcolor() As Integer
        Get
            Return m_intButtonTekigo_backcolor
        End Get
        Private Set(ByVal value As Integer)
            ' The setters are private, so only getBackcolor changes these colours after
            ' construction, and callers can only read them.
            m_intButtonTekigo_backcolor = value
        End Set
    End Property

    ''' <summary>審査現場状況ボタンの不適合色読込み</summary>
    ''' <returns>Integer</returns>
    Public Property ButtonFutekigo_backcolor() As Integer
        Get
            Return m_intButtonFutekigo_backcolor
        End Get
        Private Set(ByVal value As Integer)
            m_intButtonFutekigo_backcolor = value
        End Set
    End Property

    ''' <summary>審査現場状況ボタンの保留背景色読込み</summary>
    ''' <returns>Integer</returns>
    Public Property ButtonHoryu_backcolor() As Integer
        Get
            Return m_intButtonHoryu_backcolor
        End Get
        Private Set(ByVal value As Integer)
            m_intButtonHoryu_backcolor = value
        End Set
    End Property

    ''' <summary>審査現場状況ボタンの計測待背景色読込み</summary>
    ''' <returns>Integer</returns>
    Public Property ButtonKeisokumachi_backcolor() As Integer
        Get
            Return m_intButtonKeisokumachi_backcolor
        End Get
        Private Set(ByVal value As Integer)
            m_intButtonKeisokumachi_backcolor = value
        End Set
    End Property

    ''' <summary>審査現場状況ボタンの審査継続背景色読込み</summary>
    ''' <returns>Integer</returns>
    Public Property ButtonKeizoku_backcolor() As Integer
        Get
            Return m_intButtonKeizoku_backcolor
        End Get
        Private Set(ByVal value As Integer)
            m_intButtonKeizoku_backcolor = value
        End Set
    End Property

    ''' <summary>審査現場状況ボタンの判定待背景色読込み</summary>
    ''' <returns>Integer</returns>
    Public Property ButtonHanteimachi_backcolor() As Integer
        Get
            Return m_intButtonHanteimachi_backcolor
        End Get
        Private Set(ByVal value As Integer)
            m_intButtonHanteimachi_backcolor = value
        End Set
    End Property

    ''' <summary>審査現場状況ボタンの受検中背景色読込み</summary>
    ''' <returns>Integer</returns>
    Public Property ButtonJukenchu_backcolor() As Integer
        Get
            Return m_intButtonJukenchu_backcolor
        End Get
        Private Set(ByVal value As Integer)
            m_intButtonJukenchu_backcolor = value
        End Set
    End Property

    ''' <summary>審査現場状況ボタンの審査中背景色読込み</summary>
    ''' <returns>Integer</returns>
    Public Property ButtonShinsachu_backcolor() As Integer
        Get
            Return m_intButtonShinsachu_backcolor
        End Get
        Private Set(ByVal value As Integer)
            m_intButtonShinsachu_backcolor = value
        End Set
    End Property

    ''' <summary>審査現場状況ボタンのライン背景色読込み</summary>
    ''' <returns>Integer</returns>
    Public Property Line_backcolor() As Integer
        Get
            Return m_intLine_backcolor
        End Get
        Private Set(ByVal value As Integer)
            m_intLine_backcolor = value
        End Set
    End Property

    ''' <summary>審査現場状況ボタンの点滅背景色読込み</summary>
    ''' <returns>Integer</returns>
    Public Property Tenmetsu_backcolor() As Integer
        Get
            Return m_intTenmetsu_backcolor
        End Get
        Private Set(ByVal value As Integer)
            m_intTenmetsu_backcolor = value
        End Set
    End Property

    ''' <summary>審査現場状況ボタンの再判定背景色読込み</summary>
    ''' <returns>Integer</returns>
    Public Property Chief_backcolor() As Integer
        Get
            Return m_intChief_backcolor
        End Get
        Private Set(ByVal value As Integer)
            m_intChief_backcolor = value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Constractor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        Try
            'ログ
            log4.Info("開始")
            ' The Boolean result is ignored. Failure reaches the caller only as an exception, so a
            ' New that returns normally has applied every colour element present in the file.
            getBackcolor()
            '戻り
        Catch ex As DBException
            ' Both handlers log identically and rethrow, so the caller still receives the original
            ' exception type. Finally logs 終了 on every path, including early returns. The same
            ' pattern repeats in every method below.
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            'ログ
            log4.Info("終了")
        End Try
    End Sub

    ''' <summary>XMLファイルの背景色を読込み（審査現場状況ボタン）</summary>
    ''' <returns>True = 正常終了／False = 異常終了</returns>
    Private Function getBackcolor() As Boolean

        Dim xmlA As New XmlDocument
        Dim xmlNode As XmlNode = Nothing
        ' This sets the implicit return value to False, but every path below ends either in Return
        ' True or in a throw.
        getBackcolor = False

        Try
            'ログ
            log4.Info("開始")

            '設定ファイルの存在確認
            If File.Exists(m_strConfigPath) = False Then
                ' A missing file is treated as fatal: this exception passes through the catch
                ' below and out of the constructor.
                Throw New Exception("設定ファイルが存在しません。" + vbNewLine + "システム管理者に連絡して下さい。")
            End If

            ' Load throws on malformed XML, and that exception also propagates out of the
            ' constructor.
            xmlA.Load(m_strConfigPath)
            ' Only the first hoan element directly under the AppSettings root is read. If it is
            ' absent, all defaults stay in place and the method still returns True.
            xmlNode = xmlA.SelectSingleNode("/AppSettings/" & "hoan")
            If (xmlNode IsNot Nothing) Then
                ' Enumerating an XmlNode walks its child nodes. Children whose names match no
                ' case, such as comments, text or unknown elements, are skipped, and a repeated
                ' element overwrites the earlier value.
                For Each defineNode As XmlNode In xmlNode
                    Select Case defineNode.Name
                        Case "TekigoBackColor"      '適合背景色
                            ' Base-16 conversion reads the text as a 32-bit pattern, so an
                            ' eight-digit value starting with FF becomes the same negative integer
                            ' ToArgb produces. For example, FF00FE00 equals this field's default.
                            ' A six-digit value leaves alpha at 0. Non-hex text, or more than
                            ' eight digits, throws and stops construction.
                            Me.ButtonTekigo_backcolor = Convert.ToInt32(defineNode.InnerText.ToString, 16)
                        Case "FutekigoBackColor"    '不適合背景色
                            Me.ButtonFutekigo_backcolor = Convert.ToInt32(defineNode.InnerText.ToString, 16)
                        Case "HoryuBackColor"       '保留背景色
                            Me.ButtonHoryu_backcolor = Convert.ToInt32(defineNode.InnerText.ToString, 16)
                        Case "KeisokumachiBackColor"    '計測待背景色
                            Me.ButtonKeisokumachi_backcolor = Convert.ToInt32(defineNode.InnerText.ToString, 16)
                        Case "ShinsakeizokuBackColor"   '審査継続背景色
                            Me.ButtonKeizoku_backcolor = Convert.ToInt32(defineNode.InnerText.ToString, 16)
                        ' The element name must be spelled exactly HanteimatsiBackColor for this
                        ' colour to load.
                        Case "HanteimatsiBackColor" '判定待背景色
                            Me.ButtonHanteimachi_backcolor = Convert.ToInt32(defineNode.InnerText.ToString, 16)
                        Case "JukenchuBackColor"    '受検中背景色
                            Me.ButtonJukenchu_backcolor = Convert.ToInt32(defineNode.InnerText.ToString, 16)
                        Case "ShinsachuBackColor"   '審査中背景色
                            Me.ButtonShinsachu_backcolor = Convert.ToInt32(defineNode.InnerText.ToString, 16)
                        ' TenmetuBackColor sets Tenmetsu_backcolor, and SaiHanteiBackColor on the
                        ' next case sets Chief_backcolor, so element and property names differ
                        ' here.
                        Case "TenmetuBackColor"     '点滅背景色
                            Me.Tenmetsu_backcolor = Convert.ToInt32(defineNode.InnerText.ToString, 16)
                        Case "SaiHanteiBackColor"     '再判定背景色
                            Me.Chief_backcolor = Convert.ToInt32(defineNode.InnerText.ToString, 16)
                    End Select
                Next
            End If


            '戻り
            log4.Debug(Replace("戻り値={0}", "{0}", "True"))
            Return True
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            'ログ
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>審査項目の各部位を判定項目の値へ変換する</summary>
    ''' <param name="strShinsaText">変換する審査項目</param>
    ''' <returns>変換された判定項目</returns>
    ''' <remarks></remarks>
    Friend Function changeShinsaNameToID(ByVal strShinsaText As String) As Integer


        ' Stays 0 when the text matches no case, so 0 is the result for any unrecognised part
        ' name, including Nothing or an empty string.
        Dim ActivityID As Integer = 0
        Try
            'ログ
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShinsaText"), "{1}", strShinsaText))


            ' The letters are full-width characters, so half-width input such as A falls through
            ' to 0. The IDs 22 to 32 are the same values getFutekigoText uses as TYPE_CODE for
            ' each code prefix. For example, Ａ gives 28, matching prefix 90101, and PM/DS gives
            ' 27, matching 90106.
            Select Case strShinsaText
                Case "PM/DS"
                    ActivityID = 27
                Case "Ａ"
                    ActivityID = 28
                Case "Ｂ"
                    ActivityID = 29
                Case "Ｓ"
                    ActivityID = 30
                Case "Ｈ"
                    ActivityID = 31
                Case "Ｘ"
                    ActivityID = 32
                Case "同一性"
                    ActivityID = 22
                Case "外観１"
                    ActivityID = 23
                Case "外観２"
                    ActivityID = 24
                Case "外観３"
                    ActivityID = 25
                Case "下回り"
                    ActivityID = 26
            End Select

            '戻り
            log4.Debug(Replace("戻り値={0}", "{0}", ActivityID.ToString))
            Return ActivityID
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            'ログ
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>コース審査順情報取得</summary>
    ''' <param name="typDba">OracleConnection</param>
    ''' <param name="strJimushoCode">事務所コード</param>
    ''' <param name="strCourse">コース</param>
    ''' <param name="rowData">審査順情報</param>
    ''' <returns>TRUE = 該当データあり／False = 該当データなし</returns>
    ''' <remarks></remarks>
    Friend Function getCourseShinsajyunInfo( _
        ByRef typDba As DBAccess, _
        ByVal strJimushoCode As String, _
        ByVal strCourse As String, _
        ByRef rowData As DataRow _
    ) As Boolean

        Dim dt As DataTable = Nothing
        Dim strSQL As New StringBuilder()

        Try
            'ログ
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode"), "{1}", strJimushoCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strCourse"), "{1}", strCourse))

            ' The outer Select Distinct removes identical rows the inner left joins can repeat.
            ' The rows are ordered by ORDER_ID, and the method hands back only the first.
            strSQL.AppendLine("Select Distinct")
            strSQL.AppendLine("  *")
            strSQL.AppendLine("From")
            strSQL.AppendLine("  ( Select ")
            ' COURSE_COUNT comes from subquery B and is the office's total number of courses, not
            ' just the matched one. WEATER becomes 0 through NVL when the office has no
            ' maintenance row.
            strSQL.AppendLine("      B.COURSE_COUNT,F.COURSE_ID,F.COURSE_NAME,NVL(H.WEATER, 0) As WEATER,")
            ' Each of the eleven positions is chosen the same way. When WEATER is 2, the value
            ' comes from pattern D, joined on the course's SHINSA_JUN_AME. For any other value,
            ' including NULL, it comes from pattern C, joined on SHINSA_JUN_HARE. For example,
            ' WEATER 1 gives C.POSITION_01.
            strSQL.AppendLine("      DECODE(H.WEATER, 2, D.POSITION_01, C.POSITION_01) AS POSITION_01,")
            strSQL.AppendLine("      DECODE(H.WEATER, 2, D.POSITION_02, C.POSITION_02) AS POSITION_02,")
            strSQL.AppendLine("      DECODE(H.WEATER, 2, D.POSITION_03, C.POSITION_03) AS POSITION_03,")
            strSQL.AppendLine("      DECODE(H.WEATER, 2, D.POSITION_04, C.POSITION_04) AS POSITION_04,")
            strSQL.AppendLine("      DECODE(H.WEATER, 2, D.POSITION_05, C.POSITION_05) AS POSITION_05,")
            strSQL.AppendLine("      DECODE(H.WEATER, 2, D.POSITION_06, C.POSITION_06) AS POSITION_06,")
            strSQL.AppendLine("      DECODE(H.WEATER, 2, D.POSITION_07, C.POSITION_07) AS POSITION_07,")
            strSQL.AppendLine("      DECODE(H.WEATER, 2, D.POSITION_08, C.POSITION_08) AS POSITION_08,")
            strSQL.AppendLine("      DECODE(H.WEATER, 2, D.POSITION_09, C.POSITION_09) AS POSITION_09,")
            strSQL.AppendLine("      DECODE(H.WEATER, 2, D.POSITION_10, C.POSITION_10) AS POSITION_10,")
            strSQL.AppendLine("      DECODE(H.WEATER, 2, D.POSITION_11, C.POSITION_11) AS POSITION_11,")
            strSQL.AppendLine("      F.ORDER_ID,")
            ' IS_WEATER_CHANGE comes from the office's M_JIMUSHO row and is passed through
            ' unchanged.
            strSQL.AppendLine("      G.IS_WEATER_CHANGE")
            strSQL.AppendLine("    From M_SHINSA_COURSE F")
            strSQL.AppendLine("    Left Join")
            strSQL.AppendLine("      ( Select JIMUSHO_CODE,")
            strSQL.AppendLine("          Count(*) as COURSE_COUNT")
            strSQL.AppendLine("        From M_SHINSA_COURSE")
            strSQL.AppendLine("        Group by JIMUSHO_CODE) B")
            strSQL.AppendLine("    On B.JIMUSHO_CODE  = F.JIMUSHO_CODE")
            strSQL.AppendLine("    Left Join M_HOAN_SHINSA_PATTERN C")
            strSQL.AppendLine("    On C.SHINSA_JUN_ID = F.SHINSA_JUN_HARE")
            strSQL.AppendLine("    Left Join M_HOAN_SHINSA_PATTERN D")
            strSQL.AppendLine("    On D.SHINSA_JUN_ID = F.SHINSA_JUN_AME")
            strSQL.AppendLine("    Left Join M_JIMUSHO G")
            strSQL.AppendLine("    On G.JIMUSHO_CODE  = F.JIMUSHO_CODE")
            strSQL.AppendLine("    Left Join T_HOAN_MAINTE H")
            strSQL.AppendLine("    On H.JIMUSHO_CODE  = F.JIMUSHO_CODE")
            strSQL.AppendLine("    Left Join")
            strSQL.AppendLine("      ( Select")
            strSQL.AppendLine("          JIMUSHO_CODE,")
            strSQL.AppendLine("          MAX(HENKO_ID) AS HENKO_ID  From T_HOAN_MAINTE ")
            strSQL.AppendLine("        Group By JIMUSHO_CODE) E")
            ' E matches only on the H row whose HENKO_ID is the office's maximum. Together with
            ' the filter below, the H.HENKO_ID Is Null branch keeps offices that have no
            ' maintenance rows at all.
            strSQL.AppendLine("    On E.JIMUSHO_CODE  = F.JIMUSHO_CODE And H.HENKO_ID = E.HENKO_ID")
            ' Both parameters pass through Utility.AddSQuot and are then concatenated straight
            ' into the SQL text.
            strSQL.AppendLine("    Where F.JIMUSHO_CODE = " + Utility.AddSQuot(strJimushoCode))
            strSQL.AppendLine("    And F.COURSE_ID = " + Utility.AddSQuot(strCourse))
            ' Of the office's maintenance rows only the latest change (E) is kept.
            strSQL.AppendLine("    And (H.HENKO_ID Is Null Or E.HENKO_ID Is Not Null)")

            strSQL.AppendLine("  ) A")
            strSQL.AppendLine("Order by ORDER_ID")
            '審査対象を取得
            dt = typDba.ExecRTbl(strSQL.ToString)

            ' rowData is left untouched when nothing matches, so callers must test the return
            ' value before reading it.
            If (0 < dt.Rows.Count) Then
                '対象があった場合
                rowData = dt.Rows(0)

                '戻り
                log4.Debug(Replace("戻り値={0}", "{0}", "True"))
                Return True
            End If

            'ログ
            log4.Debug(Replace("戻り値={0}", "{0}", "False"))
            Return False

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            'ログ
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>不適合文字列を取得</summary>
    ''' <param name="typDba">OracleConnection</param>
    ''' <param name="strCode">不適合コード</param>
    ''' <returns>不適合文字列</returns>
    ''' <remarks></remarks>
    Friend Function getFutekigoText(ByRef typDba As DBAccess, ByVal strCode As String) As String

        ' Returned as is when no row matches, so an empty string means the code resolved to no
        ' text.
        Dim strText As String = String.Empty
        Dim dt As DataTable = Nothing
        Dim strSQL As New StringBuilder()

        Try
            'ログ
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strCode"), "{1}", strCode))

            'SQL文字列用に引用符をエスケープ
            strCode = Replace(strCode, "'", "''")

            ' The code is cut by position. Characters 1-2 are the level-0 LIST_ID, 3-5 level 1,
            ' 6-8 level 2 and 9-11 level 3, and characters 1-2 and 3-5 double as the NAIYO_GROUP
            ' of levels 2 and 3. For example, 01002003004 gives A 01, B 002, C 003 in group 01,
            ' and D 004 in group 002.
            strSQL.AppendLine("Select Distinct")
            ' The four level texts are joined with '－'. A C or D text that is itself '－' or '→'
            ' becomes empty. A level with no joined row is NULL, which Oracle's || treats as
            ' empty, so a code resolving only two levels yields text like A－B－－.
            strSQL.AppendLine("  A.LIST_TEXT  || '－' || B.LIST_TEXT || '－' ||")
            strSQL.AppendLine("    DECODE(C.LIST_TEXT, '－', '', '→', '', C.LIST_TEXT) || '－' ||")
            strSQL.AppendLine("    DECODE(D.LIST_TEXT, '－', '', '→', '', D.LIST_TEXT)  AS LIST_TEXT")
            strSQL.AppendLine("From M_FUTEKIGO A")
            strSQL.AppendLine("Left Join M_FUTEKIGO B")
            strSQL.AppendLine("On B.PARENT_ID = A.LIST_ID")
            strSQL.AppendLine("  And B.LIST_LEVEL = 1")
            strSQL.AppendLine(String.Format("And B.LIST_ID = Substr('{0}',3,3)", strCode))
            ' The level-1 row must belong to NAIYO_GROUP 0, whereas levels 2 and 3 take their
            ' group from the code itself.
            strSQL.AppendLine("  And B.NAIYO_GROUP = 0")
            strSQL.AppendLine("  And B.TYPE_CODE = A.TYPE_CODE")
            strSQL.AppendLine("Left Join M_FUTEKIGO C")
            strSQL.AppendLine("On C.PARENT_ID = B.LIST_ID")
            strSQL.AppendLine("  And C.LIST_LEVEL = 2")
            strSQL.AppendLine(String.Format("And C.LIST_ID = Substr('{0}',6,3)", strCode))
            strSQL.AppendLine(String.Format("And C.NAIYO_GROUP = Substr('{0}',1,2)", strCode))
            strSQL.AppendLine("  And C.TYPE_CODE = A.TYPE_CODE")
            strSQL.AppendLine("Left Join M_FUTEKIGO D")
            strSQL.AppendLine("On D.PARENT_ID = C.LIST_ID")
            strSQL.AppendLine("  And D.LIST_LEVEL = 3")
            strSQL.AppendLine(String.Format("And D.LIST_ID = Substr('{0}',9,3)", strCode))
            strSQL.AppendLine(String.Format("And D.NAIYO_GROUP = Substr('{0}',3,3)", strCode))
            strSQL.AppendLine("  And D.TYPE_CODE = C.TYPE_CODE")
            strSQL.AppendLine("Where A.PARENT_ID = 0")
            strSQL.AppendLine("  And A.LIST_LEVEL = 0")
            strSQL.AppendLine(String.Format("And A.LIST_ID = Substr('{0}',1,2)", strCode))
            ' TYPE_CODE is chosen by prefix through nested DECODE: 01 gives 22, 90101 to 90105
            ' give 28 to 32, 90106 gives 27, and anything else gives 99. The same TYPE_CODE is
            ' required of B and C, and D must match C, so every level stays within one type.
            strSQL.AppendLine("  And A.TYPE_CODE =")
            strSQL.AppendLine(String.Format("    Decode(Substr('{0}', 1, 2), '01', 22,", strCode))
            strSQL.AppendLine(String.Format("    Decode(Substr('{0}', 1, 5), '90101', 28,", strCode))
            strSQL.AppendLine(String.Format("    Decode(Substr('{0}', 1, 5), '90102', 29,", strCode))
            strSQL.AppendLine(String.Format("    Decode(Substr('{0}', 1, 5), '90103', 30,", strCode))
            strSQL.AppendLine(String.Format("    Decode(Substr('{0}', 1, 5), '90104', 31,", strCode))
            strSQL.AppendLine(String.Format("    Decode(Substr('{0}', 1, 5), '90105', 32,", strCode))
            strSQL.AppendLine(String.Format("    Decode(Substr('{0}', 1, 5), '90106', 27,", strCode))
            ' This closes the seven nested DECODE calls, with 99 as their shared default.
            strSQL.AppendLine("99)))))))")

            '不適合を取得
            dt = typDba.ExecRTbl(strSQL.ToString)

            ' Only the first returned row's text is used.
            If (0 < dt.Rows.Count) Then
                '不適合文字列 
                strText = dt.Rows(0)("LIST_TEXT").ToString()
            End If
            log4.Debug(Replace("戻り値={0}", "{0}", strText))
            Return strText
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            'ログ
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>コース情報を受検者から取得</summary>
    ''' <param name="typDba">OracleConnection</param>
    ''' <param name="strJimushoCode">事務所コード</param>
    ''' <param name="strCourseID">コースID</param>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Friend Function getCourse(ByRef typDba As DBAccess, _
                              ByVal strJimushoCode As String, _
                              ByVal strCourseID As String) As DataTable
        Dim strSQL As New StringBuilder()
        Dim dtb As DataTable = Nothing

        Try
            'ログ
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJimushoCode"), "{1}", strJimushoCode))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strCourseID"), "{1}", strCourseID))

            ' Returns every matching M_SHINSA_COURSE row ordered by ORDER_ID. The rows include the
            ' SHINSA_JUN_HARE and SHINSA_JUN_AME pattern IDs that getCourseShinsajyunInfo resolves
            ' through M_HOAN_SHINSA_PATTERN.
            strSQL.AppendLine("SELECT")
            strSQL.AppendLine("  JIMUSHO_CODE,")
            strSQL.AppendLine("  COURSE_ID,")
            strSQL.AppendLine("  COURSE_NAME,")
            strSQL.AppendLine("  SHINSA_JUN_HARE,")
            strSQL.AppendLine("  SHINSA_JUN_AME,")
            strSQL.AppendLine("  ORDER_ID")
            strSQL.AppendLine("FROM")
            strSQL.AppendLine("  M_SHINSA_COURSE")
            strSQL.AppendLine("WHERE")
            ' As in getCourseShinsajyunInfo, the values go through Utility.AddSQuot before being
            ' concatenated.
            strSQL.AppendLine("  JIMUSHO_CODE = " + Utility.AddSQuot(strJimushoCode))
            strSQL.AppendLine("  AND COURSE_ID = " + Utility.AddSQuot(strCourseID))
            strSQL.AppendLine("Order by  ORDER_ID")

            '対象を取得
            dtb = typDba.ExecRTbl(strSQL.ToString)

            '戻り
            Return dtb

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            'ログ
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>審査現場状況ボタンの表示用に審査結果を変換</summary>
    ''' <param name="strResult">変換前の審査結果</param>
    ''' <param name="intMode">表示モード</param>
    ''' <returns>string</returns>
    Friend Function checkShinsaMarker(ByVal strResult As String, ByVal intMode As Integer) As String
        ' This default is returned unchanged for non-numeric input, whatever the mode.
        Dim strMarker As String = "－"

        Try
            'ログ
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strResult"), "{1}", strResult))
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "intMode"), "{1}", intMode.ToString))

            If Not IsNumeric(strResult) Then
                Return strMarker
            End If

            ' The tens digit selects the base marker: 10-19 give ○, 20-29 give ×, 40-49 give 未,
            ' and 30-39 or any other tens digit give －. For example, 21 / 10 = 2.1, Int gives 2,
            ' and the marker is ×.
            Select Case Int(CType(strResult, Integer) / 10)
                Case 1
                    strMarker = "○"
                Case 2
                    strMarker = "×"
                Case 3
                    strMarker = "－"
                Case 4
                    strMarker = "未"
                Case Else
                    strMarker = "－"
            End Select

            'モード別の表示変更
            Select Case intMode
                Case 1
                    '平生の文字定形処理

                    '訂正による平生モード
                    If (CType(strResult, Integer) Mod 10) <> 0 Then
                        strMarker = strMarker & "訂"
                    End If
                Case 2
                    '製作の文字定形処理

                    Select Case Int(CType(strResult, Integer) Mod 10)
                        Case 1
                            strMarker = "○" & "→" & strMarker
                        Case 2
                            strMarker = "×" & "→" & strMarker
                        Case 3
                            strMarker = "－" & "→" & strMarker
                        Case 4
                            strMarker = "未" & "→" & strMarker
                    End Select
            End Select

            'ログ
            log4.Debug(Replace("戻り値={0}", "{0}", strMarker))
            Return strMarker
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            'ログ
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>審査現場状況ボタンの表示している審査結果を数値化に変換</summary>
    ''' <param name="strShinsaMark">判定マーク</param>
    ''' <returns>int判定マーカー</returns>
    ''' <remarks></remarks>
    Friend Function getShinsaMarkerToVal(ByVal strShinsaMark As String) As Integer

        ' Marker lengths other than 1 to 3, including an empty string, match no branch and reach
        ' the end without a Return. The function then yields Integer's default, 0.
        Dim intRet As Integer = 0
        Dim intMarker As Integer = 0
        Dim intMarkerTenmetu As Integer = 0
        Try
            'ログ
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strShinsaMark"), "{1}", strShinsaMark))

            '1文字の場合
            If 1 = strShinsaMark.Length Then
                ' A single marker maps back to its tens value, and unknown characters count as －.
                ' For example, ○ gives 10 and 未 gives 40.
                Select Case strShinsaMark
                    Case "○"
                        intRet = 10
                    Case "×"
                        intRet = 20
                    Case "－"
                        intRet = 30
                    Case "未"
                        intRet = 40
                    Case Else
                        intRet = 30
                End Select

                'ログ
                log4.Debug(Replace("戻り値={0}", "{0}", intRet.ToString))
                Return intRet
            End If

            '2文字の場合
            If 2 = strShinsaMark.Length Then
                ' Two characters are a mode-1 marker such as ×訂. Only the first character counts,
                ' so the correction flag is lost: ×訂 returns 20, not the 21 that produced it.
                Select Case strShinsaMark.Substring(0, 1)
                    Case "○"
                        intRet = 10
                    Case "×"
                        intRet = 20
                    Case "－"
                        intRet = 30
                    Case "未"
                        intRet = 40
                    Case Else
                        intRet = 30
                End Select

                'ログ
                log4.Debug(Replace("戻り値={0}", "{0}", intRet.ToString))
                Return intRet
            End If

            '3文字の場合
            If 3 = strShinsaMark.Length Then

                ' Three characters are a mode-2 marker of the form prefix→base. The prefix becomes
                ' the ones digit and the third character the tens, which reverses
                ' checkShinsaMarker's mode 2. For example, ○→× gives 1 + 20 = 21.
                Select Case strShinsaMark.Substring(0, 1)
                    Case "○"
                        intRet = 1
                    Case "×"
                        intRet = 2
                    Case "－"
                        intRet = 3
                    Case "未"
                        intRet = 4
                    Case Else
                        intRet = 3
                End Select

                '3文字目の値を加算
                Select Case strShinsaMark.Substring(2, 1)
                    Case "○"
                        intRet = intRet + 10
                    Case "×"
                        intRet = intRet + 20
                    Case "－"
                        intRet = intRet + 30
                    Case "未"
                        intRet = intRet + 40
                    Case Else
                        intRet = intRet + 30
                End Select

                'マーカーと点滅マーカーが同じものに
                If intRet Mod 10 = intRet \ 10 Then
                    intRet = intRet \ 10 * 10
                Else
                    'ログ
                    log4.Debug(Replace("戻り値={0}", "{0}", intRet.ToString))
                    Return intRet
                End If


                'ログ
                log4.Debug(Replace("戻り値={0}", "{0}", intRet.ToString))
                Return intRet
            End If

        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            'ログ
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>審査現場状況ボタンの表示している判定を文字列に変換</summary>
    ''' <param name="strJudge">判定内容</param>
    ''' <returns>判定文字列</returns>
    ''' <remarks></remarks>
    Friend Function checkJudgeMarker(ByVal strJudge As String) As String

        ' Stays Nothing for non-numeric input and for any numeric code outside the eight listed,
        ' so callers must allow a null label.
        Dim strRet As String = Nothing
        Try
            'ログ
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strJudge"), "{1}", strJudge))

            If Not IsNumeric(strJudge) Then
                Return strRet
            End If

            ' These are the same eight codes getHanteicolor handles, so one judge value yields
            ' both a label and its colour.
            Select Case CType(strJudge, Integer)
                Case 0
                    strRet = "適合"
                Case 11
                    strRet = "不適合"
                Case 22
                    strRet = "保留"
                Case 33
                    strRet = "計測待"
                Case 99
                    strRet = "審査継続"
                Case 110
                    strRet = "判定待"
                Case 120
                    strRet = "審査中"
                Case 130
                    strRet = "受検中"
            End Select

            'ログ
            log4.Debug(Replace("戻り値={0}", "{0}", strRet))
            Return strRet
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            'ログ
            log4.Info("終了")
        End Try
    End Function

    ''' <summary>審査現場状況ボタンの判定結果から結果の背景色判定</summary>
    ''' <param name="strHantei">判定内容</param>
    ''' <returns>int判定背景色</returns>
    Friend Function getHanteicolor(ByVal strHantei As String) As Integer

        Try
            'ログ
            log4.Info("開始")
            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", "strHantei"), "{1}", strHantei))

            ' Starts as Silver, so a numeric code outside the list also gets the neutral colour,
            ' just as non-numeric input does below.
            Dim intColor As Integer = System.Drawing.Color.Silver.ToArgb

            If Not IsNumeric(strHantei) Then
                Return System.Drawing.Color.Silver.ToArgb
            End If

            ' Reads the fields directly, so the result reflects the XML values applied at
            ' construction. Code 120 takes the 審査中 colour and 130 the 受験中 colour, matching
            ' checkJudgeMarker's labels for the same codes.
            Select Case CType(strHantei, Integer)
                Case 0
                    intColor = m_intButtonTekigo_backcolor
                Case 11
                    intColor = m_intButtonFutekigo_backcolor
                Case 22
                    intColor = m_intButtonHoryu_backcolor
                Case 33
                    intColor = m_intButtonKeisokumachi_backcolor
                Case 99
                    intColor = m_intButtonKeizoku_backcolor
                Case 110
                    intColor = m_intButtonHanteimachi_backcolor
                Case 120
                    intColor = m_intButtonShinsachu_backcolor
                Case 130
                    intColor = m_intButtonJukenchu_backcolor
            End Select

            'ログ
            log4.Debug(Replace("戻り値={0}", "{0}", intColor.ToString))
            Return intColor
        Catch ex As DBException
            log4.Fatal("エクセプション", ex)
            Throw ex
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
            Throw ex
        Finally
            'ログ
            log4.Info("終了")
        End Try
    End Function

End Class
