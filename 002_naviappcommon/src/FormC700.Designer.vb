<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormC700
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnOK = New ShadowButton
        Me.btnBack = New ShadowButton
        Me.pnlRiyu1 = New System.Windows.Forms.Panel
        Me.txtRiyu1 = New System.Windows.Forms.TextBox
        Me.chkRiyu1_15 = New ShadowCheckBox
        Me.chkRiyu1_14 = New ShadowCheckBox
        Me.chkRiyu1_12 = New ShadowCheckBox
        Me.chkRiyu1_10 = New ShadowCheckBox
        Me.chkRiyu1_8 = New ShadowCheckBox
        Me.chkRiyu1_2 = New ShadowCheckBox
        Me.chkRiyu1_6 = New ShadowCheckBox
        Me.chkRiyu1_4 = New ShadowCheckBox
        Me.chkRiyu1_13 = New ShadowCheckBox
        Me.chkRiyu1_11 = New ShadowCheckBox
        Me.chkRiyu1_9 = New ShadowCheckBox
        Me.chkRiyu1_7 = New ShadowCheckBox
        Me.chkRiyu1_5 = New ShadowCheckBox
        Me.chkRiyu1_3 = New ShadowCheckBox
        Me.chkRiyu1_1 = New ShadowCheckBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.pnlRiyu3 = New System.Windows.Forms.Panel
        Me.txtRiyu3 = New System.Windows.Forms.TextBox
        Me.chkRiyu3_8 = New ShadowCheckBox
        Me.chkRiyu3_7 = New ShadowCheckBox
        Me.chkRiyu3_6 = New ShadowCheckBox
        Me.chkRiyu3_5 = New ShadowCheckBox
        Me.chkRiyu3_4 = New ShadowCheckBox
        Me.chkRiyu3_1 = New ShadowCheckBox
        Me.chkRiyu3_3 = New ShadowCheckBox
        Me.chkRiyu3_2 = New ShadowCheckBox
        Me.chkRiyu2_1 = New ShadowCheckBox
        Me.Panel1.SuspendLayout()
        Me.pnlRiyu1.SuspendLayout()
        Me.pnlRiyu3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnBack)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 588)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 60)
        Me.Panel1.TabIndex = 13
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.LightCoral
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(831, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 50)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Tag = "2"
        Me.btnOK.Text = "確定"
        Me.btnOK.UseCompatibleTextRendering = True
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnBack
        '
        Me.btnBack.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnBack.BackColor = System.Drawing.Color.Silver
        Me.btnBack.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBack.Location = New System.Drawing.Point(13, 6)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 50)
        Me.btnBack.TabIndex = 5
        Me.btnBack.TabStop = False
        Me.btnBack.Tag = "2"
        Me.btnBack.Text = "戻る"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'pnlRiyu1
        '
        Me.pnlRiyu1.Controls.Add(Me.txtRiyu1)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_15)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_14)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_12)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_10)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_8)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_2)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_6)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_4)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_13)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_11)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_9)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_7)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_5)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_3)
        Me.pnlRiyu1.Controls.Add(Me.chkRiyu1_1)
        Me.pnlRiyu1.Location = New System.Drawing.Point(46, 58)
        Me.pnlRiyu1.Name = "pnlRiyu1"
        Me.pnlRiyu1.Size = New System.Drawing.Size(478, 505)
        Me.pnlRiyu1.TabIndex = 14
        '
        'txtRiyu1
        '
        Me.txtRiyu1.Enabled = False
        Me.txtRiyu1.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRiyu1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtRiyu1.Location = New System.Drawing.Point(243, 469)
        Me.txtRiyu1.MaxLength = 10
        Me.txtRiyu1.Name = "txtRiyu1"
        Me.txtRiyu1.Size = New System.Drawing.Size(220, 26)
        Me.txtRiyu1.TabIndex = 420
        '
        'chkRiyu1_15
        '
        Me.chkRiyu1_15.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_15.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_15.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_15.Location = New System.Drawing.Point(243, 412)
        Me.chkRiyu1_15.Name = "chkRiyu1_15"
        Me.chkRiyu1_15.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_15.TabIndex = 419
        Me.chkRiyu1_15.Text = "自由入力"
        Me.chkRiyu1_15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_15.UseVisualStyleBackColor = False
        '
        'chkRiyu1_14
        '
        Me.chkRiyu1_14.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_14.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_14.Location = New System.Drawing.Point(243, 356)
        Me.chkRiyu1_14.Name = "chkRiyu1_14"
        Me.chkRiyu1_14.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_14.TabIndex = 418
        Me.chkRiyu1_14.Text = "仕様書と相違あり"
        Me.chkRiyu1_14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_14.UseVisualStyleBackColor = False
        '
        'chkRiyu1_12
        '
        Me.chkRiyu1_12.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_12.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_12.Location = New System.Drawing.Point(243, 300)
        Me.chkRiyu1_12.Name = "chkRiyu1_12"
        Me.chkRiyu1_12.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_12.TabIndex = 417
        Me.chkRiyu1_12.Text = "緩和自動車同一性"
        Me.chkRiyu1_12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_12.UseVisualStyleBackColor = False
        '
        'chkRiyu1_10
        '
        Me.chkRiyu1_10.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_10.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_10.Location = New System.Drawing.Point(243, 244)
        Me.chkRiyu1_10.Name = "chkRiyu1_10"
        Me.chkRiyu1_10.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_10.TabIndex = 416
        Me.chkRiyu1_10.Text = "画像の取得及び保存"
        Me.chkRiyu1_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_10.UseVisualStyleBackColor = False
        '
        'chkRiyu1_8
        '
        Me.chkRiyu1_8.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_8.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_8.Location = New System.Drawing.Point(243, 188)
        Me.chkRiyu1_8.Name = "chkRiyu1_8"
        Me.chkRiyu1_8.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_8.TabIndex = 415
        Me.chkRiyu1_8.Text = "改造届出書の事前審査"
        Me.chkRiyu1_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_8.UseVisualStyleBackColor = False
        '
        'chkRiyu1_2
        '
        Me.chkRiyu1_2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_2.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_2.Location = New System.Drawing.Point(243, 20)
        Me.chkRiyu1_2.Name = "chkRiyu1_2"
        Me.chkRiyu1_2.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_2.TabIndex = 412
        Me.chkRiyu1_2.Text = "原動機相違のおそれ"
        Me.chkRiyu1_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_2.UseVisualStyleBackColor = False
        '
        'chkRiyu1_6
        '
        Me.chkRiyu1_6.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_6.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_6.Location = New System.Drawing.Point(243, 132)
        Me.chkRiyu1_6.Name = "chkRiyu1_6"
        Me.chkRiyu1_6.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_6.TabIndex = 414
        Me.chkRiyu1_6.Text = "受検者の禁止事項"
        Me.chkRiyu1_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_6.UseVisualStyleBackColor = False
        '
        'chkRiyu1_4
        '
        Me.chkRiyu1_4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_4.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_4.Location = New System.Drawing.Point(243, 76)
        Me.chkRiyu1_4.Name = "chkRiyu1_4"
        Me.chkRiyu1_4.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_4.TabIndex = 413
        Me.chkRiyu1_4.Text = "車台番号相違のおそれ"
        Me.chkRiyu1_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_4.UseVisualStyleBackColor = False
        '
        'chkRiyu1_13
        '
        Me.chkRiyu1_13.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_13.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_13.Location = New System.Drawing.Point(10, 356)
        Me.chkRiyu1_13.Name = "chkRiyu1_13"
        Me.chkRiyu1_13.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_13.TabIndex = 411
        Me.chkRiyu1_13.Text = "仕様書の提示なし"
        Me.chkRiyu1_13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_13.UseVisualStyleBackColor = False
        '
        'chkRiyu1_11
        '
        Me.chkRiyu1_11.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_11.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_11.Location = New System.Drawing.Point(10, 300)
        Me.chkRiyu1_11.Name = "chkRiyu1_11"
        Me.chkRiyu1_11.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_11.TabIndex = 410
        Me.chkRiyu1_11.Text = "試験自動車同一性"
        Me.chkRiyu1_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_11.UseVisualStyleBackColor = False
        '
        'chkRiyu1_9
        '
        Me.chkRiyu1_9.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_9.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_9.Location = New System.Drawing.Point(10, 244)
        Me.chkRiyu1_9.Name = "chkRiyu1_9"
        Me.chkRiyu1_9.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_9.TabIndex = 409
        Me.chkRiyu1_9.Text = "審査の実施方法"
        Me.chkRiyu1_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_9.UseVisualStyleBackColor = False
        '
        'chkRiyu1_7
        '
        Me.chkRiyu1_7.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_7.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_7.Location = New System.Drawing.Point(10, 188)
        Me.chkRiyu1_7.Name = "chkRiyu1_7"
        Me.chkRiyu1_7.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_7.TabIndex = 408
        Me.chkRiyu1_7.Text = "並行輸入自動車の事前審査"
        Me.chkRiyu1_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_7.UseVisualStyleBackColor = False
        '
        'chkRiyu1_5
        '
        Me.chkRiyu1_5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_5.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_5.Location = New System.Drawing.Point(10, 132)
        Me.chkRiyu1_5.Name = "chkRiyu1_5"
        Me.chkRiyu1_5.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_5.TabIndex = 407
        Me.chkRiyu1_5.Text = "審査時における指示等"
        Me.chkRiyu1_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_5.UseVisualStyleBackColor = False
        '
        'chkRiyu1_3
        '
        Me.chkRiyu1_3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_3.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_3.Location = New System.Drawing.Point(10, 76)
        Me.chkRiyu1_3.Name = "chkRiyu1_3"
        Me.chkRiyu1_3.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_3.TabIndex = 406
        Me.chkRiyu1_3.Text = "車台番号相違"
        Me.chkRiyu1_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_3.UseVisualStyleBackColor = False
        '
        'chkRiyu1_1
        '
        Me.chkRiyu1_1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu1_1.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu1_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chkRiyu1_1.Location = New System.Drawing.Point(10, 20)
        Me.chkRiyu1_1.Name = "chkRiyu1_1"
        Me.chkRiyu1_1.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu1_1.TabIndex = 405
        Me.chkRiyu1_1.Text = "原動機相違"
        Me.chkRiyu1_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu1_1.UseVisualStyleBackColor = False
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(994, 47)
        Me.lblTitle.TabIndex = 438
        Me.lblTitle.Text = "保留判定理由"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMessage
        '
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(0, 566)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(994, 22)
        Me.lblMessage.TabIndex = 439
        Me.lblMessage.Text = "80文字を超過した保留判定理由は印字されません。"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMessage.Visible = False
        '
        'pnlRiyu3
        '
        Me.pnlRiyu3.Controls.Add(Me.txtRiyu3)
        Me.pnlRiyu3.Controls.Add(Me.chkRiyu3_8)
        Me.pnlRiyu3.Controls.Add(Me.chkRiyu3_7)
        Me.pnlRiyu3.Controls.Add(Me.chkRiyu3_6)
        Me.pnlRiyu3.Controls.Add(Me.chkRiyu3_5)
        Me.pnlRiyu3.Controls.Add(Me.chkRiyu3_4)
        Me.pnlRiyu3.Controls.Add(Me.chkRiyu3_1)
        Me.pnlRiyu3.Controls.Add(Me.chkRiyu3_3)
        Me.pnlRiyu3.Controls.Add(Me.chkRiyu3_2)
        Me.pnlRiyu3.Location = New System.Drawing.Point(692, 50)
        Me.pnlRiyu3.Name = "pnlRiyu3"
        Me.pnlRiyu3.Size = New System.Drawing.Size(266, 498)
        Me.pnlRiyu3.TabIndex = 440
        '
        'txtRiyu3
        '
        Me.txtRiyu3.Enabled = False
        Me.txtRiyu3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRiyu3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtRiyu3.Location = New System.Drawing.Point(34, 460)
        Me.txtRiyu3.MaxLength = 10
        Me.txtRiyu3.Name = "txtRiyu3"
        Me.txtRiyu3.Size = New System.Drawing.Size(220, 26)
        Me.txtRiyu3.TabIndex = 448
        '
        'chkRiyu3_8
        '
        Me.chkRiyu3_8.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu3_8.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu3_8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu3_8.Location = New System.Drawing.Point(34, 403)
        Me.chkRiyu3_8.Name = "chkRiyu3_8"
        Me.chkRiyu3_8.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu3_8.TabIndex = 447
        Me.chkRiyu3_8.Text = "自由入力"
        Me.chkRiyu3_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu3_8.UseVisualStyleBackColor = False
        '
        'chkRiyu3_7
        '
        Me.chkRiyu3_7.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu3_7.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu3_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu3_7.Location = New System.Drawing.Point(34, 347)
        Me.chkRiyu3_7.Name = "chkRiyu3_7"
        Me.chkRiyu3_7.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu3_7.TabIndex = 446
        Me.chkRiyu3_7.Text = "工具箱"
        Me.chkRiyu3_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu3_7.UseVisualStyleBackColor = False
        '
        'chkRiyu3_6
        '
        Me.chkRiyu3_6.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu3_6.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu3_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu3_6.Location = New System.Drawing.Point(34, 301)
        Me.chkRiyu3_6.Name = "chkRiyu3_6"
        Me.chkRiyu3_6.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu3_6.TabIndex = 443
        Me.chkRiyu3_6.Text = "作業台"
        Me.chkRiyu3_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu3_6.UseVisualStyleBackColor = False
        '
        'chkRiyu3_5
        '
        Me.chkRiyu3_5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu3_5.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu3_5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu3_5.Location = New System.Drawing.Point(34, 247)
        Me.chkRiyu3_5.Name = "chkRiyu3_5"
        Me.chkRiyu3_5.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu3_5.TabIndex = 444
        Me.chkRiyu3_5.Text = "物品積載装置"
        Me.chkRiyu3_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu3_5.UseVisualStyleBackColor = False
        '
        'chkRiyu3_4
        '
        Me.chkRiyu3_4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu3_4.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu3_4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu3_4.Location = New System.Drawing.Point(34, 191)
        Me.chkRiyu3_4.Name = "chkRiyu3_4"
        Me.chkRiyu3_4.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu3_4.TabIndex = 445
        Me.chkRiyu3_4.Text = "転車台"
        Me.chkRiyu3_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu3_4.UseVisualStyleBackColor = False
        '
        'chkRiyu3_1
        '
        Me.chkRiyu3_1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu3_1.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu3_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu3_1.Location = New System.Drawing.Point(34, 28)
        Me.chkRiyu3_1.Name = "chkRiyu3_1"
        Me.chkRiyu3_1.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu3_1.TabIndex = 430
        Me.chkRiyu3_1.Text = "軌道用車輪及びガイド車輪"
        Me.chkRiyu3_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu3_1.UseVisualStyleBackColor = False
        '
        'chkRiyu3_3
        '
        Me.chkRiyu3_3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu3_3.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu3_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu3_3.Location = New System.Drawing.Point(34, 133)
        Me.chkRiyu3_3.Name = "chkRiyu3_3"
        Me.chkRiyu3_3.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu3_3.TabIndex = 442
        Me.chkRiyu3_3.Text = "アウトリガー"
        Me.chkRiyu3_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu3_3.UseVisualStyleBackColor = False
        '
        'chkRiyu3_2
        '
        Me.chkRiyu3_2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu3_2.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu3_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu3_2.Location = New System.Drawing.Point(34, 79)
        Me.chkRiyu3_2.Name = "chkRiyu3_2"
        Me.chkRiyu3_2.Size = New System.Drawing.Size(220, 40)
        Me.chkRiyu3_2.TabIndex = 441
        Me.chkRiyu3_2.Text = "軌道用車輪の駆動装置"
        Me.chkRiyu3_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu3_2.UseVisualStyleBackColor = False
        '
        'chkRiyu2_1
        '
        Me.chkRiyu2_1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRiyu2_1.BackColor = System.Drawing.Color.DarkGray
        Me.chkRiyu2_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRiyu2_1.Location = New System.Drawing.Point(541, 406)
        Me.chkRiyu2_1.Name = "chkRiyu2_1"
        Me.chkRiyu2_1.Size = New System.Drawing.Size(134, 40)
        Me.chkRiyu2_1.TabIndex = 437
        Me.chkRiyu2_1.Text = "相違する装置名"
        Me.chkRiyu2_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkRiyu2_1.UseVisualStyleBackColor = False
        '
        'FormC700
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(994, 648)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlRiyu3)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.chkRiyu2_1)
        Me.Controls.Add(Me.pnlRiyu1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormC700"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "C700：保留判定理由選択"
        Me.Panel1.ResumeLayout(False)
        Me.pnlRiyu1.ResumeLayout(False)
        Me.pnlRiyu1.PerformLayout()
        Me.pnlRiyu3.ResumeLayout(False)
        Me.pnlRiyu3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnBack As ShadowButton
    Friend WithEvents btnOK As ShadowButton
    Friend WithEvents pnlRiyu1 As System.Windows.Forms.Panel
    Friend WithEvents chkRiyu1_15 As ShadowCheckBox
    Friend WithEvents chkRiyu1_14 As ShadowCheckBox
    Friend WithEvents chkRiyu1_12 As ShadowCheckBox
    Friend WithEvents chkRiyu1_10 As ShadowCheckBox
    Friend WithEvents chkRiyu1_8 As ShadowCheckBox
    Friend WithEvents chkRiyu1_6 As ShadowCheckBox
    Friend WithEvents chkRiyu1_4 As ShadowCheckBox
    Friend WithEvents chkRiyu1_2 As ShadowCheckBox
    Friend WithEvents chkRiyu1_13 As ShadowCheckBox
    Friend WithEvents chkRiyu1_11 As ShadowCheckBox
    Friend WithEvents chkRiyu1_9 As ShadowCheckBox
    Friend WithEvents chkRiyu1_7 As ShadowCheckBox
    Friend WithEvents chkRiyu1_5 As ShadowCheckBox
    Friend WithEvents chkRiyu1_3 As ShadowCheckBox
    Friend WithEvents chkRiyu1_1 As ShadowCheckBox
    Friend WithEvents txtRiyu1 As System.Windows.Forms.TextBox
    Friend WithEvents chkRiyu2_1 As ShadowCheckBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents pnlRiyu3 As System.Windows.Forms.Panel
    Friend WithEvents txtRiyu3 As System.Windows.Forms.TextBox
    Friend WithEvents chkRiyu3_8 As ShadowCheckBox
    Friend WithEvents chkRiyu3_7 As ShadowCheckBox
    Friend WithEvents chkRiyu3_6 As ShadowCheckBox
    Friend WithEvents chkRiyu3_5 As ShadowCheckBox
    Friend WithEvents chkRiyu3_4 As ShadowCheckBox
    Friend WithEvents chkRiyu3_2 As ShadowCheckBox
    Friend WithEvents chkRiyu3_1 As ShadowCheckBox
    Friend WithEvents chkRiyu3_3 As ShadowCheckBox
End Class
