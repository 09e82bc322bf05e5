' A modal dialog for choosing reasons: up to ten checkboxes are captioned from the M_CODE rows of
' group K027, and a further checkbox enables a free-text reason. The constructor takes the
' caller's list, clears it and keeps it as lstWork, so the chosen reasons reach the caller through
' that same list. Every checkbox change and every text edit calls setConfirmEnabled to decide
' whether Confirm can be pressed. Confirm appends the chosen reasons and sets OK, while Back sets
' Cancel. Either handler then closes and disposes the form.
Imports log4net

Friend Class frmShokenScan

#Region "メンバー変数"


    ''' <summary>ログ出力</summary>
    Private ReadOnly log4 As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private _DialogResult_1 As String = Nothing

    Const GROUP_50 As String = "K027"

    ''' <summary>
    ''' Number of chkRiyu_ checkboxes on pnlRiyu; any code rows beyond this are ignored.
    ''' </summary>
    Const BUTTON_COUNT As Integer = 10

    ''' <summary>
    ''' 選択されたボタンの数
    ''' </summary>
    Dim intButtonCount As Integer
    ''' <summary>
    ''' 選択された理由を格納する
    ''' </summary>
    Dim lstWork As List(Of String)

#End Region

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="strTitle">フォームタイトル</param>
    Friend Sub New(ByVal strTitle As String, _
                   ByRef lstMessage As List(Of String), _
                   ByRef objDbc As DBAccess)

        Call Me.InitializeComponent()

        Try

            log4.Info("開始")

            log4.Debug(Replace(Replace("パラメータ {0}={1}", "{0}", NameOf(strTitle)), "{1}", strTitle))
            ' lstWork refers to the caller's list, so Clear here also empties the caller's list
            ' before any reasons are added.
            lstWork = lstMessage
            lstWork.Clear()

            Me.Text = strTitle

            ' All ten boxes are blanked and disabled first, so slots with no matching code row
            ' stay unusable.
            For i As Integer = 1 To BUTTON_COUNT
                ' Buttons are looked up by the name "chkRiyu_" plus a number, so renaming one
                ' makes this fail. The Catch below then logs it and passes it on to the caller.
                DirectCast(pnlRiyu.Controls("chkRiyu_" & i), CheckBox).Text = ""
                DirectCast(pnlRiyu.Controls("chkRiyu_" & i), CheckBox).Enabled = False
            Next
            txtRiyu.Enabled = False
            txtRiyu.Text = ""
            lblMsg_99.Visible = False
            lblErrMsg.Visible = False

            btnBack.Visible = False

            Dim w_GroupId As String = Nothing

            '訂正/追加
            w_GroupId = GROUP_50

            btnCancelOk.Text = "確定"
            btnCancelOk.BackColor = Color.LightCoral
            btnCancelOk.Enabled = False

            If w_GroupId IsNot Nothing Then

                Dim strSQL As New System.Text.StringBuilder
                Dim dt As New DataTable

                strSQL.AppendLine("Select DISTINCT")
                strSQL.AppendLine("LIST_TEXT,")
                strSQL.AppendLine("SEQ_ID")
                strSQL.AppendLine("From M_CODE")
                strSQL.AppendLine("Where")
                strSQL.AppendLine("GROUP_ID = '" & w_GroupId & "'")
                strSQL.AppendLine("Order By SEQ_ID")

                dt = objDbc.ExecRTbl(strSQL.ToString)

                ' With 13 rows this gives 10 buttons; with 4 rows it gives 4, and boxes 5 to 10
                ' stay blank. Later loops only read this many boxes.
                intButtonCount = IIf(BUTTON_COUNT >= dt.Rows.Count, dt.Rows.Count, BUTTON_COUNT)
                For i As Integer = 1 To intButtonCount
                    ' Rows come back ordered by SEQ_ID, so row i-1 captions chkRiyu_i.
                    DirectCast(pnlRiyu.Controls("chkRiyu_" & i), CheckBox).Text = dt.Rows(i - 1)("LIST_TEXT").ToString().Trim()
                    DirectCast(pnlRiyu.Controls("chkRiyu_" & i), CheckBox).Enabled = True
                Next
            End If

            log4.Info("終了")

        Catch ex As Exception

            log4.Fatal("エクセプション", ex)
            ' After logging, the exception is rethrown, so the caller sees that the form could not
            ' be built.
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Confirm starts disabled until a reason is chosen.
    ''' </summary>
    Private Sub frmBarcodeScan_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        log4.Info("開始")

        '確定ボタンにフォーカスする
        btnCancelOk.Focus()

        log4.Info("終了")

    End Sub

    Private Sub btnCancelOk_Click(sender As Object, e As EventArgs) Handles btnCancelOk.Click

        Try

            log4.Info("開始")
            log4.Info("ボタン押下")

            Dim w_cb As CheckBox


            For i As Integer = 1 To intButtonCount
                w_cb = CType(pnlRiyu.Controls("chkRiyu_" & i), CheckBox)
                If w_cb.Checked Then
                    ' Captions are added in box order, before any free text.
                    lstWork.Add(w_cb.Text)
                End If
            Next
            If chkRiyu_99.Checked Then
                ' The free text is added last, untrimmed.
                lstWork.Add(txtRiyu.Text)
            End If
            DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

            log4.Fatal("エクセプション", ex)

        Finally

            ' Because this runs in Finally, the form also closes when reading the boxes fails; in
            ' that case DialogResult has not been set to OK.
            Me.Close()
            Me.Dispose()

            log4.Info("終了")
        End Try

    End Sub

    Private Sub CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles _
        chkRiyu_99.CheckedChanged, _
        chkRiyu_1.CheckedChanged, _
        chkRiyu_2.CheckedChanged, _
        chkRiyu_3.CheckedChanged, _
        chkRiyu_4.CheckedChanged, _
        chkRiyu_5.CheckedChanged, _
        chkRiyu_6.CheckedChanged, _
        chkRiyu_7.CheckedChanged, _
        chkRiyu_8.CheckedChanged, _
        chkRiyu_9.CheckedChanged, _
        chkRiyu_10.CheckedChanged

        log4.Info("開始")

        Call setConfirmEnabled()

        lblMsg_99.Visible = False
        If chkRiyu_99.Checked Then
            txtRiyu.Enabled = True
            ' Focus moves to the text box so the user can type the reason straight away.
            txtRiyu.Focus()
        Else
            txtRiyu.Enabled = False
        End If

        log4.Info("終了")

    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Try
            log4.Info("開始")
            log4.Info("ボタン押下")
            ' The constructor hides this button, so this path runs only once the button is made
            ' visible.
            DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            log4.Fatal("エクセプション", ex)
        End Try
        Me.Close()
        Me.Dispose()
        log4.Info("終了")
    End Sub

    Private Sub txtRiyu_TextChanged(sender As Object, e As EventArgs) Handles txtRiyu.TextChanged

        log4.Info("開始")

        Call setConfirmEnabled()

        log4.Info("終了")

    End Sub

    Private Sub setConfirmEnabled()

        Dim chkFlg As Boolean = False

        For i As Integer = 1 To intButtonCount
            If DirectCast(pnlRiyu.Controls("chkRiyu_" & i), CheckBox).Checked Then
                chkFlg = True
                Exit For
            End If
        Next

        ' If only chkRiyu_99 is checked and the text is empty, Confirm stays disabled. Typing one
        ' character raises TextChanged, this check runs again, and Confirm becomes enabled. Any
        ' checked listed box enables it regardless of the text.
        If (chkRiyu_99.Checked And 0 < txtRiyu.Text.Length) Or chkFlg Then
            btnCancelOk.Enabled = True
        Else
            btnCancelOk.Enabled = False
        End If

    End Sub

End Class
