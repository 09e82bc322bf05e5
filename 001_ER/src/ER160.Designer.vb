<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ER160
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnDel = New navi_app.common.ShadowButton()
        Me.btnAdd = New navi_app.common.ShadowButton()
        Me.lblDakokuTaisyou = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExit = New navi_app.common.ShadowButton()
        Me.btnOK = New navi_app.common.ShadowButton()
        Me.lblDisplayTitle = New System.Windows.Forms.Label()
        Me.txtDakokuTaisyouData = New System.Windows.Forms.TextBox()
        Me.cmbDakoku = New System.Windows.Forms.ComboBox()
        Me.txtDakokuTaisyouView = New System.Windows.Forms.TextBox()
        Me.lblExplanation1 = New System.Windows.Forms.Label()
        Me.lblExplanation2 = New System.Windows.Forms.Label()
        Me.lblDakoku2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDel
        '
        Me.btnDel.BackColor = System.Drawing.Color.Silver
        Me.btnDel.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDel.Location = New System.Drawing.Point(473, 177)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(54, 35)
        Me.btnDel.TabIndex = 2
        Me.btnDel.Text = "削除"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Silver
        Me.btnAdd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Location = New System.Drawing.Point(473, 72)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(54, 35)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "追加"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lblDakokuTaisyou
        '
        Me.lblDakokuTaisyou.AutoSize = True
        Me.lblDakokuTaisyou.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDakokuTaisyou.ForeColor = System.Drawing.Color.Black
        Me.lblDakokuTaisyou.Location = New System.Drawing.Point(51, 47)
        Me.lblDakokuTaisyou.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblDakokuTaisyou.Name = "lblDakokuTaisyou"
        Me.lblDakokuTaisyou.Size = New System.Drawing.Size(114, 19)
        Me.lblDakokuTaisyou.TabIndex = 9
        Me.lblDakokuTaisyou.Text = "原動機型式"
        Me.lblDakokuTaisyou.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightYellow
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 266)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(601, 70)
        Me.Panel1.TabIndex = 3
        '
        'btnExit
        '
        Me.btnExit.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnExit.BackColor = System.Drawing.Color.Silver
        Me.btnExit.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExit.Location = New System.Drawing.Point(16, 8)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(150, 50)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Tag = "2"
        Me.btnExit.Text = "戻る"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.BackColor = System.Drawing.Color.LightCoral
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(435, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 50)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Tag = "2"
        Me.btnOK.Text = "確定"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'lblDisplayTitle
        '
        Me.lblDisplayTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDisplayTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDisplayTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblDisplayTitle.Name = "lblDisplayTitle"
        Me.lblDisplayTitle.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblDisplayTitle.Size = New System.Drawing.Size(601, 47)
        Me.lblDisplayTitle.TabIndex = 10
        Me.lblDisplayTitle.Text = "職権打刻コード入力"
        Me.lblDisplayTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtDakokuTaisyouData
        '
        Me.txtDakokuTaisyouData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDakokuTaisyouData.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDakokuTaisyouData.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDakokuTaisyouData.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDakokuTaisyouData.Location = New System.Drawing.Point(154, 77)
        Me.txtDakokuTaisyouData.MaxLength = 24
        Me.txtDakokuTaisyouData.Name = "txtDakokuTaisyouData"
        Me.txtDakokuTaisyouData.Size = New System.Drawing.Size(272, 26)
        Me.txtDakokuTaisyouData.TabIndex = 0
        Me.txtDakokuTaisyouData.Text = "123456789012345678901234"
        '
        'cmbDakoku
        '
        Me.cmbDakoku.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbDakoku.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDakoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.0!)
        Me.cmbDakoku.FormattingEnabled = True
        Me.cmbDakoku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbDakoku.Location = New System.Drawing.Point(93, 76)
        Me.cmbDakoku.MaxLength = 1
        Me.cmbDakoku.Name = "cmbDakoku"
        Me.cmbDakoku.Size = New System.Drawing.Size(56, 27)
        Me.cmbDakoku.TabIndex = 4
        Me.cmbDakoku.Tag = ""
        '
        'txtDakokuTaisyouView
        '
        Me.txtDakokuTaisyouView.BackColor = System.Drawing.Color.LightCyan
        Me.txtDakokuTaisyouView.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDakokuTaisyouView.Location = New System.Drawing.Point(92, 180)
        Me.txtDakokuTaisyouView.MaxLength = 24
        Me.txtDakokuTaisyouView.Name = "txtDakokuTaisyouView"
        Me.txtDakokuTaisyouView.ReadOnly = True
        Me.txtDakokuTaisyouView.Size = New System.Drawing.Size(377, 31)
        Me.txtDakokuTaisyouView.TabIndex = 8
        Me.txtDakokuTaisyouView.TabStop = False
        Me.txtDakokuTaisyouView.Text = "123456789012345678901234"
        '
        'lblExplanation1
        '
        Me.lblExplanation1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblExplanation1.ForeColor = System.Drawing.Color.Black
        Me.lblExplanation1.Location = New System.Drawing.Point(89, 107)
        Me.lblExplanation1.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblExplanation1.Name = "lblExplanation1"
        Me.lblExplanation1.Size = New System.Drawing.Size(441, 56)
        Me.lblExplanation1.TabIndex = 6
        Me.lblExplanation1.Text = "原動機型式を入力し、「追加」を押下してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "原動機が複数存在する場合は、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "上記作業を繰り返し行ってください。"
        Me.lblExplanation1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExplanation2
        '
        Me.lblExplanation2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblExplanation2.ForeColor = System.Drawing.Color.Black
        Me.lblExplanation2.Location = New System.Drawing.Point(89, 214)
        Me.lblExplanation2.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblExplanation2.Name = "lblExplanation2"
        Me.lblExplanation2.Size = New System.Drawing.Size(441, 45)
        Me.lblExplanation2.TabIndex = 7
        Me.lblExplanation2.Text = "上記内容で原動機型式を登録します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "「確定」を押下してください。"
        Me.lblExplanation2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDakoku2
        '
        Me.lblDakoku2.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblDakoku2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDakoku2.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDakoku2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDakoku2.Location = New System.Drawing.Point(431, 76)
        Me.lblDakoku2.Margin = New System.Windows.Forms.Padding(3)
        Me.lblDakoku2.Name = "lblDakoku2"
        Me.lblDakoku2.Size = New System.Drawing.Size(35, 27)
        Me.lblDakoku2.TabIndex = 502
        Me.lblDakoku2.Tag = "16"
        Me.lblDakoku2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ER160
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(601, 336)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblDakoku2)
        Me.Controls.Add(Me.cmbDakoku)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lblExplanation2)
        Me.Controls.Add(Me.lblExplanation1)
        Me.Controls.Add(Me.lblDakokuTaisyou)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblDisplayTitle)
        Me.Controls.Add(Me.txtDakokuTaisyouView)
        Me.Controls.Add(Me.txtDakokuTaisyouData)
        Me.Name = "ER160"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EC600"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnDel As navi_app.common.ShadowButton
    Friend WithEvents btnAdd As navi_app.common.ShadowButton
    Protected WithEvents lblDakokuTaisyou As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnExit As navi_app.common.ShadowButton
    Friend WithEvents btnOK As navi_app.common.ShadowButton
    Friend WithEvents lblDisplayTitle As System.Windows.Forms.Label
    Friend WithEvents txtDakokuTaisyouData As System.Windows.Forms.TextBox
    Friend WithEvents cmbDakoku As System.Windows.Forms.ComboBox
    Friend WithEvents txtDakokuTaisyouView As System.Windows.Forms.TextBox
    Protected WithEvents lblExplanation1 As System.Windows.Forms.Label
    Protected WithEvents lblExplanation2 As System.Windows.Forms.Label
    Friend WithEvents lblDakoku2 As System.Windows.Forms.Label
End Class
