''' <summary>PassWordsManager, QRcodeManager and TsuchiCodeManager against the seeded masters.</summary>
Public Class PasswordAndCodeTests

    ''' <summary>
    ''' Deletes any existing row first so the test can run repeatedly. It then stores the password
    ''' the way PassWordsManager.Encryption produces it, with single quotes doubled because the text
    ''' goes into an SQL literal. CARD_DATE is fixed at 20260101, which is the date that
    ''' PasswordInit must be given later.
    ''' </summary>
    Private Shared Sub AddStaff(id As String, level As Integer, plain As String)
        Dim enc = New PassWordsManager().Encryption(plain)
        TestDb.Exec("DELETE FROM M_SHOKUIN WHERE SHOKUIN_ID = '" & id & "'",
                    "INSERT INTO M_SHOKUIN (SHOKUIN_ID, SHOKUIN_NAME, JIMUSHO_KENGEN_LEVEL, PASSWORD, CARD_DATE) VALUES ('" &
                    id & "', '検査 " & id & "', " & level & ", '" & enc.Replace("'", "''") & "', '20260101')")
    End Sub

    ''' <summary>
    ''' No database access happens here. The manager only reads M_SHOKUIN when CheckShokuinID or a
    ''' change or initialise call is made.
    ''' </summary>
    Private Shared Function Manager(id As String) As PassWordsManager
        Dim m As New PassWordsManager()
        m.Connection = TestDb.ConnectionString
        m.Shubetsu = CommonConst.Password_Ketsugou.Keisei
        m.ShokuinID = id
        Return m
    End Function

    ''' <summary>Runs job and returns the message of the FormC903 it shows ("" when none).</summary>
    Private Shared Function Shown(job As Func(Of Long), expected As Long) As String
        Dim result As Long
        ' AnswerMessage presses OK on the first visible FormC903, so a job that opens that modal
        ' box still returns. When no box appeared it yields Nothing, which the If below turns into
        ' "".
        Dim text = AnswerMessage(Of FormC903)(Sub() result = job())
        Assert.Equal(expected, result)
        Return If(text, "")
    End Function

    <Fact>
    Public Sub PasswordIsCheckedChangedAndInitialised()
        AddStaff("PW0001", 5, "abcd1234")
        AddStaff("PW0002", 1, "zz99")
        Dim m = Manager("PW0001")
        ' A return of 0 means the id was found, after which ShokuinName and the decrypted stored
        ' Password are filled from the row.
        Assert.Equal(0L, m.CheckShokuinID())
        Assert.Equal("検査 PW0001", m.ShokuinName)
        Assert.Equal("abcd1234", m.Password)
        m.OldPassword = "abcd1234" : m.NewPassword = "new12345" : m.CheckPassword = "new12345"
        ' A successful change rewrites PASSWORD encrypted and sets PASSWORD_FRAG to "2", as the
        ' next three lines check.
        Assert.Equal(0L, m.PasswordChange())
        Dim row = TestDb.Query("SELECT PASSWORD, PASSWORD_FRAG FROM M_SHOKUIN WHERE SHOKUIN_ID = 'PW0001'").Rows(0)
        Assert.Equal("new12345", m.Decryption(row("PASSWORD").ToString()))
        Assert.Equal("2", row("PASSWORD_FRAG").ToString())
        ' A second change to a 14-character password is read back by a fresh manager, so the value
        ' is checked from the table and not from the old instance.
        m.OldPassword = "new12345" : m.NewPassword = "longpassword14" : m.CheckPassword = "longpassword14"
        Assert.Equal(0L, m.PasswordChange())
        Dim again = Manager("PW0001")
        again.CheckShokuinID()
        Assert.Equal("longpassword14", again.Password)

        Dim admin = Manager("PW0002")
        ' PW0002, stored with level 1, initialises with the card date that AddStaff stored.
        ' Afterwards admin.Password holds a 12-character value, and the row asserted here is
        ' PW0002's: its PASSWORD decrypts to that value and its PASSWORD_FRAG is "1".
        Assert.Equal(0L, admin.PasswordInit("PW0001", "20260101"))
        Assert.Equal(12, admin.Password.Length)
        row = TestDb.Query("SELECT PASSWORD, PASSWORD_FRAG FROM M_SHOKUIN WHERE SHOKUIN_ID = 'PW0002'").Rows(0)
        Assert.Equal(admin.Password, admin.Decryption(row("PASSWORD").ToString()))
        Assert.Equal("1", row("PASSWORD_FRAG").ToString())
        ' The same call made through PW0001, stored with level 5, returns -7.
        Assert.Equal(-7L, Manager("PW0001").PasswordInit("PW0002", "20260101"))
        Dim other = Manager("PW0001")
        ' A card date other than the stored 20260101 returns -6 with C721-E005. Empty arguments
        ' return -1 with C721-E003.
        Assert.Equal(-6L, other.PasswordInit("PW0001", "20250101"))
        Assert.Equal(Msg("C721-E005"), other.ErrorMessage)
        Assert.Equal(-1L, other.PasswordInit("", ""))
        Assert.Equal(Msg("C721-E003"), other.ErrorMessage)
    End Sub

    <Fact>
    Public Sub PasswordRulesShowTheirMessages()
        AddStaff("PW0003", 1, "pass0003")
        ' Each failed id check shows a FormC903 and returns -8. An empty id gives E001, a
        ' full-width id gives E003 naming 職員ＩＤ, and an id absent from M_SHOKUIN gives E002.
        Assert.Equal(Msg("C700-E001"), Shown(Function() Manager("").CheckShokuinID(), -8))
        Assert.Equal(Msg("C700-E003", "職員ＩＤ"), Shown(Function() Manager("ＰＷ").CheckShokuinID(), -8))
        Assert.Equal(Msg("C700-E002"), Shown(Function() Manager("PW9999").CheckShokuinID(), -8))
        Dim m = Manager("PW0003")
        m.CheckShokuinID()
        ' Every call goes through the same m, which was loaded at the call above with the stored
        ' password pass0003, so only the three fields set here change between cases.
        Dim change = Function(old As String, nw As String, chk As String) As Long
                         m.OldPassword = old : m.NewPassword = nw : m.CheckPassword = chk
                         Return m.PasswordChange()
                     End Function
        ' The cases are an empty old password (E001) and a wrong old password (E002). Then, after
        ' StringCount is set to "6", a 5-character new password gives E004 with "6" inserted, and
        ' a confirmation that differs gives E006.
        Assert.Equal(Msg("C711-E001"), Shown(Function() change("", "a", "a"), -8))
        Assert.Equal(Msg("C711-E002"), Shown(Function() change("wrong", "abcdef", "abcdef"), -8))
        m.StringCount = "6"
        Assert.Equal(Msg("C711-E004", "6"), Shown(Function() change("pass0003", "abcde", "abcde"), -8))
        Assert.Equal(Msg("C711-E006"), Shown(Function() change("pass0003", "abcdef", "abcdeg"), -8))
        Assert.Equal("ab", m.Decryption(m.Encryption("ab")))
    End Sub

    ''' <summary>
    ''' Builds a notice record from head plus fixed fields and appends a check value: the sum of the
    ''' Asc codes of the whole record, mod 10000. A digitOffset of 1 makes that value wrong by one.
    ''' The finished text is then passed through QRcodeManager.Encryption.
    ''' </summary>
    Private Shared Function NoticeCode(head As String, Optional digitOffset As Integer = 0) As String
        Dim plain = head & ",3,1,2,1,20261215,103000,1,1,2,[SN]ABC123,ABC123,4G63,1,品川,300,あ,1234,123,1,1,12345,0001,1,1"
        Dim digit = (plain.Sum(Function(c) Asc(c)) + digitOffset) Mod 10000
        Return New QRcodeManager().Encryption(plain & "," & digit)
    End Function

    <Fact>
    Public Sub NoticeCodeIsCheckedAndDecoded()
        Dim code = NoticeCode("#HN002")
        ' Encrypting the already encrypted code gives a different string, so Encryption changes
        ' its input.
        Assert.NotEqual(code, New QRcodeManager().Encryption(code))
        Dim m As New TsuchiCodeManager()
        m.Connection = TestDb.ConnectionString
        m.JimushoCode = "001"
        m.Code = code
        ' The check accepts the code and takes CodeKind from its leading field.
        Assert.Equal(0L, m.CheckCodeShikibetsu())
        Assert.Equal("#HN002", m.CodeKind)
        Assert.Equal(0L, m.EditCode())
        Dim r = m.CodeNaiyo.Rows(0)
        ' The eight display columns are joined with "|" so that one assertion covers them all. For
        ' example, [SN]ABC123 comes out as 品ABC123品, and the plate fields share one cell split by
        ' CR LF.
        Assert.Equal("継続検査|第１コース|適合|品ABC123品|同一|品川　300" & vbCrLf & "あ　12-34|12300 km|同一",
                     String.Join("|", {"KENSA_KIND", "COURSE", "HANTEI", "SHADAI_NO", "GENDOKI_DOITSU", "NO_PLATE", "MILEAGE", "SHORUI_DOITSU"}.Select(Function(c) r(c).ToString())))
        ' The date and time fields 20261215 and 103000 become 令和8年12月15日 and 10時30分 on two lines.
        Assert.Equal("令和8年12月15日" & vbCrLf & "10時30分", r("HANTEI_DATETIMTE"))
        ' A wrong check value and an unknown head, #XX002, are each rejected with -1 and
        ' C600-E005.
        For Each bad In {NoticeCode("#HN002", 1), NoticeCode("#XX002")}
            m.Code = bad
            Assert.Equal(-1L, m.CheckCodeShikibetsu())
            Assert.Equal(Msg("C600-E005"), m.ErrorMessage)
        Next
    End Sub

    <Fact>
    Public Sub StampCodesConvertThroughTheMasters()
        Dim qr As New QRcodeManager()
        Dim dba As New DBAccess(TestDb.ConnectionString)
        dba.Open()
        Try
            ' These conversions read the masters through the open dba. [SN] wraps the number in
            ' 品…品, [KU] puts 国 in front, and (KA) becomes a trailing 改 even when no model text
            ' precedes it.
            Assert.Equal("品ABC123品", qr.ChengeShadaiDakoku(dba, "[SN]ABC123"))
            Assert.Equal("国ABC123", qr.ChengeShadaiDakoku(dba, "[KU]ABC123"))
            Assert.Equal("4G63改", qr.ChengeKatashikiDakoku(dba, "4G63(KA)"))
            Assert.Equal("改", qr.ChengeKatashikiDakoku(dba, "(KA)"))
            Dim d1 = "", d2 = "", rest = ""
            ' The two stamp marks and the inner number come back through the ByRef arguments.
            ' ChangeKatashikiKanji below splits [SI] off the same way as 試.
            qr.TyushutsuDakoku(dba, "品ABC123品", d1, d2, rest)
            Assert.Equal("品/品/ABC123", d1 & "/" & d2 & "/" & rest)
            Dim num = "", kanji = ""
            qr.ChangeKatashikiKanji(dba, "4G63[SI]", num, kanji)
            Assert.Equal("4G63/試", num & "/" & kanji)
        Finally
            ' Closes the connection even when an assertion above fails.
            dba.Close()
        End Try
        ' A quoted field keeps its comma and its quotes, so the line yields three columns rather
        ' than four.
        Dim dt = qr.SplitCSVtoDt("""a,b"",c,3")
        Assert.Equal("""a,b""|c|3", String.Join("|", dt.Rows(0).ItemArray.Select(Function(v) v.ToString())))
    End Sub
End Class
