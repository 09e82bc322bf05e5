<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShokenScan
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            log4.Info("開始")
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
            log4.Info("終了")
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblErrMsg = New System.Windows.Forms.Label()
        Me.btnCancelOk = New ShadowButton()
        Me.pnlRiyu = New System.Windows.Forms.Panel()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.chkRiyu_99 = New ShadowCheckBox()
        Me.chkRiyu_10 = New ShadowCheckBox()
        Me.chkRiyu_9 = New ShadowCheckBox()
        Me.chkRiyu_8 = New ShadowCheckBox()
        Me.chkRiyu_7 = New ShadowCheckBox()
        Me.chkRiyu_6 = New ShadowCheckBox()
        Me.chkRiyu_5 = New ShadowCheckBox()
        Me.chkRiyu_4 = New ShadowCheckBox()
        Me.chkRiyu_3 = New ShadowCheckBox()
        Me.chkRiyu_2 = New ShadowCheckBox()
        Me.chkRiyu_1 = New ShadowCheckBox()
        Me.txtRiyu = New System.Windows.Forms.TextBox()
        Me.lblMsg_99 = New System.Windows.Forms.Label()
        Me.lblRyu = New System.Windows.Forms.Label()
        Me.btnBack = New ShadowButton()
        Me.pnlRiyu.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblErrMsg
        '
        Me.lblErrMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblErrMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblErrMsg.ForeColor = System.Drawing.Color.Red
        Me.lblErrMsg.Location = New System.Drawing.Point(18, 306)
        Me.lblErrMsg.Name = "lblErrMsg"
        Me.lblErrMsg.Size = New System.Drawing.Size(328, 31)
        Me.lblErrMsg.TabIndex = 8
        Me.lblErrMsg.Text = "権限が不足しています。"
        Me.lblErrMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancelOk
        '
        Me.btnCancelOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelOk.BackColor = System.Drawing.Color.Silver
        Me.btnCancelOk.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancelOk.Location = New System.Drawing.Point(642, 302)
        Me.btnCancelOk.Name = "btnCancelOk"
        Me.btnCancelOk.Size = New System.Drawing.Size(130, 42)
        Me.btnCancelOk.TabIndex = 7
        Me.btnCancelOk.Text = "訂正中止"
        Me.btnCancelOk.UseVisualStyleBackColor = False
        '
        'pnlRiyu
        '
        Me.pnlRiyu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRiyu.Controls.Add(Me.lblHelp)
        Me.pnlRiyu.Controls.Add(Me.chkRiyu_99)
        Me.pnlRiyu.Controls.Add(Me.chkRiyu_10)
        Me.pnlRiyu.Controls.Add(Me.chkRiyu_9)
        Me.pnlRiyu.Controls.Add(Me.chkRiyu_8)
        Me.pnlRiyu.Controls.Add(Me.chkRiyu_7)
        Me.pnlRiyu.Controls.Add(Me.chkRiyu_6)
        Me.pnlRiyu.Controls.Add(Me.chkRiyu_5)
        Me.pnlRiyu.Controls.Add(Me.chkRiyu_4)
        Me.pnlRiyu.Controls.Add(Me.chkRiyu_3)
        Me.pnlRiyu.Controls.Add(Me.chkRiyu_2)
        Me.pnlRiyu.Controls.Add(Me.chkRiyu_1)
        Me.pnlRiyu.Controls.Add(Me.txtRiyu)
        Me.pnlRiyu.Controls.Add(Me.lblMsg_99)
        Me.pnlRiyu.Controls.Add(Me.lblRyu)
        Me.pnlRiyu.Location = New System.Drawing.Point(12, 12)
        Me.pnlRiyu.Name = "pnlRiyu"
        Me.pnlRiyu.Size = New System.Drawing.Size(785, 277)
        Me.pnlRiyu.TabIndex = 202
        '
        'lblHelp
        '
        Me.lblHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHelp.Location = New System.Drawing.Point(329, 6)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(455, 20)
        Me.lblHelp.TabIndex = 217
        Me.lblHelp.Text = "(複数選択もできます。もう一度押すと取り消しできます。)"
        '
        'chkRiyu_99
        '
        Me.chkRiyu_99.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu_99.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu_99.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu_99.Location = New System.Drawing.Point(19, 205)
        Me.chkRiyu_99.Name = "chkRiyu_99"
        Me.chkRiyu_99.Size = New System.Drawing.Size(373, 29)
        Me.chkRiyu_99.TabIndex = 216
        Me.chkRiyu_99.Text = "自由入力（全角１０文字）"
        Me.chkRiyu_99.UseVisualStyleBackColor = False
        '
        'chkRiyu_10
        '
        Me.chkRiyu_10.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu_10.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu_10.Location = New System.Drawing.Point(400, 167)
        Me.chkRiyu_10.Name = "chkRiyu_10"
        Me.chkRiyu_10.Size = New System.Drawing.Size(373, 29)
        Me.chkRiyu_10.TabIndex = 215
        Me.chkRiyu_10.Text = "１２３４５６７８９０１２３４５６７８９０"
        Me.chkRiyu_10.UseVisualStyleBackColor = False
        '
        'chkRiyu_9
        '
        Me.chkRiyu_9.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu_9.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu_9.Location = New System.Drawing.Point(400, 133)
        Me.chkRiyu_9.Name = "chkRiyu_9"
        Me.chkRiyu_9.Size = New System.Drawing.Size(373, 29)
        Me.chkRiyu_9.TabIndex = 214
        Me.chkRiyu_9.UseVisualStyleBackColor = False
        '
        'chkRiyu_8
        '
        Me.chkRiyu_8.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu_8.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu_8.Location = New System.Drawing.Point(400, 99)
        Me.chkRiyu_8.Name = "chkRiyu_8"
        Me.chkRiyu_8.Size = New System.Drawing.Size(373, 29)
        Me.chkRiyu_8.TabIndex = 208
        Me.chkRiyu_8.UseVisualStyleBackColor = False
        '
        'chkRiyu_7
        '
        Me.chkRiyu_7.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu_7.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu_7.Location = New System.Drawing.Point(400, 65)
        Me.chkRiyu_7.Name = "chkRiyu_7"
        Me.chkRiyu_7.Size = New System.Drawing.Size(373, 29)
        Me.chkRiyu_7.TabIndex = 213
        Me.chkRiyu_7.Text = "職権打刻"
        Me.chkRiyu_7.UseVisualStyleBackColor = False
        '
        'chkRiyu_6
        '
        Me.chkRiyu_6.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu_6.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu_6.Location = New System.Drawing.Point(400, 31)
        Me.chkRiyu_6.Name = "chkRiyu_6"
        Me.chkRiyu_6.Size = New System.Drawing.Size(373, 29)
        Me.chkRiyu_6.TabIndex = 212
        Me.chkRiyu_6.Text = "機器手動判定"
        Me.chkRiyu_6.UseVisualStyleBackColor = False
        '
        'chkRiyu_5
        '
        Me.chkRiyu_5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu_5.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu_5.Location = New System.Drawing.Point(19, 167)
        Me.chkRiyu_5.Name = "chkRiyu_5"
        Me.chkRiyu_5.Size = New System.Drawing.Size(373, 29)
        Me.chkRiyu_5.TabIndex = 211
        Me.chkRiyu_5.Text = "サイドスリップ特例"
        Me.chkRiyu_5.UseVisualStyleBackColor = False
        '
        'chkRiyu_4
        '
        Me.chkRiyu_4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu_4.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu_4.Location = New System.Drawing.Point(19, 133)
        Me.chkRiyu_4.Name = "chkRiyu_4"
        Me.chkRiyu_4.Size = New System.Drawing.Size(373, 29)
        Me.chkRiyu_4.TabIndex = 210
        Me.chkRiyu_4.Text = "不適合箇所追加"
        Me.chkRiyu_4.UseVisualStyleBackColor = False
        '
        'chkRiyu_3
        '
        Me.chkRiyu_3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu_3.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu_3.Location = New System.Drawing.Point(19, 99)
        Me.chkRiyu_3.Name = "chkRiyu_3"
        Me.chkRiyu_3.Size = New System.Drawing.Size(373, 29)
        Me.chkRiyu_3.TabIndex = 209
        Me.chkRiyu_3.Text = "ブレーキロック判定"
        Me.chkRiyu_3.UseVisualStyleBackColor = False
        '
        'chkRiyu_2
        '
        Me.chkRiyu_2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu_2.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu_2.Location = New System.Drawing.Point(19, 65)
        Me.chkRiyu_2.Name = "chkRiyu_2"
        Me.chkRiyu_2.Size = New System.Drawing.Size(373, 29)
        Me.chkRiyu_2.TabIndex = 208
        Me.chkRiyu_2.Text = "目視判定"
        Me.chkRiyu_2.UseVisualStyleBackColor = False
        '
        'chkRiyu_1
        '
        Me.chkRiyu_1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu_1.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu_1.Location = New System.Drawing.Point(19, 31)
        Me.chkRiyu_1.Name = "chkRiyu_1"
        Me.chkRiyu_1.Size = New System.Drawing.Size(373, 29)
        Me.chkRiyu_1.TabIndex = 207
        Me.chkRiyu_1.Text = "誤入力"
        Me.chkRiyu_1.UseVisualStyleBackColor = False
        '
        'txtRiyu
        '
        Me.txtRiyu.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.txtRiyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRiyu.Location = New System.Drawing.Point(400, 208)
        Me.txtRiyu.MaxLength = 10
        Me.txtRiyu.Name = "txtRiyu"
        Me.txtRiyu.Size = New System.Drawing.Size(374, 23)
        Me.txtRiyu.TabIndex = 206
        '
        'lblMsg_99
        '
        Me.lblMsg_99.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMsg_99.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsg_99.Location = New System.Drawing.Point(3, 250)
        Me.lblMsg_99.Name = "lblMsg_99"
        Me.lblMsg_99.Size = New System.Drawing.Size(779, 25)
        Me.lblMsg_99.TabIndex = 11
        Me.lblMsg_99.Text = "総合判定証をかざしてください。"
        Me.lblMsg_99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRyu
        '
        Me.lblRyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRyu.Location = New System.Drawing.Point(3, 3)
        Me.lblRyu.Name = "lblRyu"
        Me.lblRyu.Size = New System.Drawing.Size(371, 19)
        Me.lblRyu.TabIndex = 203
        Me.lblRyu.Text = "訂正理由を選んで押してください。"
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Silver
        Me.btnBack.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBack.Location = New System.Drawing.Point(34, 302)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(130, 42)
        Me.btnBack.TabIndex = 203
        Me.btnBack.Text = "戻る"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'frmShokenScan
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(809, 356)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.pnlRiyu)
        Me.Controls.Add(Me.lblErrMsg)
        Me.Controls.Add(Me.btnCancelOk)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmShokenScan"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " 350：職権訂正確認"
        Me.TopMost = True
        Me.pnlRiyu.ResumeLayout(False)
        Me.pnlRiyu.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblErrMsg As System.Windows.Forms.Label
    Friend WithEvents btnCancelOk As ShadowButton
    Friend WithEvents pnlRiyu As System.Windows.Forms.Panel
    Friend WithEvents lblMsg_99 As System.Windows.Forms.Label
    Friend WithEvents lblRyu As System.Windows.Forms.Label
    Friend WithEvents txtRiyu As System.Windows.Forms.TextBox
    Friend WithEvents chkRiyu_10 As ShadowCheckBox
    Friend WithEvents chkRiyu_9 As ShadowCheckBox
    Friend WithEvents chkRiyu_8 As ShadowCheckBox
    Friend WithEvents chkRiyu_7 As ShadowCheckBox
    Friend WithEvents chkRiyu_6 As ShadowCheckBox
    Friend WithEvents chkRiyu_5 As ShadowCheckBox
    Friend WithEvents chkRiyu_4 As ShadowCheckBox
    Friend WithEvents chkRiyu_3 As ShadowCheckBox
    Friend WithEvents chkRiyu_2 As ShadowCheckBox
    Friend WithEvents chkRiyu_1 As ShadowCheckBox
    Friend WithEvents chkRiyu_99 As ShadowCheckBox
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents btnBack As ShadowButton
End Class
