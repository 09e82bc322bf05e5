' Dialog that builds an engine type string from segments joined by "-" and hands it back through
' TargetKatashiki. The caller sets TargetKatashiki, the load handler shows it in the view box, and
' each Add click appends one segment made of the selected stamp, the typed data and the closing
' label. OK copies the view text back and returns DialogResult.OK. GetOutputLengthGenkata caps the
' built string at 24 on Add, and CheckGenkataFormat checks that every segment has one of the two
' shapes Add produces.
Imports navi_app.common

Public Class ER160

    ''' <summary>
    ''' 対象型式
    ''' </summary>
    Public TargetKatashiki As String = String.Empty

    ''' <summary>
    ''' Master rows for the stamp combo, bound with Value1 as the shown text and Cd as the value.
    ''' </summary>
    Private m_objDakoku As InitPreEntryMasterDs.InitPreEntryMasterDataTable

    Private Sub EC600_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            clsLog.logger.Info(Me.Name & "画面開始")

            '   このフォームのタイトルを設定
            Me.Text = "ER160：原動機型式職権打刻コード入力 " + Application.ProductVersion

            lblDisplayTitle.Text = "職権打刻コード入力"

            '職権打刻マスタを取得
            Me.m_objDakoku = InitPreEntryMaster.GetMasterTable(InitPreEntryMasterKbn.ShokkenDakoku)
            cmbDakoku.DisplayMember = Me.m_objDakoku.Value1Column.ColumnName
            cmbDakoku.ValueMember = Me.m_objDakoku.CdColumn.ColumnName
            ' Binding a data source selects the first row, so the text is cleared below to start
            ' with no stamp chosen.
            cmbDakoku.DataSource = Me.m_objDakoku

            '対象型式の設定
            txtDakokuTaisyouData.Text = String.Empty
            txtDakokuTaisyouView.Text = Me.TargetKatashiki

            cmbDakoku.Text = String.Empty

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
            ' A failure while loading closes the dialog instead of leaving a half-initialised form
            ' open.
            Me.Close()
        End Try
    End Sub

    '______________________________________________________________________
    '
    '   機能：フォーム終了時の処理
    '
    '   戻値：なし
    '
    '______________________________________________________________________
    Private Sub ER160_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            clsLog.logger.Info(Me.Name & "画面終了")
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
            Me.Close()
        End Try
    End Sub

    '______________________________________________________________________
    '
    '   機能：戻るボタン押下時の処理
    '
    '   戻値：なし
    '
    '______________________________________________________________________
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            '閉じる
            Me.Close()

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    '______________________________________________________________________
    '
    '   機能：確定ボタン押下時の処理
    '
    '   戻値：なし
    '
    '______________________________________________________________________
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            '対象型式の設定
            TargetKatashiki = Me.txtDakokuTaisyouView.Text
            'OKでクローズ
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' The caller reads TargetKatashiki only after checking for this OK result.
            Me.Close()

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    '______________________________________________________________________
    '
    '   機能：打刻ボックスの選択時処理
    '
    '   戻値：なし
    '
    '______________________________________________________________________
    Private Sub cmbDakoku_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDakoku.SelectedIndexChanged
        Try
            ' The label closes the segment with the same character as the stamp, so "X" plus "12"
            ' becomes "X12X"; "国" and no selection leave the segment open.
            Select Case cmbDakoku.Text
                Case String.Empty, "国"
                    lblDakoku2.Text = String.Empty
                Case Else
                    lblDakoku2.Text = cmbDakoku.Text
            End Select

            '打刻項目が選択されればバリデーションを行う
            If cmbDakoku.Text <> String.Empty Then
                Dim strDakokuTaisyouData As String = txtDakokuTaisyouData.Text
                If strDakokuTaisyouData <> String.Empty Then
                    If Utility.isNumChar(strDakokuTaisyouData) = False Then
                        '打刻番号エラーメッセージ
                        MessageManager.DispMessage("W116D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)

                        'エラーの場合はフォーカス設定
                        txtDakokuTaisyouData.Focus()
                    End If
                End If
            End If

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With a stamp chosen the data must be digits or empty; with none it is plain type text and
    ''' must be half-width alphanumeric.
    ''' </summary>
    Private Sub txtDakokuTaisyouData_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDakokuTaisyouData.Validating

        Try
            Dim strDakokuTaisyouData As String = txtDakokuTaisyouData.Text

            '打刻項目が選択されていればバリデーションを行う
            If cmbDakoku.Text <> String.Empty Then
                If strDakokuTaisyouData <> String.Empty Then
                    If Utility.isNumChar(strDakokuTaisyouData) = False Then
                        '打刻番号エラーメッセージ
                        MessageManager.DispMessage("W116D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                        ' Cancelling keeps focus in the box until the input is corrected or
                        ' changed.
                        e.Cancel = True
                        Return
                    End If
                End If
            Else
                ' Dots are removed first so a value such as "1.5" is checked as "15".
                If Utility.IsHankakuEiSu(strDakokuTaisyouData.Replace(".", ""), True) = False Then
                    '原動機の型式エラーメッセージ
                    Dim msg(0) As String
                    msg(0) = "原動機の型式"
                    MessageManager.DispMessage("W104D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1, msg)
                    e.Cancel = True
                    Return
                End If
            End If

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            '未入力なら何もしない
            If String.Concat(cmbDakoku.Text, txtDakokuTaisyouData.Text, lblDakoku2.Text) = String.Empty Then
                Exit Sub
            Else
                Dim strTarget As String = txtDakokuTaisyouView.Text
                If strTarget <> String.Empty Then
                    ' The separator goes only between segments, so the first segment gets no
                    ' leading "-".
                    strTarget &= "-"
                End If
                strTarget &= cmbDakoku.Text & txtDakokuTaisyouData.Text & lblDakoku2.Text

                ' Example: "AB1" plus "国12" gives "AB1-国12", 7 characters, plus 4 for the one
                ' full-width-led segment, so 11, which is within the limit.
                If GetOutputLengthGenkata(strTarget) > 24 Then
                    MessageManager.DispMessage("W117D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If

                ' A "国" segment has no closing label, so without digits it would be just "国", a
                ' shape CheckGenkataFormat rejects.
                If cmbDakoku.Text = "国" AndAlso txtDakokuTaisyouData.Text = String.Empty Then
                    MessageManager.DispMessage("W118D", MessageBoxButtons.OK, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If

                ' The view is updated only after both checks pass; a rejected segment leaves it
                ' untouched.
                txtDakokuTaisyouView.Text = strTarget
                '入力欄を初期化
                Me.txtDakokuTaisyouData.Text = String.Empty
                Me.cmbDakoku.Text = String.Empty
            End If

        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This clears every accumulated segment, not only the last one.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Try
            txtDakokuTaisyouView.Text = String.Empty
        Catch ex As Exception
            clsCommon.DispSystemErrorMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Measures a type string by counting 4 extra for each "-"-separated segment whose first
    ''' character is full-width; an empty string measures 0.
    ''' </summary>
    Public Shared Function GetOutputLengthGenkata(ByVal strGenkata As String) As Integer
        Try
            If strGenkata = String.Empty Then
                Return 0
            End If

            Dim strSplit() As String = Split(strGenkata, "-")

            Dim intZenkaku As Integer = 0
            For i As Integer = 0 To strSplit.Length - 1
                If Utility.IsZenkaku(strSplit(i).Substring(0, 1)) Then
                    intZenkaku += 1
                End If
            Next i

            Return strGenkata.Length + (intZenkaku * 4)

        Catch ex As Exception
            ' Rethrown as is so the caller's handler reports it.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Accepts an empty string. Otherwise each segment is either half-width text or a
    ''' full-width-stamped number. Returns False on the first segment that fails.
    ''' </summary>
    Public Shared Function CheckGenkataFormat(ByVal strChk As String) As Boolean
        Try
            If strChk = String.Empty Then
                Return True
            End If

            Dim strSplit() As String = Split(strChk, "-")
            For i As Integer = 0 To strSplit.Length - 1
                ' An empty segment comes from a leading, trailing or doubled "-".
                If strSplit(i) = String.Empty Then
                    Return False
                End If

                Dim strTarget As String = strSplit(i)

                Dim strFirst As String = strSplit(i).Substring(0, 1)
                If Utility.IsZenkaku(strFirst) Then
                    If strFirst = "国" Then
                        ' For "国" only the leading mark is removed and the rest must be non-empty
                        ' digits, e.g. "国12" leaves "12".
                        strTarget = strTarget.Substring(1)
                        If strTarget.Length = 0 Then
                            Return False
                        End If
                    Else
                        ' Any other full-width first character must be a stamp value in the
                        ' master.
                        If String.IsNullOrEmpty(InitPreEntryMaster.GetCdByValue1(InitPreEntryMasterKbn.ShokkenDakoku, strFirst)) Then
                            Return False
                        End If
                        ' The segment must also end with the same stamp, e.g. "X12X"; removing
                        ' both ends leaves "12", and "XX" leaves an empty middle, which is
                        ' accepted.
                        If strTarget.Length < 2 OrElse strTarget.Substring(strTarget.Length - 1) <> strFirst Then
                            Return False
                        End If
                        strTarget = strTarget.Substring(1, strTarget.Length - 2)
                    End If
                    ' The empty branch passes; only a middle that is not digits fails.
                    If strTarget = String.Empty OrElse Utility.isNumChar(strTarget) Then

                    Else
                        Return False
                    End If
                ElseIf Utility.IsHankakuEiSu(strTarget.Replace(".", ""), True) Then

                Else
                    Return False
                End If
            Next i

            Return True

        Catch ex As Exception
            ' Rethrown as is so the caller's handler reports it.
            Throw
        End Try
    End Function

End Class
