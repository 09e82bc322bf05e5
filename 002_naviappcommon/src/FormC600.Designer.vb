<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormC600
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
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblDakokuTaisyou = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDakoku1 = New System.Windows.Forms.TextBox()
        Me.lblDakoku2 = New System.Windows.Forms.TextBox()
        Me.txtDakokuTaisyouData = New System.Windows.Forms.TextBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.txtboxEria = New System.Windows.Forms.Panel()
        Me.txtboxSikyoku = New System.Windows.Forms.Panel()
        Me.chkSikyoku21 = New ShadowCheckBox()
        Me.chkSikyoku3 = New ShadowCheckBox()
        Me.chkSikyoku22 = New ShadowCheckBox()
        Me.chkSikyoku1 = New ShadowCheckBox()
        Me.chkSikyoku23 = New ShadowCheckBox()
        Me.chkSikyoku11 = New ShadowCheckBox()
        Me.chkSikyoku24 = New ShadowCheckBox()
        Me.chkSikyoku2 = New ShadowCheckBox()
        Me.chkSikyoku25 = New ShadowCheckBox()
        Me.chkSikyoku12 = New ShadowCheckBox()
        Me.chkSikyoku16 = New ShadowCheckBox()
        Me.chkSikyoku6 = New ShadowCheckBox()
        Me.chkSikyoku17 = New ShadowCheckBox()
        Me.chkSikyoku13 = New ShadowCheckBox()
        Me.chkSikyoku18 = New ShadowCheckBox()
        Me.chkSikyoku7 = New ShadowCheckBox()
        Me.chkSikyoku19 = New ShadowCheckBox()
        Me.chkSikyoku4 = New ShadowCheckBox()
        Me.chkSikyoku20 = New ShadowCheckBox()
        Me.chkSikyoku14 = New ShadowCheckBox()
        Me.chkSikyoku10 = New ShadowCheckBox()
        Me.chkSikyoku8 = New ShadowCheckBox()
        Me.chkSikyoku15 = New ShadowCheckBox()
        Me.chkSikyoku9 = New ShadowCheckBox()
        Me.chkSikyoku5 = New ShadowCheckBox()
        Me.rbbOkinawa = New ShadowCheckBox()
        Me.rbbKantou = New ShadowCheckBox()
        Me.rbbCyuubu = New ShadowCheckBox()
        Me.rbbTohoku = New ShadowCheckBox()
        Me.rbbKyuusyuu = New ShadowCheckBox()
        Me.rbbHokkaidou = New ShadowCheckBox()
        Me.rbbHokurikuSinetsu = New ShadowCheckBox()
        Me.rbbSikoku = New ShadowCheckBox()
        Me.rbbKinki = New ShadowCheckBox()
        Me.rbbCyuugoku = New ShadowCheckBox()
        Me.btnSuuti0 = New ShadowButton()
        Me.btnSuuti5 = New ShadowButton()
        Me.btnSuuti9 = New ShadowButton()
        Me.btnSuuti4 = New ShadowButton()
        Me.btnSuuti8 = New ShadowButton()
        Me.btnSuuti3 = New ShadowButton()
        Me.btnSuuti7 = New ShadowButton()
        Me.btnSuuti6 = New ShadowButton()
        Me.btnSuuti2 = New ShadowButton()
        Me.btnSuuti1 = New ShadowButton()
        Me.btnCancle = New ShadowButton()
        Me.btnExit = New ShadowButton()
        Me.btnOK = New ShadowButton()
        Me.chkKuniSelect = New ShadowCheckBox()
        Me.Panel1.SuspendLayout()
        Me.txtboxEria.SuspendLayout()
        Me.txtboxSikyoku.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(587, 47)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "職権打刻コード入力"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDakokuTaisyou
        '
        Me.lblDakokuTaisyou.AutoSize = True
        Me.lblDakokuTaisyou.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDakokuTaisyou.ForeColor = System.Drawing.Color.Black
        Me.lblDakokuTaisyou.Location = New System.Drawing.Point(5, 78)
        Me.lblDakokuTaisyou.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblDakokuTaisyou.Name = "lblDakokuTaisyou"
        Me.lblDakokuTaisyou.Size = New System.Drawing.Size(93, 19)
        Me.lblDakokuTaisyou.TabIndex = 212
        Me.lblDakokuTaisyou.Text = "車台番号"
        Me.lblDakokuTaisyou.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 651)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(587, 60)
        Me.Panel1.TabIndex = 213
        '
        'lblDakoku1
        '
        Me.lblDakoku1.BackColor = System.Drawing.Color.LightCyan
        Me.lblDakoku1.Font = New System.Drawing.Font("M+2VM+IPAG circle", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDakoku1.Location = New System.Drawing.Point(121, 75)
        Me.lblDakoku1.MaxLength = 1
        Me.lblDakoku1.Name = "lblDakoku1"
        Me.lblDakoku1.ReadOnly = True
        Me.lblDakoku1.Size = New System.Drawing.Size(39, 30)
        Me.lblDakoku1.TabIndex = 215
        Me.lblDakoku1.TabStop = False
        Me.lblDakoku1.Text = "札"
        Me.lblDakoku1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDakoku2
        '
        Me.lblDakoku2.BackColor = System.Drawing.Color.LightCyan
        Me.lblDakoku2.Font = New System.Drawing.Font("M+2VM+IPAG circle", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDakoku2.Location = New System.Drawing.Point(420, 75)
        Me.lblDakoku2.MaxLength = 1
        Me.lblDakoku2.Name = "lblDakoku2"
        Me.lblDakoku2.ReadOnly = True
        Me.lblDakoku2.Size = New System.Drawing.Size(39, 30)
        Me.lblDakoku2.TabIndex = 215
        Me.lblDakoku2.TabStop = False
        Me.lblDakoku2.Text = "札"
        Me.lblDakoku2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDakokuTaisyouData
        '
        Me.txtDakokuTaisyouData.Font = New System.Drawing.Font("M+2VM+IPAG circle", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDakokuTaisyouData.Location = New System.Drawing.Point(159, 75)
        Me.txtDakokuTaisyouData.MaxLength = 23
        Me.txtDakokuTaisyouData.Name = "txtDakokuTaisyouData"
        Me.txtDakokuTaisyouData.Size = New System.Drawing.Size(262, 30)
        Me.txtDakokuTaisyouData.TabIndex = 216
        Me.txtDakokuTaisyouData.TabStop = False
        Me.txtDakokuTaisyouData.Text = "12345678901234567890123"
        '
        'lblMessage
        '
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(0, 597)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(587, 54)
        Me.lblMessage.TabIndex = 243
        Me.lblMessage.Text = "(メッセージ）"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMessage.Visible = False
        '
        'txtboxEria
        '
        Me.txtboxEria.BackColor = System.Drawing.Color.White
        Me.txtboxEria.Controls.Add(Me.rbbOkinawa)
        Me.txtboxEria.Controls.Add(Me.rbbKantou)
        Me.txtboxEria.Controls.Add(Me.rbbCyuubu)
        Me.txtboxEria.Controls.Add(Me.rbbTohoku)
        Me.txtboxEria.Controls.Add(Me.rbbKyuusyuu)
        Me.txtboxEria.Controls.Add(Me.rbbHokkaidou)
        Me.txtboxEria.Controls.Add(Me.rbbHokurikuSinetsu)
        Me.txtboxEria.Controls.Add(Me.rbbSikoku)
        Me.txtboxEria.Controls.Add(Me.rbbKinki)
        Me.txtboxEria.Controls.Add(Me.rbbCyuugoku)
        Me.txtboxEria.Location = New System.Drawing.Point(34, 227)
        Me.txtboxEria.Name = "txtboxEria"
        Me.txtboxEria.Size = New System.Drawing.Size(510, 98)
        Me.txtboxEria.TabIndex = 214
        '
        'txtboxSikyoku
        '
        Me.txtboxSikyoku.BackColor = System.Drawing.Color.White
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku21)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku3)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku22)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku1)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku23)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku11)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku24)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku2)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku25)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku12)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku16)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku6)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku17)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku13)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku18)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku7)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku19)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku4)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku20)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku14)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku10)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku8)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku15)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku9)
        Me.txtboxSikyoku.Controls.Add(Me.chkSikyoku5)
        Me.txtboxSikyoku.Location = New System.Drawing.Point(34, 347)
        Me.txtboxSikyoku.Name = "txtboxSikyoku"
        Me.txtboxSikyoku.Size = New System.Drawing.Size(510, 247)
        Me.txtboxSikyoku.TabIndex = 215
        '
        'chkSikyoku21
        '
        Me.chkSikyoku21.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku21.Location = New System.Drawing.Point(6, 200)
        Me.chkSikyoku21.Name = "chkSikyoku21"
        Me.chkSikyoku21.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku21.TabIndex = 267
        Me.chkSikyoku21.TabStop = False
        Me.chkSikyoku21.Text = "支局"
        Me.chkSikyoku21.UseVisualStyleBackColor = True
        Me.chkSikyoku21.Visible = False
        '
        'chkSikyoku3
        '
        Me.chkSikyoku3.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku3.Location = New System.Drawing.Point(209, 8)
        Me.chkSikyoku3.Name = "chkSikyoku3"
        Me.chkSikyoku3.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku3.TabIndex = 254
        Me.chkSikyoku3.TabStop = False
        Me.chkSikyoku3.Text = "支局"
        Me.chkSikyoku3.UseVisualStyleBackColor = True
        Me.chkSikyoku3.Visible = False
        '
        'chkSikyoku22
        '
        Me.chkSikyoku22.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku22.Location = New System.Drawing.Point(108, 200)
        Me.chkSikyoku22.Name = "chkSikyoku22"
        Me.chkSikyoku22.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku22.TabIndex = 268
        Me.chkSikyoku22.TabStop = False
        Me.chkSikyoku22.Text = "支局"
        Me.chkSikyoku22.UseVisualStyleBackColor = True
        Me.chkSikyoku22.Visible = False
        '
        'chkSikyoku1
        '
        Me.chkSikyoku1.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku1.Location = New System.Drawing.Point(6, 8)
        Me.chkSikyoku1.Name = "chkSikyoku1"
        Me.chkSikyoku1.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku1.TabIndex = 247
        Me.chkSikyoku1.TabStop = False
        Me.chkSikyoku1.Text = "支局"
        Me.chkSikyoku1.UseVisualStyleBackColor = True
        Me.chkSikyoku1.Visible = False
        '
        'chkSikyoku23
        '
        Me.chkSikyoku23.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku23.Location = New System.Drawing.Point(209, 200)
        Me.chkSikyoku23.Name = "chkSikyoku23"
        Me.chkSikyoku23.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku23.TabIndex = 266
        Me.chkSikyoku23.TabStop = False
        Me.chkSikyoku23.Text = "支局"
        Me.chkSikyoku23.UseVisualStyleBackColor = True
        Me.chkSikyoku23.Visible = False
        '
        'chkSikyoku11
        '
        Me.chkSikyoku11.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku11.Location = New System.Drawing.Point(6, 104)
        Me.chkSikyoku11.Name = "chkSikyoku11"
        Me.chkSikyoku11.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku11.TabIndex = 252
        Me.chkSikyoku11.TabStop = False
        Me.chkSikyoku11.Text = "支局"
        Me.chkSikyoku11.UseVisualStyleBackColor = True
        Me.chkSikyoku11.Visible = False
        '
        'chkSikyoku24
        '
        Me.chkSikyoku24.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku24.Location = New System.Drawing.Point(308, 200)
        Me.chkSikyoku24.Name = "chkSikyoku24"
        Me.chkSikyoku24.Size = New System.Drawing.Size(97, 42)
        Me.chkSikyoku24.TabIndex = 264
        Me.chkSikyoku24.TabStop = False
        Me.chkSikyoku24.Text = "支局"
        Me.chkSikyoku24.UseVisualStyleBackColor = True
        Me.chkSikyoku24.Visible = False
        '
        'chkSikyoku2
        '
        Me.chkSikyoku2.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku2.Location = New System.Drawing.Point(108, 8)
        Me.chkSikyoku2.Name = "chkSikyoku2"
        Me.chkSikyoku2.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku2.TabIndex = 251
        Me.chkSikyoku2.TabStop = False
        Me.chkSikyoku2.Text = "支局"
        Me.chkSikyoku2.UseVisualStyleBackColor = True
        Me.chkSikyoku2.Visible = False
        '
        'chkSikyoku25
        '
        Me.chkSikyoku25.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku25.Location = New System.Drawing.Point(411, 200)
        Me.chkSikyoku25.Name = "chkSikyoku25"
        Me.chkSikyoku25.Size = New System.Drawing.Size(99, 42)
        Me.chkSikyoku25.TabIndex = 265
        Me.chkSikyoku25.TabStop = False
        Me.chkSikyoku25.Text = "支局"
        Me.chkSikyoku25.UseVisualStyleBackColor = True
        Me.chkSikyoku25.Visible = False
        '
        'chkSikyoku12
        '
        Me.chkSikyoku12.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku12.Location = New System.Drawing.Point(108, 104)
        Me.chkSikyoku12.Name = "chkSikyoku12"
        Me.chkSikyoku12.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku12.TabIndex = 250
        Me.chkSikyoku12.TabStop = False
        Me.chkSikyoku12.Text = "支局"
        Me.chkSikyoku12.UseVisualStyleBackColor = True
        Me.chkSikyoku12.Visible = False
        '
        'chkSikyoku16
        '
        Me.chkSikyoku16.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku16.Location = New System.Drawing.Point(6, 152)
        Me.chkSikyoku16.Name = "chkSikyoku16"
        Me.chkSikyoku16.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku16.TabIndex = 262
        Me.chkSikyoku16.TabStop = False
        Me.chkSikyoku16.Text = "支局"
        Me.chkSikyoku16.UseVisualStyleBackColor = True
        Me.chkSikyoku16.Visible = False
        '
        'chkSikyoku6
        '
        Me.chkSikyoku6.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku6.Location = New System.Drawing.Point(6, 56)
        Me.chkSikyoku6.Name = "chkSikyoku6"
        Me.chkSikyoku6.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku6.TabIndex = 255
        Me.chkSikyoku6.TabStop = False
        Me.chkSikyoku6.Text = "支局"
        Me.chkSikyoku6.UseVisualStyleBackColor = True
        Me.chkSikyoku6.Visible = False
        '
        'chkSikyoku17
        '
        Me.chkSikyoku17.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku17.Location = New System.Drawing.Point(108, 152)
        Me.chkSikyoku17.Name = "chkSikyoku17"
        Me.chkSikyoku17.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku17.TabIndex = 263
        Me.chkSikyoku17.TabStop = False
        Me.chkSikyoku17.Text = "支局"
        Me.chkSikyoku17.UseVisualStyleBackColor = True
        Me.chkSikyoku17.Visible = False
        '
        'chkSikyoku13
        '
        Me.chkSikyoku13.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku13.Location = New System.Drawing.Point(209, 104)
        Me.chkSikyoku13.Name = "chkSikyoku13"
        Me.chkSikyoku13.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku13.TabIndex = 253
        Me.chkSikyoku13.TabStop = False
        Me.chkSikyoku13.Text = "支局"
        Me.chkSikyoku13.UseVisualStyleBackColor = True
        Me.chkSikyoku13.Visible = False
        '
        'chkSikyoku18
        '
        Me.chkSikyoku18.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku18.Location = New System.Drawing.Point(209, 152)
        Me.chkSikyoku18.Name = "chkSikyoku18"
        Me.chkSikyoku18.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku18.TabIndex = 261
        Me.chkSikyoku18.TabStop = False
        Me.chkSikyoku18.Text = "支局"
        Me.chkSikyoku18.UseVisualStyleBackColor = True
        Me.chkSikyoku18.Visible = False
        '
        'chkSikyoku7
        '
        Me.chkSikyoku7.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku7.Location = New System.Drawing.Point(108, 56)
        Me.chkSikyoku7.Name = "chkSikyoku7"
        Me.chkSikyoku7.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku7.TabIndex = 246
        Me.chkSikyoku7.TabStop = False
        Me.chkSikyoku7.Text = "支局"
        Me.chkSikyoku7.UseVisualStyleBackColor = True
        Me.chkSikyoku7.Visible = False
        '
        'chkSikyoku19
        '
        Me.chkSikyoku19.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku19.Location = New System.Drawing.Point(308, 152)
        Me.chkSikyoku19.Name = "chkSikyoku19"
        Me.chkSikyoku19.Size = New System.Drawing.Size(97, 42)
        Me.chkSikyoku19.TabIndex = 259
        Me.chkSikyoku19.TabStop = False
        Me.chkSikyoku19.Text = "支局"
        Me.chkSikyoku19.UseVisualStyleBackColor = True
        Me.chkSikyoku19.Visible = False
        '
        'chkSikyoku4
        '
        Me.chkSikyoku4.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku4.Location = New System.Drawing.Point(310, 8)
        Me.chkSikyoku4.Name = "chkSikyoku4"
        Me.chkSikyoku4.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku4.TabIndex = 245
        Me.chkSikyoku4.TabStop = False
        Me.chkSikyoku4.Text = "支局"
        Me.chkSikyoku4.UseVisualStyleBackColor = True
        Me.chkSikyoku4.Visible = False
        '
        'chkSikyoku20
        '
        Me.chkSikyoku20.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku20.Location = New System.Drawing.Point(411, 152)
        Me.chkSikyoku20.Name = "chkSikyoku20"
        Me.chkSikyoku20.Size = New System.Drawing.Size(99, 42)
        Me.chkSikyoku20.TabIndex = 260
        Me.chkSikyoku20.TabStop = False
        Me.chkSikyoku20.Text = "支局"
        Me.chkSikyoku20.UseVisualStyleBackColor = True
        Me.chkSikyoku20.Visible = False
        '
        'chkSikyoku14
        '
        Me.chkSikyoku14.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku14.Location = New System.Drawing.Point(308, 104)
        Me.chkSikyoku14.Name = "chkSikyoku14"
        Me.chkSikyoku14.Size = New System.Drawing.Size(97, 42)
        Me.chkSikyoku14.TabIndex = 244
        Me.chkSikyoku14.TabStop = False
        Me.chkSikyoku14.Text = "支局"
        Me.chkSikyoku14.UseVisualStyleBackColor = True
        Me.chkSikyoku14.Visible = False
        '
        'chkSikyoku10
        '
        Me.chkSikyoku10.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku10.Location = New System.Drawing.Point(411, 56)
        Me.chkSikyoku10.Name = "chkSikyoku10"
        Me.chkSikyoku10.Size = New System.Drawing.Size(99, 42)
        Me.chkSikyoku10.TabIndex = 257
        Me.chkSikyoku10.TabStop = False
        Me.chkSikyoku10.Text = "支局"
        Me.chkSikyoku10.UseVisualStyleBackColor = True
        Me.chkSikyoku10.Visible = False
        '
        'chkSikyoku8
        '
        Me.chkSikyoku8.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku8.Location = New System.Drawing.Point(209, 56)
        Me.chkSikyoku8.Name = "chkSikyoku8"
        Me.chkSikyoku8.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku8.TabIndex = 249
        Me.chkSikyoku8.TabStop = False
        Me.chkSikyoku8.Text = "支局"
        Me.chkSikyoku8.UseVisualStyleBackColor = True
        Me.chkSikyoku8.Visible = False
        '
        'chkSikyoku15
        '
        Me.chkSikyoku15.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku15.Location = New System.Drawing.Point(411, 104)
        Me.chkSikyoku15.Name = "chkSikyoku15"
        Me.chkSikyoku15.Size = New System.Drawing.Size(99, 42)
        Me.chkSikyoku15.TabIndex = 258
        Me.chkSikyoku15.TabStop = False
        Me.chkSikyoku15.Text = "支局"
        Me.chkSikyoku15.UseVisualStyleBackColor = True
        Me.chkSikyoku15.Visible = False
        '
        'chkSikyoku9
        '
        Me.chkSikyoku9.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku9.Location = New System.Drawing.Point(310, 56)
        Me.chkSikyoku9.Name = "chkSikyoku9"
        Me.chkSikyoku9.Size = New System.Drawing.Size(95, 42)
        Me.chkSikyoku9.TabIndex = 248
        Me.chkSikyoku9.TabStop = False
        Me.chkSikyoku9.Text = "支局"
        Me.chkSikyoku9.UseVisualStyleBackColor = True
        Me.chkSikyoku9.Visible = False
        '
        'chkSikyoku5
        '
        Me.chkSikyoku5.BackColor = System.Drawing.Color.DarkGray
        Me.chkSikyoku5.Location = New System.Drawing.Point(411, 8)
        Me.chkSikyoku5.Name = "chkSikyoku5"
        Me.chkSikyoku5.Size = New System.Drawing.Size(99, 42)
        Me.chkSikyoku5.TabIndex = 256
        Me.chkSikyoku5.TabStop = False
        Me.chkSikyoku5.Text = "支局"
        Me.chkSikyoku5.UseVisualStyleBackColor = True
        Me.chkSikyoku5.Visible = False
        '
        'rbbOkinawa
        '
        Me.rbbOkinawa.BackColor = System.Drawing.Color.DarkGray
        Me.rbbOkinawa.Location = New System.Drawing.Point(411, 51)
        Me.rbbOkinawa.Name = "rbbOkinawa"
        Me.rbbOkinawa.Size = New System.Drawing.Size(95, 42)
        Me.rbbOkinawa.TabIndex = 248
        Me.rbbOkinawa.TabStop = False
        Me.rbbOkinawa.Tag = "10"
        Me.rbbOkinawa.Text = "沖縄"
        Me.rbbOkinawa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbbOkinawa.UseVisualStyleBackColor = True
        '
        'rbbKantou
        '
        Me.rbbKantou.BackColor = System.Drawing.Color.DarkGray
        Me.rbbKantou.Location = New System.Drawing.Point(209, 3)
        Me.rbbKantou.Name = "rbbKantou"
        Me.rbbKantou.Size = New System.Drawing.Size(95, 42)
        Me.rbbKantou.TabIndex = 244
        Me.rbbKantou.TabStop = False
        Me.rbbKantou.Tag = "3"
        Me.rbbKantou.Text = "関東"
        Me.rbbKantou.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbbKantou.UseVisualStyleBackColor = True
        '
        'rbbCyuubu
        '
        Me.rbbCyuubu.BackColor = System.Drawing.Color.DarkGray
        Me.rbbCyuubu.Location = New System.Drawing.Point(411, 3)
        Me.rbbCyuubu.Name = "rbbCyuubu"
        Me.rbbCyuubu.Size = New System.Drawing.Size(95, 42)
        Me.rbbCyuubu.TabIndex = 249
        Me.rbbCyuubu.TabStop = False
        Me.rbbCyuubu.Tag = "5"
        Me.rbbCyuubu.Text = "中部"
        Me.rbbCyuubu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbbCyuubu.UseVisualStyleBackColor = True
        '
        'rbbTohoku
        '
        Me.rbbTohoku.BackColor = System.Drawing.Color.DarkGray
        Me.rbbTohoku.Location = New System.Drawing.Point(108, 3)
        Me.rbbTohoku.Name = "rbbTohoku"
        Me.rbbTohoku.Size = New System.Drawing.Size(95, 42)
        Me.rbbTohoku.TabIndex = 244
        Me.rbbTohoku.TabStop = False
        Me.rbbTohoku.Tag = "2"
        Me.rbbTohoku.Text = "東北"
        Me.rbbTohoku.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbbTohoku.UseVisualStyleBackColor = True
        '
        'rbbKyuusyuu
        '
        Me.rbbKyuusyuu.BackColor = System.Drawing.Color.DarkGray
        Me.rbbKyuusyuu.Location = New System.Drawing.Point(308, 51)
        Me.rbbKyuusyuu.Name = "rbbKyuusyuu"
        Me.rbbKyuusyuu.Size = New System.Drawing.Size(95, 42)
        Me.rbbKyuusyuu.TabIndex = 250
        Me.rbbKyuusyuu.TabStop = False
        Me.rbbKyuusyuu.Tag = "9"
        Me.rbbKyuusyuu.Text = "九州"
        Me.rbbKyuusyuu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbbKyuusyuu.UseVisualStyleBackColor = True
        '
        'rbbHokkaidou
        '
        Me.rbbHokkaidou.BackColor = System.Drawing.Color.DarkGray
        Me.rbbHokkaidou.Location = New System.Drawing.Point(3, 3)
        Me.rbbHokkaidou.Name = "rbbHokkaidou"
        Me.rbbHokkaidou.Size = New System.Drawing.Size(95, 42)
        Me.rbbHokkaidou.TabIndex = 221
        Me.rbbHokkaidou.TabStop = False
        Me.rbbHokkaidou.Tag = "1"
        Me.rbbHokkaidou.Text = "北海道"
        Me.rbbHokkaidou.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbbHokkaidou.UseVisualStyleBackColor = True
        '
        'rbbHokurikuSinetsu
        '
        Me.rbbHokurikuSinetsu.BackColor = System.Drawing.Color.DarkGray
        Me.rbbHokurikuSinetsu.Location = New System.Drawing.Point(310, 3)
        Me.rbbHokurikuSinetsu.Name = "rbbHokurikuSinetsu"
        Me.rbbHokurikuSinetsu.Size = New System.Drawing.Size(95, 42)
        Me.rbbHokurikuSinetsu.TabIndex = 247
        Me.rbbHokurikuSinetsu.TabStop = False
        Me.rbbHokurikuSinetsu.Tag = "4"
        Me.rbbHokurikuSinetsu.Text = "北陸信越"
        Me.rbbHokurikuSinetsu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbbHokurikuSinetsu.UseVisualStyleBackColor = True
        '
        'rbbSikoku
        '
        Me.rbbSikoku.BackColor = System.Drawing.Color.DarkGray
        Me.rbbSikoku.Location = New System.Drawing.Point(209, 51)
        Me.rbbSikoku.Name = "rbbSikoku"
        Me.rbbSikoku.Size = New System.Drawing.Size(95, 42)
        Me.rbbSikoku.TabIndex = 244
        Me.rbbSikoku.TabStop = False
        Me.rbbSikoku.Tag = "8"
        Me.rbbSikoku.Text = "四国"
        Me.rbbSikoku.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbbSikoku.UseVisualStyleBackColor = True
        '
        'rbbKinki
        '
        Me.rbbKinki.BackColor = System.Drawing.Color.DarkGray
        Me.rbbKinki.Location = New System.Drawing.Point(4, 51)
        Me.rbbKinki.Name = "rbbKinki"
        Me.rbbKinki.Size = New System.Drawing.Size(95, 42)
        Me.rbbKinki.TabIndex = 246
        Me.rbbKinki.TabStop = False
        Me.rbbKinki.Tag = "6"
        Me.rbbKinki.Text = "近畿"
        Me.rbbKinki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbbKinki.UseVisualStyleBackColor = True
        '
        'rbbCyuugoku
        '
        Me.rbbCyuugoku.BackColor = System.Drawing.Color.DarkGray
        Me.rbbCyuugoku.Location = New System.Drawing.Point(108, 51)
        Me.rbbCyuugoku.Name = "rbbCyuugoku"
        Me.rbbCyuugoku.Size = New System.Drawing.Size(95, 42)
        Me.rbbCyuugoku.TabIndex = 245
        Me.rbbCyuugoku.TabStop = False
        Me.rbbCyuugoku.Tag = "7"
        Me.rbbCyuugoku.Text = "中国"
        Me.rbbCyuugoku.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbbCyuugoku.UseVisualStyleBackColor = True
        '
        'btnSuuti0
        '
        Me.btnSuuti0.BackColor = System.Drawing.Color.DarkGray
        Me.btnSuuti0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuuti0.Location = New System.Drawing.Point(218, 171)
        Me.btnSuuti0.Name = "btnSuuti0"
        Me.btnSuuti0.Size = New System.Drawing.Size(40, 40)
        Me.btnSuuti0.TabIndex = 218
        Me.btnSuuti0.TabStop = False
        Me.btnSuuti0.Text = "0"
        Me.btnSuuti0.UseVisualStyleBackColor = True
        '
        'btnSuuti5
        '
        Me.btnSuuti5.BackColor = System.Drawing.Color.DarkGray
        Me.btnSuuti5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuuti5.Location = New System.Drawing.Point(218, 125)
        Me.btnSuuti5.Name = "btnSuuti5"
        Me.btnSuuti5.Size = New System.Drawing.Size(40, 40)
        Me.btnSuuti5.TabIndex = 218
        Me.btnSuuti5.TabStop = False
        Me.btnSuuti5.Text = "5"
        Me.btnSuuti5.UseVisualStyleBackColor = True
        '
        'btnSuuti9
        '
        Me.btnSuuti9.BackColor = System.Drawing.Color.DarkGray
        Me.btnSuuti9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuuti9.Location = New System.Drawing.Point(172, 171)
        Me.btnSuuti9.Name = "btnSuuti9"
        Me.btnSuuti9.Size = New System.Drawing.Size(40, 40)
        Me.btnSuuti9.TabIndex = 218
        Me.btnSuuti9.TabStop = False
        Me.btnSuuti9.Text = "9"
        Me.btnSuuti9.UseVisualStyleBackColor = True
        '
        'btnSuuti4
        '
        Me.btnSuuti4.BackColor = System.Drawing.Color.DarkGray
        Me.btnSuuti4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuuti4.Location = New System.Drawing.Point(172, 125)
        Me.btnSuuti4.Name = "btnSuuti4"
        Me.btnSuuti4.Size = New System.Drawing.Size(40, 40)
        Me.btnSuuti4.TabIndex = 218
        Me.btnSuuti4.TabStop = False
        Me.btnSuuti4.Text = "4"
        Me.btnSuuti4.UseVisualStyleBackColor = True
        '
        'btnSuuti8
        '
        Me.btnSuuti8.BackColor = System.Drawing.Color.DarkGray
        Me.btnSuuti8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuuti8.Location = New System.Drawing.Point(126, 171)
        Me.btnSuuti8.Name = "btnSuuti8"
        Me.btnSuuti8.Size = New System.Drawing.Size(40, 40)
        Me.btnSuuti8.TabIndex = 218
        Me.btnSuuti8.TabStop = False
        Me.btnSuuti8.Text = "8"
        Me.btnSuuti8.UseVisualStyleBackColor = True
        '
        'btnSuuti3
        '
        Me.btnSuuti3.BackColor = System.Drawing.Color.DarkGray
        Me.btnSuuti3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuuti3.Location = New System.Drawing.Point(126, 125)
        Me.btnSuuti3.Name = "btnSuuti3"
        Me.btnSuuti3.Size = New System.Drawing.Size(40, 40)
        Me.btnSuuti3.TabIndex = 218
        Me.btnSuuti3.TabStop = False
        Me.btnSuuti3.Text = "3"
        Me.btnSuuti3.UseVisualStyleBackColor = True
        '
        'btnSuuti7
        '
        Me.btnSuuti7.BackColor = System.Drawing.Color.DarkGray
        Me.btnSuuti7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuuti7.Location = New System.Drawing.Point(80, 171)
        Me.btnSuuti7.Name = "btnSuuti7"
        Me.btnSuuti7.Size = New System.Drawing.Size(40, 40)
        Me.btnSuuti7.TabIndex = 218
        Me.btnSuuti7.TabStop = False
        Me.btnSuuti7.Text = "7"
        Me.btnSuuti7.UseVisualStyleBackColor = True
        '
        'btnSuuti6
        '
        Me.btnSuuti6.BackColor = System.Drawing.Color.DarkGray
        Me.btnSuuti6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuuti6.Location = New System.Drawing.Point(34, 171)
        Me.btnSuuti6.Name = "btnSuuti6"
        Me.btnSuuti6.Size = New System.Drawing.Size(40, 40)
        Me.btnSuuti6.TabIndex = 218
        Me.btnSuuti6.TabStop = False
        Me.btnSuuti6.Text = "6"
        Me.btnSuuti6.UseVisualStyleBackColor = True
        '
        'btnSuuti2
        '
        Me.btnSuuti2.BackColor = System.Drawing.Color.DarkGray
        Me.btnSuuti2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuuti2.Location = New System.Drawing.Point(80, 125)
        Me.btnSuuti2.Name = "btnSuuti2"
        Me.btnSuuti2.Size = New System.Drawing.Size(40, 40)
        Me.btnSuuti2.TabIndex = 218
        Me.btnSuuti2.TabStop = False
        Me.btnSuuti2.Text = "2"
        Me.btnSuuti2.UseVisualStyleBackColor = True
        '
        'btnSuuti1
        '
        Me.btnSuuti1.BackColor = System.Drawing.Color.DarkGray
        Me.btnSuuti1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSuuti1.Location = New System.Drawing.Point(34, 125)
        Me.btnSuuti1.Name = "btnSuuti1"
        Me.btnSuuti1.Size = New System.Drawing.Size(40, 40)
        Me.btnSuuti1.TabIndex = 218
        Me.btnSuuti1.TabStop = False
        Me.btnSuuti1.Text = "1"
        Me.btnSuuti1.UseVisualStyleBackColor = True
        '
        'btnCancle
        '
        Me.btnCancle.BackColor = System.Drawing.Color.Silver
        Me.btnCancle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancle.Location = New System.Drawing.Point(465, 71)
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.Size = New System.Drawing.Size(54, 35)
        Me.btnCancle.TabIndex = 217
        Me.btnCancle.Text = "取消"
        Me.btnCancle.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnExit.BackColor = System.Drawing.Color.Silver
        Me.btnExit.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExit.Location = New System.Drawing.Point(9, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(150, 50)
        Me.btnExit.TabIndex = 17
        Me.btnExit.TabStop = False
        Me.btnExit.Tag = "2"
        Me.btnExit.Text = "戻る"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.BackColor = System.Drawing.Color.LightCoral
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(425, 6)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 50)
        Me.btnOK.TabIndex = 16
        Me.btnOK.TabStop = False
        Me.btnOK.Tag = "2"
        Me.btnOK.Text = "確定"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'chkKuniSelect
        '
        Me.chkKuniSelect.BackColor = System.Drawing.Color.DarkGray
        Me.chkKuniSelect.Location = New System.Drawing.Point(320, 125)
        Me.chkKuniSelect.Name = "chkKuniSelect"
        Me.chkKuniSelect.Size = New System.Drawing.Size(188, 86)
        Me.chkKuniSelect.TabIndex = 245
        Me.chkKuniSelect.TabStop = False
        Me.chkKuniSelect.Tag = "国"
        Me.chkKuniSelect.Text = "国"
        Me.chkKuniSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkKuniSelect.UseVisualStyleBackColor = True
        '
        'FormC600
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(587, 711)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkKuniSelect)
        Me.Controls.Add(Me.txtboxSikyoku)
        Me.Controls.Add(Me.txtboxEria)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnSuuti0)
        Me.Controls.Add(Me.btnSuuti5)
        Me.Controls.Add(Me.btnSuuti9)
        Me.Controls.Add(Me.btnSuuti4)
        Me.Controls.Add(Me.btnSuuti8)
        Me.Controls.Add(Me.btnSuuti3)
        Me.Controls.Add(Me.btnSuuti7)
        Me.Controls.Add(Me.btnSuuti6)
        Me.Controls.Add(Me.btnSuuti2)
        Me.Controls.Add(Me.btnSuuti1)
        Me.Controls.Add(Me.btnCancle)
        Me.Controls.Add(Me.lblDakokuTaisyou)
        Me.Controls.Add(Me.lblDakoku1)
        Me.Controls.Add(Me.txtDakokuTaisyouData)
        Me.Controls.Add(Me.lblDakoku2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label7)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormC600"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "C600：車台番号職権打刻コード入力"
        Me.Panel1.ResumeLayout(False)
        Me.txtboxEria.ResumeLayout(False)
        Me.txtboxSikyoku.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnOK As navi_app.common.ShadowButton
    Friend WithEvents btnExit As navi_app.common.ShadowButton
    Protected WithEvents lblDakokuTaisyou As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDakoku1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDakoku2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDakokuTaisyouData As System.Windows.Forms.TextBox
    Friend WithEvents btnCancle As navi_app.common.ShadowButton
    Friend WithEvents btnSuuti1 As navi_app.common.ShadowButton
    Friend WithEvents btnSuuti2 As navi_app.common.ShadowButton
    Friend WithEvents btnSuuti3 As navi_app.common.ShadowButton
    Friend WithEvents btnSuuti4 As navi_app.common.ShadowButton
    Friend WithEvents btnSuuti5 As navi_app.common.ShadowButton
    Friend WithEvents btnSuuti6 As navi_app.common.ShadowButton
    Friend WithEvents btnSuuti0 As navi_app.common.ShadowButton
    Friend WithEvents btnSuuti7 As navi_app.common.ShadowButton
    Friend WithEvents btnSuuti8 As navi_app.common.ShadowButton
    Friend WithEvents btnSuuti9 As navi_app.common.ShadowButton
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents txtboxEria As System.Windows.Forms.Panel
    Friend WithEvents rbbOkinawa As navi_app.common.ShadowCheckBox
    Friend WithEvents rbbKantou As navi_app.common.ShadowCheckBox
    Friend WithEvents rbbCyuubu As navi_app.common.ShadowCheckBox
    Friend WithEvents rbbTohoku As navi_app.common.ShadowCheckBox
    Friend WithEvents rbbKyuusyuu As navi_app.common.ShadowCheckBox
    Friend WithEvents rbbHokkaidou As navi_app.common.ShadowCheckBox
    Friend WithEvents rbbHokurikuSinetsu As navi_app.common.ShadowCheckBox
    Friend WithEvents rbbSikoku As navi_app.common.ShadowCheckBox
    Friend WithEvents rbbKinki As navi_app.common.ShadowCheckBox
    Friend WithEvents rbbCyuugoku As navi_app.common.ShadowCheckBox
    Friend WithEvents txtboxSikyoku As System.Windows.Forms.Panel
    Friend WithEvents chkSikyoku21 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku3 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku22 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku1 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku23 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku11 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku24 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku2 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku25 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku12 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku16 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku6 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku17 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku13 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku18 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku7 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku19 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku4 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku20 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku14 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku10 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku8 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku15 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku9 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkSikyoku5 As navi_app.common.ShadowCheckBox
    Friend WithEvents chkKuniSelect As navi_app.common.ShadowCheckBox
End Class
