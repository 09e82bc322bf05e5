Partial Class ER150
    Inherits BaseForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnBack = New navi_app.common.ShadowButton()
        Me.pnlPage1 = New System.Windows.Forms.Panel()
        Me.cmbShadaiNoCd = New System.Windows.Forms.ComboBox()
        Me.lblShokken7 = New System.Windows.Forms.Label()
        Me.cmbNR7 = New System.Windows.Forms.ComboBox()
        Me.txtSerial7 = New System.Windows.Forms.TextBox()
        Me.txtShamei7 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd7 = New System.Windows.Forms.TextBox()
        Me.cmbShokken7 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki7 = New System.Windows.Forms.ComboBox()
        Me.lblShokken6 = New System.Windows.Forms.Label()
        Me.cmbNR6 = New System.Windows.Forms.ComboBox()
        Me.txtSerial6 = New System.Windows.Forms.TextBox()
        Me.txtShamei6 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd6 = New System.Windows.Forms.TextBox()
        Me.cmbShokken6 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki6 = New System.Windows.Forms.ComboBox()
        Me.lblShokken5 = New System.Windows.Forms.Label()
        Me.cmbNR5 = New System.Windows.Forms.ComboBox()
        Me.txtSerial5 = New System.Windows.Forms.TextBox()
        Me.txtShamei5 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd5 = New System.Windows.Forms.TextBox()
        Me.cmbShokken5 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki5 = New System.Windows.Forms.ComboBox()
        Me.lblShokken4 = New System.Windows.Forms.Label()
        Me.cmbNR4 = New System.Windows.Forms.ComboBox()
        Me.txtSerial4 = New System.Windows.Forms.TextBox()
        Me.txtShamei4 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd4 = New System.Windows.Forms.TextBox()
        Me.cmbShokken4 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki4 = New System.Windows.Forms.ComboBox()
        Me.lblShokken3 = New System.Windows.Forms.Label()
        Me.cmbNR3 = New System.Windows.Forms.ComboBox()
        Me.txtSerial3 = New System.Windows.Forms.TextBox()
        Me.txtShamei3 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd3 = New System.Windows.Forms.TextBox()
        Me.cmbShokken3 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki3 = New System.Windows.Forms.ComboBox()
        Me.lblShokken2 = New System.Windows.Forms.Label()
        Me.cmbNR2 = New System.Windows.Forms.ComboBox()
        Me.txtSerial2 = New System.Windows.Forms.TextBox()
        Me.txtShamei2 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd2 = New System.Windows.Forms.TextBox()
        Me.cmbShokken2 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki2 = New System.Windows.Forms.ComboBox()
        Me.lblShadaiNoCd = New System.Windows.Forms.Label()
        Me.lblShokken1 = New System.Windows.Forms.Label()
        Me.cmbNR1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSerial1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtShamei1 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd1 = New System.Windows.Forms.TextBox()
        Me.txtShadaiNo = New System.Windows.Forms.TextBox()
        Me.rdoKeninShu2 = New navi_app.common.ShadowRadioButton()
        Me.rdoKeninShu1 = New navi_app.common.ShadowRadioButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbShokken1 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki1 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtKanriNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.pnlPage2Bottom = New System.Windows.Forms.Panel()
        Me.txtMoushiokuri = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnRegistration = New navi_app.common.ShadowButton()
        Me.btnOutput = New navi_app.common.ShadowButton()
        Me.btnPrevious = New navi_app.common.ShadowButton()
        Me.btnNext = New navi_app.common.ShadowButton()
        Me.lblPage = New System.Windows.Forms.Label()
        Me.pnlPage2Top = New System.Windows.Forms.Panel()
        Me.lblShokken14 = New System.Windows.Forms.Label()
        Me.cmbNR14 = New System.Windows.Forms.ComboBox()
        Me.txtSerial14 = New System.Windows.Forms.TextBox()
        Me.txtShamei14 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd14 = New System.Windows.Forms.TextBox()
        Me.cmbShokken14 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki14 = New System.Windows.Forms.ComboBox()
        Me.lblShokken13 = New System.Windows.Forms.Label()
        Me.cmbNR13 = New System.Windows.Forms.ComboBox()
        Me.txtSerial13 = New System.Windows.Forms.TextBox()
        Me.txtShamei13 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd13 = New System.Windows.Forms.TextBox()
        Me.cmbShokken13 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki13 = New System.Windows.Forms.ComboBox()
        Me.lblShokken12 = New System.Windows.Forms.Label()
        Me.cmbNR12 = New System.Windows.Forms.ComboBox()
        Me.txtSerial12 = New System.Windows.Forms.TextBox()
        Me.txtShamei12 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd12 = New System.Windows.Forms.TextBox()
        Me.cmbShokken12 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki12 = New System.Windows.Forms.ComboBox()
        Me.lblShokken11 = New System.Windows.Forms.Label()
        Me.cmbNR11 = New System.Windows.Forms.ComboBox()
        Me.txtSerial11 = New System.Windows.Forms.TextBox()
        Me.txtShamei11 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd11 = New System.Windows.Forms.TextBox()
        Me.cmbShokken11 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki11 = New System.Windows.Forms.ComboBox()
        Me.lblShokken10 = New System.Windows.Forms.Label()
        Me.cmbNR10 = New System.Windows.Forms.ComboBox()
        Me.txtSerial10 = New System.Windows.Forms.TextBox()
        Me.txtShamei10 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd10 = New System.Windows.Forms.TextBox()
        Me.cmbShokken10 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki10 = New System.Windows.Forms.ComboBox()
        Me.lblShokken9 = New System.Windows.Forms.Label()
        Me.cmbNR9 = New System.Windows.Forms.ComboBox()
        Me.txtSerial9 = New System.Windows.Forms.TextBox()
        Me.txtShamei9 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd9 = New System.Windows.Forms.TextBox()
        Me.cmbShokken9 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki9 = New System.Windows.Forms.ComboBox()
        Me.lblShokken8 = New System.Windows.Forms.Label()
        Me.cmbNR8 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSerial8 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtShamei8 = New System.Windows.Forms.TextBox()
        Me.txtShameiCd8 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbShokken8 = New System.Windows.Forms.ComboBox()
        Me.cmbKatashiki8 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.pnlPage1.SuspendLayout()
        Me.pnlPage2Bottom.SuspendLayout()
        Me.pnlPage2Top.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Silver
        Me.btnBack.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnBack.ForeColor = System.Drawing.Color.Black
        Me.btnBack.Location = New System.Drawing.Point(22, 644)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 50)
        Me.btnBack.TabIndex = 200
        Me.btnBack.Text = "戻る"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'pnlPage1
        '
        Me.pnlPage1.BackColor = System.Drawing.Color.White
        Me.pnlPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPage1.Controls.Add(Me.cmbShadaiNoCd)
        Me.pnlPage1.Controls.Add(Me.lblShokken7)
        Me.pnlPage1.Controls.Add(Me.cmbNR7)
        Me.pnlPage1.Controls.Add(Me.txtSerial7)
        Me.pnlPage1.Controls.Add(Me.txtShamei7)
        Me.pnlPage1.Controls.Add(Me.txtShameiCd7)
        Me.pnlPage1.Controls.Add(Me.cmbShokken7)
        Me.pnlPage1.Controls.Add(Me.cmbKatashiki7)
        Me.pnlPage1.Controls.Add(Me.lblShokken6)
        Me.pnlPage1.Controls.Add(Me.cmbNR6)
        Me.pnlPage1.Controls.Add(Me.txtSerial6)
        Me.pnlPage1.Controls.Add(Me.txtShamei6)
        Me.pnlPage1.Controls.Add(Me.txtShameiCd6)
        Me.pnlPage1.Controls.Add(Me.cmbShokken6)
        Me.pnlPage1.Controls.Add(Me.cmbKatashiki6)
        Me.pnlPage1.Controls.Add(Me.lblShokken5)
        Me.pnlPage1.Controls.Add(Me.cmbNR5)
        Me.pnlPage1.Controls.Add(Me.txtSerial5)
        Me.pnlPage1.Controls.Add(Me.txtShamei5)
        Me.pnlPage1.Controls.Add(Me.txtShameiCd5)
        Me.pnlPage1.Controls.Add(Me.cmbShokken5)
        Me.pnlPage1.Controls.Add(Me.cmbKatashiki5)
        Me.pnlPage1.Controls.Add(Me.lblShokken4)
        Me.pnlPage1.Controls.Add(Me.cmbNR4)
        Me.pnlPage1.Controls.Add(Me.txtSerial4)
        Me.pnlPage1.Controls.Add(Me.txtShamei4)
        Me.pnlPage1.Controls.Add(Me.txtShameiCd4)
        Me.pnlPage1.Controls.Add(Me.cmbShokken4)
        Me.pnlPage1.Controls.Add(Me.cmbKatashiki4)
        Me.pnlPage1.Controls.Add(Me.lblShokken3)
        Me.pnlPage1.Controls.Add(Me.cmbNR3)
        Me.pnlPage1.Controls.Add(Me.txtSerial3)
        Me.pnlPage1.Controls.Add(Me.txtShamei3)
        Me.pnlPage1.Controls.Add(Me.txtShameiCd3)
        Me.pnlPage1.Controls.Add(Me.cmbShokken3)
        Me.pnlPage1.Controls.Add(Me.cmbKatashiki3)
        Me.pnlPage1.Controls.Add(Me.lblShokken2)
        Me.pnlPage1.Controls.Add(Me.cmbNR2)
        Me.pnlPage1.Controls.Add(Me.txtSerial2)
        Me.pnlPage1.Controls.Add(Me.txtShamei2)
        Me.pnlPage1.Controls.Add(Me.txtShameiCd2)
        Me.pnlPage1.Controls.Add(Me.cmbShokken2)
        Me.pnlPage1.Controls.Add(Me.cmbKatashiki2)
        Me.pnlPage1.Controls.Add(Me.lblShadaiNoCd)
        Me.pnlPage1.Controls.Add(Me.lblShokken1)
        Me.pnlPage1.Controls.Add(Me.cmbNR1)
        Me.pnlPage1.Controls.Add(Me.Label6)
        Me.pnlPage1.Controls.Add(Me.txtSerial1)
        Me.pnlPage1.Controls.Add(Me.Label2)
        Me.pnlPage1.Controls.Add(Me.txtShamei1)
        Me.pnlPage1.Controls.Add(Me.txtShameiCd1)
        Me.pnlPage1.Controls.Add(Me.txtShadaiNo)
        Me.pnlPage1.Controls.Add(Me.rdoKeninShu2)
        Me.pnlPage1.Controls.Add(Me.rdoKeninShu1)
        Me.pnlPage1.Controls.Add(Me.Label29)
        Me.pnlPage1.Controls.Add(Me.cmbShokken1)
        Me.pnlPage1.Controls.Add(Me.cmbKatashiki1)
        Me.pnlPage1.Controls.Add(Me.Label30)
        Me.pnlPage1.Controls.Add(Me.txtKanriNo)
        Me.pnlPage1.Controls.Add(Me.Label1)
        Me.pnlPage1.Controls.Add(Me.Label23)
        Me.pnlPage1.Location = New System.Drawing.Point(22, 53)
        Me.pnlPage1.Name = "pnlPage1"
        Me.pnlPage1.Size = New System.Drawing.Size(971, 585)
        Me.pnlPage1.TabIndex = 1
        '
        'cmbShadaiNoCd
        '
        Me.cmbShadaiNoCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShadaiNoCd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShadaiNoCd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShadaiNoCd.FormattingEnabled = True
        Me.cmbShadaiNoCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShadaiNoCd.Location = New System.Drawing.Point(412, 47)
        Me.cmbShadaiNoCd.MaxLength = 2
        Me.cmbShadaiNoCd.Name = "cmbShadaiNoCd"
        Me.cmbShadaiNoCd.Size = New System.Drawing.Size(69, 24)
        Me.cmbShadaiNoCd.TabIndex = 4
        Me.cmbShadaiNoCd.Tag = "17"
        '
        'lblShokken7
        '
        Me.lblShokken7.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken7.Location = New System.Drawing.Point(812, 414)
        Me.lblShokken7.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken7.Name = "lblShokken7"
        Me.lblShokken7.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken7.TabIndex = 547
        Me.lblShokken7.Tag = "16"
        Me.lblShokken7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR7
        '
        Me.cmbNR7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR7.FormattingEnabled = True
        Me.cmbNR7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR7.Location = New System.Drawing.Point(871, 414)
        Me.cmbNR7.MaxLength = 1
        Me.cmbNR7.Name = "cmbNR7"
        Me.cmbNR7.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR7.TabIndex = 48
        Me.cmbNR7.Tag = "23"
        '
        'txtSerial7
        '
        Me.txtSerial7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial7.Location = New System.Drawing.Point(569, 415)
        Me.txtSerial7.MaxLength = serialByteValue
        Me.txtSerial7.Name = "txtSerial7"
        Me.txtSerial7.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial7.TabIndex = 47
        Me.txtSerial7.Tag = "18"
        '
        'txtShamei7
        '
        Me.txtShamei7.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei7.Enabled = False
        Me.txtShamei7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei7.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei7.Location = New System.Drawing.Point(54, 414)
        Me.txtShamei7.MaxLength = 40
        Me.txtShamei7.Name = "txtShamei7"
        Me.txtShamei7.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei7.TabIndex = 44
        Me.txtShamei7.Tag = "13"
        '
        'txtShameiCd7
        '
        Me.txtShameiCd7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd7.Location = New System.Drawing.Point(9, 414)
        Me.txtShameiCd7.MaxLength = 3
        Me.txtShameiCd7.Name = "txtShameiCd7"
        Me.txtShameiCd7.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd7.TabIndex = 43
        Me.txtShameiCd7.Tag = "50"
        '
        'cmbShokken7
        '
        Me.cmbShokken7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken7.FormattingEnabled = True
        Me.cmbShokken7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken7.Location = New System.Drawing.Point(500, 414)
        Me.cmbShokken7.MaxLength = 1
        Me.cmbShokken7.Name = "cmbShokken7"
        Me.cmbShokken7.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken7.TabIndex = 46
        Me.cmbShokken7.Tag = "7"
        '
        'cmbKatashiki7
        '
        Me.cmbKatashiki7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki7.FormattingEnabled = True
        Me.cmbKatashiki7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki7.Location = New System.Drawing.Point(412, 414)
        Me.cmbKatashiki7.MaxLength = 1
        Me.cmbKatashiki7.Name = "cmbKatashiki7"
        Me.cmbKatashiki7.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki7.TabIndex = 45
        Me.cmbKatashiki7.Tag = "6"
        '
        'lblShokken6
        '
        Me.lblShokken6.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken6.Location = New System.Drawing.Point(812, 361)
        Me.lblShokken6.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken6.Name = "lblShokken6"
        Me.lblShokken6.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken6.TabIndex = 540
        Me.lblShokken6.Tag = "16"
        Me.lblShokken6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR6
        '
        Me.cmbNR6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR6.FormattingEnabled = True
        Me.cmbNR6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR6.Location = New System.Drawing.Point(871, 361)
        Me.cmbNR6.MaxLength = 1
        Me.cmbNR6.Name = "cmbNR6"
        Me.cmbNR6.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR6.TabIndex = 42
        Me.cmbNR6.Tag = "23"
        '
        'txtSerial6
        '
        Me.txtSerial6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial6.Location = New System.Drawing.Point(569, 362)
        Me.txtSerial6.MaxLength = serialByteValue
        Me.txtSerial6.Name = "txtSerial6"
        Me.txtSerial6.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial6.TabIndex = 41
        Me.txtSerial6.Tag = "18"
        '
        'txtShamei6
        '
        Me.txtShamei6.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei6.Enabled = False
        Me.txtShamei6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei6.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei6.Location = New System.Drawing.Point(54, 361)
        Me.txtShamei6.MaxLength = 40
        Me.txtShamei6.Name = "txtShamei6"
        Me.txtShamei6.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei6.TabIndex = 38
        Me.txtShamei6.Tag = "13"
        '
        'txtShameiCd6
        '
        Me.txtShameiCd6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd6.Location = New System.Drawing.Point(9, 361)
        Me.txtShameiCd6.MaxLength = 3
        Me.txtShameiCd6.Name = "txtShameiCd6"
        Me.txtShameiCd6.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd6.TabIndex = 37
        Me.txtShameiCd6.Tag = "43"
        '
        'cmbShokken6
        '
        Me.cmbShokken6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken6.FormattingEnabled = True
        Me.cmbShokken6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken6.Location = New System.Drawing.Point(500, 361)
        Me.cmbShokken6.MaxLength = 1
        Me.cmbShokken6.Name = "cmbShokken6"
        Me.cmbShokken6.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken6.TabIndex = 40
        Me.cmbShokken6.Tag = "7"
        '
        'cmbKatashiki6
        '
        Me.cmbKatashiki6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki6.FormattingEnabled = True
        Me.cmbKatashiki6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki6.Location = New System.Drawing.Point(412, 361)
        Me.cmbKatashiki6.MaxLength = 1
        Me.cmbKatashiki6.Name = "cmbKatashiki6"
        Me.cmbKatashiki6.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki6.TabIndex = 39
        Me.cmbKatashiki6.Tag = "6"
        '
        'lblShokken5
        '
        Me.lblShokken5.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken5.Location = New System.Drawing.Point(812, 308)
        Me.lblShokken5.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken5.Name = "lblShokken5"
        Me.lblShokken5.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken5.TabIndex = 533
        Me.lblShokken5.Tag = "16"
        Me.lblShokken5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR5
        '
        Me.cmbNR5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR5.FormattingEnabled = True
        Me.cmbNR5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR5.Location = New System.Drawing.Point(871, 308)
        Me.cmbNR5.MaxLength = 1
        Me.cmbNR5.Name = "cmbNR5"
        Me.cmbNR5.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR5.TabIndex = 36
        Me.cmbNR5.Tag = "23"
        '
        'txtSerial5
        '
        Me.txtSerial5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial5.Location = New System.Drawing.Point(569, 309)
        Me.txtSerial5.MaxLength = serialByteValue
        Me.txtSerial5.Name = "txtSerial5"
        Me.txtSerial5.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial5.TabIndex = 35
        Me.txtSerial5.Tag = "18"
        '
        'txtShamei5
        '
        Me.txtShamei5.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei5.Enabled = False
        Me.txtShamei5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei5.Location = New System.Drawing.Point(54, 308)
        Me.txtShamei5.MaxLength = 40
        Me.txtShamei5.Name = "txtShamei5"
        Me.txtShamei5.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei5.TabIndex = 32
        Me.txtShamei5.Tag = "13"
        '
        'txtShameiCd5
        '
        Me.txtShameiCd5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd5.Location = New System.Drawing.Point(9, 308)
        Me.txtShameiCd5.MaxLength = 3
        Me.txtShameiCd5.Name = "txtShameiCd5"
        Me.txtShameiCd5.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd5.TabIndex = 31
        Me.txtShameiCd5.Tag = "36"
        '
        'cmbShokken5
        '
        Me.cmbShokken5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken5.FormattingEnabled = True
        Me.cmbShokken5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken5.Location = New System.Drawing.Point(500, 308)
        Me.cmbShokken5.MaxLength = 1
        Me.cmbShokken5.Name = "cmbShokken5"
        Me.cmbShokken5.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken5.TabIndex = 34
        Me.cmbShokken5.Tag = "7"
        '
        'cmbKatashiki5
        '
        Me.cmbKatashiki5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki5.FormattingEnabled = True
        Me.cmbKatashiki5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki5.Location = New System.Drawing.Point(412, 308)
        Me.cmbKatashiki5.MaxLength = 1
        Me.cmbKatashiki5.Name = "cmbKatashiki5"
        Me.cmbKatashiki5.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki5.TabIndex = 33
        Me.cmbKatashiki5.Tag = "6"
        '
        'lblShokken4
        '
        Me.lblShokken4.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken4.Location = New System.Drawing.Point(812, 255)
        Me.lblShokken4.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken4.Name = "lblShokken4"
        Me.lblShokken4.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken4.TabIndex = 526
        Me.lblShokken4.Tag = "16"
        Me.lblShokken4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR4
        '
        Me.cmbNR4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR4.FormattingEnabled = True
        Me.cmbNR4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR4.Location = New System.Drawing.Point(871, 255)
        Me.cmbNR4.MaxLength = 1
        Me.cmbNR4.Name = "cmbNR4"
        Me.cmbNR4.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR4.TabIndex = 30
        Me.cmbNR4.Tag = "23"
        '
        'txtSerial4
        '
        Me.txtSerial4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial4.Location = New System.Drawing.Point(569, 256)
        Me.txtSerial4.MaxLength = serialByteValue
        Me.txtSerial4.Name = "txtSerial4"
        Me.txtSerial4.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial4.TabIndex = 29
        Me.txtSerial4.Tag = "18"
        '
        'txtShamei4
        '
        Me.txtShamei4.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei4.Enabled = False
        Me.txtShamei4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei4.Location = New System.Drawing.Point(54, 255)
        Me.txtShamei4.MaxLength = 40
        Me.txtShamei4.Name = "txtShamei4"
        Me.txtShamei4.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei4.TabIndex = 26
        Me.txtShamei4.Tag = "13"
        '
        'txtShameiCd4
        '
        Me.txtShameiCd4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd4.Location = New System.Drawing.Point(9, 255)
        Me.txtShameiCd4.MaxLength = 3
        Me.txtShameiCd4.Name = "txtShameiCd4"
        Me.txtShameiCd4.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd4.TabIndex = 25
        Me.txtShameiCd4.Tag = "29"
        '
        'cmbShokken4
        '
        Me.cmbShokken4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken4.FormattingEnabled = True
        Me.cmbShokken4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken4.Location = New System.Drawing.Point(500, 255)
        Me.cmbShokken4.MaxLength = 1
        Me.cmbShokken4.Name = "cmbShokken4"
        Me.cmbShokken4.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken4.TabIndex = 28
        Me.cmbShokken4.Tag = "7"
        '
        'cmbKatashiki4
        '
        Me.cmbKatashiki4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki4.FormattingEnabled = True
        Me.cmbKatashiki4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki4.Location = New System.Drawing.Point(412, 255)
        Me.cmbKatashiki4.MaxLength = 1
        Me.cmbKatashiki4.Name = "cmbKatashiki4"
        Me.cmbKatashiki4.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki4.TabIndex = 27
        Me.cmbKatashiki4.Tag = "6"
        '
        'lblShokken3
        '
        Me.lblShokken3.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken3.Location = New System.Drawing.Point(812, 204)
        Me.lblShokken3.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken3.Name = "lblShokken3"
        Me.lblShokken3.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken3.TabIndex = 519
        Me.lblShokken3.Tag = "16"
        Me.lblShokken3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR3
        '
        Me.cmbNR3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR3.FormattingEnabled = True
        Me.cmbNR3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR3.Location = New System.Drawing.Point(871, 204)
        Me.cmbNR3.MaxLength = 1
        Me.cmbNR3.Name = "cmbNR3"
        Me.cmbNR3.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR3.TabIndex = 24
        Me.cmbNR3.Tag = "23"
        '
        'txtSerial3
        '
        Me.txtSerial3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial3.Location = New System.Drawing.Point(569, 205)
        Me.txtSerial3.MaxLength = serialByteValue
        Me.txtSerial3.Name = "txtSerial3"
        Me.txtSerial3.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial3.TabIndex = 23
        Me.txtSerial3.Tag = "18"
        '
        'txtShamei3
        '
        Me.txtShamei3.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei3.Enabled = False
        Me.txtShamei3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei3.Location = New System.Drawing.Point(54, 204)
        Me.txtShamei3.MaxLength = 40
        Me.txtShamei3.Name = "txtShamei3"
        Me.txtShamei3.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei3.TabIndex = 20
        Me.txtShamei3.Tag = "13"
        '
        'txtShameiCd3
        '
        Me.txtShameiCd3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd3.Location = New System.Drawing.Point(9, 204)
        Me.txtShameiCd3.MaxLength = 3
        Me.txtShameiCd3.Name = "txtShameiCd3"
        Me.txtShameiCd3.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd3.TabIndex = 19
        Me.txtShameiCd3.Tag = "22"
        '
        'cmbShokken3
        '
        Me.cmbShokken3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken3.FormattingEnabled = True
        Me.cmbShokken3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken3.Location = New System.Drawing.Point(500, 204)
        Me.cmbShokken3.MaxLength = 1
        Me.cmbShokken3.Name = "cmbShokken3"
        Me.cmbShokken3.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken3.TabIndex = 22
        Me.cmbShokken3.Tag = "7"
        '
        'cmbKatashiki3
        '
        Me.cmbKatashiki3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki3.FormattingEnabled = True
        Me.cmbKatashiki3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki3.Location = New System.Drawing.Point(412, 204)
        Me.cmbKatashiki3.MaxLength = 1
        Me.cmbKatashiki3.Name = "cmbKatashiki3"
        Me.cmbKatashiki3.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki3.TabIndex = 21
        Me.cmbKatashiki3.Tag = "6"
        '
        'lblShokken2
        '
        Me.lblShokken2.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken2.Location = New System.Drawing.Point(812, 151)
        Me.lblShokken2.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken2.Name = "lblShokken2"
        Me.lblShokken2.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken2.TabIndex = 512
        Me.lblShokken2.Tag = "16"
        Me.lblShokken2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR2
        '
        Me.cmbNR2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR2.FormattingEnabled = True
        Me.cmbNR2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR2.Location = New System.Drawing.Point(871, 151)
        Me.cmbNR2.MaxLength = 1
        Me.cmbNR2.Name = "cmbNR2"
        Me.cmbNR2.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR2.TabIndex = 18
        Me.cmbNR2.Tag = "23"
        '
        'txtSerial2
        '
        Me.txtSerial2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial2.Location = New System.Drawing.Point(569, 152)
        Me.txtSerial2.MaxLength = serialByteValue
        Me.txtSerial2.Name = "txtSerial2"
        Me.txtSerial2.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial2.TabIndex = 17
        Me.txtSerial2.Tag = "18"
        '
        'txtShamei2
        '
        Me.txtShamei2.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei2.Enabled = False
        Me.txtShamei2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei2.Location = New System.Drawing.Point(54, 151)
        Me.txtShamei2.MaxLength = 40
        Me.txtShamei2.Name = "txtShamei2"
        Me.txtShamei2.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei2.TabIndex = 14
        Me.txtShamei2.Tag = "13"
        '
        'txtShameiCd2
        '
        Me.txtShameiCd2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd2.Location = New System.Drawing.Point(9, 151)
        Me.txtShameiCd2.MaxLength = 3
        Me.txtShameiCd2.Name = "txtShameiCd2"
        Me.txtShameiCd2.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd2.TabIndex = 13
        Me.txtShameiCd2.Tag = "15"
        '
        'cmbShokken2
        '
        Me.cmbShokken2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken2.FormattingEnabled = True
        Me.cmbShokken2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken2.Location = New System.Drawing.Point(500, 151)
        Me.cmbShokken2.MaxLength = 1
        Me.cmbShokken2.Name = "cmbShokken2"
        Me.cmbShokken2.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken2.TabIndex = 16
        Me.cmbShokken2.Tag = "7"
        '
        'cmbKatashiki2
        '
        Me.cmbKatashiki2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki2.FormattingEnabled = True
        Me.cmbKatashiki2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki2.Location = New System.Drawing.Point(412, 151)
        Me.cmbKatashiki2.MaxLength = 1
        Me.cmbKatashiki2.Name = "cmbKatashiki2"
        Me.cmbKatashiki2.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki2.TabIndex = 15
        Me.cmbKatashiki2.Tag = "6"
        '
        'lblShadaiNoCd
        '
        Me.lblShadaiNoCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShadaiNoCd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShadaiNoCd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShadaiNoCd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShadaiNoCd.Location = New System.Drawing.Point(685, 47)
        Me.lblShadaiNoCd.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShadaiNoCd.Name = "lblShadaiNoCd"
        Me.lblShadaiNoCd.Size = New System.Drawing.Size(53, 23)
        Me.lblShadaiNoCd.TabIndex = 501
        Me.lblShadaiNoCd.Tag = "16"
        Me.lblShadaiNoCd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblShokken1
        '
        Me.lblShokken1.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken1.Location = New System.Drawing.Point(812, 101)
        Me.lblShokken1.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken1.Name = "lblShokken1"
        Me.lblShokken1.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken1.TabIndex = 501
        Me.lblShokken1.Tag = "16"
        Me.lblShokken1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR1
        '
        Me.cmbNR1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR1.FormattingEnabled = True
        Me.cmbNR1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR1.Location = New System.Drawing.Point(871, 101)
        Me.cmbNR1.MaxLength = 1
        Me.cmbNR1.Name = "cmbNR1"
        Me.cmbNR1.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR1.TabIndex = 12
        Me.cmbNR1.Tag = "23"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label6.Location = New System.Drawing.Point(876, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 79
        Me.Label6.Text = "NR有無"
        '
        'txtSerial1
        '
        Me.txtSerial1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial1.Location = New System.Drawing.Point(569, 102)
        Me.txtSerial1.MaxLength = serialByteValue
        Me.txtSerial1.Name = "txtSerial1"
        Me.txtSerial1.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial1.TabIndex = 11
        Me.txtSerial1.Tag = "18"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label2.Location = New System.Drawing.Point(6, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "車名"
        '
        'txtShamei1
        '
        Me.txtShamei1.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei1.Enabled = False
        Me.txtShamei1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei1.Location = New System.Drawing.Point(54, 101)
        Me.txtShamei1.MaxLength = 40
        Me.txtShamei1.Name = "txtShamei1"
        Me.txtShamei1.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei1.TabIndex = 8
        Me.txtShamei1.Tag = "13"
        '
        'txtShameiCd1
        '
        Me.txtShameiCd1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd1.Location = New System.Drawing.Point(9, 101)
        Me.txtShameiCd1.MaxLength = 3
        Me.txtShameiCd1.Name = "txtShameiCd1"
        Me.txtShameiCd1.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd1.TabIndex = 7
        Me.txtShameiCd1.Tag = "8"
        '
        'txtShadaiNo
        '
        Me.txtShadaiNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShadaiNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShadaiNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShadaiNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShadaiNo.Location = New System.Drawing.Point(484, 47)
        Me.txtShadaiNo.MaxLength = 23
        Me.txtShadaiNo.Name = "txtShadaiNo"
        Me.txtShadaiNo.Size = New System.Drawing.Size(197, 23)
        Me.txtShadaiNo.TabIndex = 5
        Me.txtShadaiNo.Tag = "15"
        '
        'rdoKeninShu2
        '
        Me.rdoKeninShu2.BackColor = System.Drawing.Color.Silver
        Me.rdoKeninShu2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoKeninShu2.Location = New System.Drawing.Point(182, 21)
        Me.rdoKeninShu2.Name = "rdoKeninShu2"
        Me.rdoKeninShu2.Size = New System.Drawing.Size(150, 50)
        Me.rdoKeninShu2.TabIndex = 3
        Me.rdoKeninShu2.TabStop = True
        Me.rdoKeninShu2.Tag = "5"
        Me.rdoKeninShu2.Text = "被牽引車"
        Me.rdoKeninShu2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoKeninShu2.UseVisualStyleBackColor = False
        '
        'rdoKeninShu1
        '
        Me.rdoKeninShu1.BackColor = System.Drawing.Color.Silver
        Me.rdoKeninShu1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoKeninShu1.Location = New System.Drawing.Point(21, 21)
        Me.rdoKeninShu1.Name = "rdoKeninShu1"
        Me.rdoKeninShu1.Size = New System.Drawing.Size(150, 50)
        Me.rdoKeninShu1.TabIndex = 2
        Me.rdoKeninShu1.TabStop = True
        Me.rdoKeninShu1.Tag = "5"
        Me.rdoKeninShu1.Text = "牽引車"
        Me.rdoKeninShu1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoKeninShu1.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label29.Location = New System.Drawing.Point(407, 82)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 16)
        Me.Label29.TabIndex = 73
        Me.Label29.Text = "型式の種類"
        '
        'cmbShokken1
        '
        Me.cmbShokken1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken1.FormattingEnabled = True
        Me.cmbShokken1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken1.Location = New System.Drawing.Point(500, 101)
        Me.cmbShokken1.MaxLength = 1
        Me.cmbShokken1.Name = "cmbShokken1"
        Me.cmbShokken1.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken1.TabIndex = 10
        Me.cmbShokken1.Tag = "7"
        '
        'cmbKatashiki1
        '
        Me.cmbKatashiki1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki1.FormattingEnabled = True
        Me.cmbKatashiki1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki1.Location = New System.Drawing.Point(412, 101)
        Me.cmbKatashiki1.MaxLength = 1
        Me.cmbKatashiki1.Name = "cmbKatashiki1"
        Me.cmbKatashiki1.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki1.TabIndex = 9
        Me.cmbKatashiki1.Tag = ""
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label30.Location = New System.Drawing.Point(497, 82)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(248, 16)
        Me.Label30.TabIndex = 72
        Me.Label30.Text = "型式/職権打刻番号/シリアル番号"
        '
        'txtKanriNo
        '
        Me.txtKanriNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKanriNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKanriNo.Location = New System.Drawing.Point(799, 49)
        Me.txtKanriNo.MaxLength = 12
        Me.txtKanriNo.Name = "txtKanriNo"
        Me.txtKanriNo.Size = New System.Drawing.Size(132, 23)
        Me.txtKanriNo.TabIndex = 6
        Me.txtKanriNo.Tag = "8"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label1.Location = New System.Drawing.Point(796, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "管理番号"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label23.Location = New System.Drawing.Point(409, 29)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 16)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "車台番号"
        '
        'pnlPage2Bottom
        '
        Me.pnlPage2Bottom.BackColor = System.Drawing.Color.White
        Me.pnlPage2Bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPage2Bottom.Controls.Add(Me.txtMoushiokuri)
        Me.pnlPage2Bottom.Controls.Add(Me.Label20)
        Me.pnlPage2Bottom.Location = New System.Drawing.Point(22, 498)
        Me.pnlPage2Bottom.Name = "pnlPage2Bottom"
        Me.pnlPage2Bottom.Size = New System.Drawing.Size(970, 140)
        Me.pnlPage2Bottom.TabIndex = 143
        '
        'txtMoushiokuri
        '
        Me.txtMoushiokuri.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMoushiokuri.Location = New System.Drawing.Point(90, 10)
        Me.txtMoushiokuri.MaxLength = 80
        Me.txtMoushiokuri.Multiline = True
        Me.txtMoushiokuri.Name = "txtMoushiokuri"
        Me.txtMoushiokuri.Size = New System.Drawing.Size(859, 115)
        Me.txtMoushiokuri.TabIndex = 144
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label20.Location = New System.Drawing.Point(12, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 16)
        Me.Label20.TabIndex = 553
        Me.Label20.Text = "申し送り"
        '
        'btnRegistration
        '
        Me.btnRegistration.BackColor = System.Drawing.Color.LightCoral
        Me.btnRegistration.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnRegistration.ForeColor = System.Drawing.Color.Black
        Me.btnRegistration.Location = New System.Drawing.Point(843, 644)
        Me.btnRegistration.Name = "btnRegistration"
        Me.btnRegistration.Size = New System.Drawing.Size(150, 50)
        Me.btnRegistration.TabIndex = 204
        Me.btnRegistration.Text = "登録"
        Me.btnRegistration.UseVisualStyleBackColor = True
        '
        'btnOutput
        '
        Me.btnOutput.BackColor = System.Drawing.Color.Silver
        Me.btnOutput.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnOutput.ForeColor = System.Drawing.Color.Black
        Me.btnOutput.Location = New System.Drawing.Point(687, 644)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(150, 50)
        Me.btnOutput.TabIndex = 203
        Me.btnOutput.Text = "申請書出力"
        Me.btnOutput.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.BackColor = System.Drawing.Color.Silver
        Me.btnPrevious.Enabled = False
        Me.btnPrevious.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnPrevious.ForeColor = System.Drawing.Color.Black
        Me.btnPrevious.Location = New System.Drawing.Point(178, 644)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(150, 50)
        Me.btnPrevious.TabIndex = 201
        Me.btnPrevious.Text = "前へ"
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Silver
        Me.btnNext.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Location = New System.Drawing.Point(334, 644)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(150, 50)
        Me.btnNext.TabIndex = 202
        Me.btnNext.Text = "次へ"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'lblPage
        '
        Me.lblPage.AutoSize = True
        Me.lblPage.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPage.Location = New System.Drawing.Point(943, 16)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(71, 27)
        Me.lblPage.TabIndex = 500
        Me.lblPage.Text = "1／2"
        '
        'pnlPage2Top
        '
        Me.pnlPage2Top.BackColor = System.Drawing.Color.White
        Me.pnlPage2Top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPage2Top.Controls.Add(Me.lblShokken14)
        Me.pnlPage2Top.Controls.Add(Me.cmbNR14)
        Me.pnlPage2Top.Controls.Add(Me.txtSerial14)
        Me.pnlPage2Top.Controls.Add(Me.txtShamei14)
        Me.pnlPage2Top.Controls.Add(Me.txtShameiCd14)
        Me.pnlPage2Top.Controls.Add(Me.cmbShokken14)
        Me.pnlPage2Top.Controls.Add(Me.cmbKatashiki14)
        Me.pnlPage2Top.Controls.Add(Me.lblShokken13)
        Me.pnlPage2Top.Controls.Add(Me.cmbNR13)
        Me.pnlPage2Top.Controls.Add(Me.txtSerial13)
        Me.pnlPage2Top.Controls.Add(Me.txtShamei13)
        Me.pnlPage2Top.Controls.Add(Me.txtShameiCd13)
        Me.pnlPage2Top.Controls.Add(Me.cmbShokken13)
        Me.pnlPage2Top.Controls.Add(Me.cmbKatashiki13)
        Me.pnlPage2Top.Controls.Add(Me.lblShokken12)
        Me.pnlPage2Top.Controls.Add(Me.cmbNR12)
        Me.pnlPage2Top.Controls.Add(Me.txtSerial12)
        Me.pnlPage2Top.Controls.Add(Me.txtShamei12)
        Me.pnlPage2Top.Controls.Add(Me.txtShameiCd12)
        Me.pnlPage2Top.Controls.Add(Me.cmbShokken12)
        Me.pnlPage2Top.Controls.Add(Me.cmbKatashiki12)
        Me.pnlPage2Top.Controls.Add(Me.lblShokken11)
        Me.pnlPage2Top.Controls.Add(Me.cmbNR11)
        Me.pnlPage2Top.Controls.Add(Me.txtSerial11)
        Me.pnlPage2Top.Controls.Add(Me.txtShamei11)
        Me.pnlPage2Top.Controls.Add(Me.txtShameiCd11)
        Me.pnlPage2Top.Controls.Add(Me.cmbShokken11)
        Me.pnlPage2Top.Controls.Add(Me.cmbKatashiki11)
        Me.pnlPage2Top.Controls.Add(Me.lblShokken10)
        Me.pnlPage2Top.Controls.Add(Me.cmbNR10)
        Me.pnlPage2Top.Controls.Add(Me.txtSerial10)
        Me.pnlPage2Top.Controls.Add(Me.txtShamei10)
        Me.pnlPage2Top.Controls.Add(Me.txtShameiCd10)
        Me.pnlPage2Top.Controls.Add(Me.cmbShokken10)
        Me.pnlPage2Top.Controls.Add(Me.cmbKatashiki10)
        Me.pnlPage2Top.Controls.Add(Me.lblShokken9)
        Me.pnlPage2Top.Controls.Add(Me.cmbNR9)
        Me.pnlPage2Top.Controls.Add(Me.txtSerial9)
        Me.pnlPage2Top.Controls.Add(Me.txtShamei9)
        Me.pnlPage2Top.Controls.Add(Me.txtShameiCd9)
        Me.pnlPage2Top.Controls.Add(Me.cmbShokken9)
        Me.pnlPage2Top.Controls.Add(Me.cmbKatashiki9)
        Me.pnlPage2Top.Controls.Add(Me.lblShokken8)
        Me.pnlPage2Top.Controls.Add(Me.cmbNR8)
        Me.pnlPage2Top.Controls.Add(Me.Label13)
        Me.pnlPage2Top.Controls.Add(Me.txtSerial8)
        Me.pnlPage2Top.Controls.Add(Me.Label14)
        Me.pnlPage2Top.Controls.Add(Me.txtShamei8)
        Me.pnlPage2Top.Controls.Add(Me.txtShameiCd8)
        Me.pnlPage2Top.Controls.Add(Me.Label18)
        Me.pnlPage2Top.Controls.Add(Me.cmbShokken8)
        Me.pnlPage2Top.Controls.Add(Me.cmbKatashiki8)
        Me.pnlPage2Top.Controls.Add(Me.Label19)
        Me.pnlPage2Top.Location = New System.Drawing.Point(22, 53)
        Me.pnlPage2Top.Name = "pnlPage2Top"
        Me.pnlPage2Top.Size = New System.Drawing.Size(971, 438)
        Me.pnlPage2Top.TabIndex = 100
        '
        'lblShokken14
        '
        Me.lblShokken14.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken14.Location = New System.Drawing.Point(814, 357)
        Me.lblShokken14.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken14.Name = "lblShokken14"
        Me.lblShokken14.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken14.TabIndex = 600
        Me.lblShokken14.Tag = "16"
        Me.lblShokken14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR14
        '
        Me.cmbNR14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR14.FormattingEnabled = True
        Me.cmbNR14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR14.Location = New System.Drawing.Point(873, 357)
        Me.cmbNR14.MaxLength = 1
        Me.cmbNR14.Name = "cmbNR14"
        Me.cmbNR14.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR14.TabIndex = 142
        Me.cmbNR14.Tag = "23"
        '
        'txtSerial14
        '
        Me.txtSerial14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial14.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial14.Location = New System.Drawing.Point(571, 358)
        Me.txtSerial14.MaxLength = serialByteValue
        Me.txtSerial14.Name = "txtSerial14"
        Me.txtSerial14.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial14.TabIndex = 141
        Me.txtSerial14.Tag = "18"
        '
        'txtShamei14
        '
        Me.txtShamei14.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei14.Enabled = False
        Me.txtShamei14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei14.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei14.Location = New System.Drawing.Point(54, 357)
        Me.txtShamei14.MaxLength = 40
        Me.txtShamei14.Name = "txtShamei14"
        Me.txtShamei14.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei14.TabIndex = 138
        Me.txtShamei14.Tag = "13"
        '
        'txtShameiCd14
        '
        Me.txtShameiCd14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd14.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd14.Location = New System.Drawing.Point(9, 357)
        Me.txtShameiCd14.MaxLength = 3
        Me.txtShameiCd14.Name = "txtShameiCd14"
        Me.txtShameiCd14.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd14.TabIndex = 137
        Me.txtShameiCd14.Tag = "99"
        '
        'cmbShokken14
        '
        Me.cmbShokken14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken14.FormattingEnabled = True
        Me.cmbShokken14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken14.Location = New System.Drawing.Point(500, 357)
        Me.cmbShokken14.MaxLength = 1
        Me.cmbShokken14.Name = "cmbShokken14"
        Me.cmbShokken14.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken14.TabIndex = 140
        Me.cmbShokken14.Tag = "7"
        '
        'cmbKatashiki14
        '
        Me.cmbKatashiki14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki14.FormattingEnabled = True
        Me.cmbKatashiki14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki14.Location = New System.Drawing.Point(412, 357)
        Me.cmbKatashiki14.MaxLength = 1
        Me.cmbKatashiki14.Name = "cmbKatashiki14"
        Me.cmbKatashiki14.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki14.TabIndex = 139
        Me.cmbKatashiki14.Tag = "6"
        '
        'lblShokken13
        '
        Me.lblShokken13.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken13.Location = New System.Drawing.Point(814, 304)
        Me.lblShokken13.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken13.Name = "lblShokken13"
        Me.lblShokken13.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken13.TabIndex = 593
        Me.lblShokken13.Tag = "16"
        Me.lblShokken13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR13
        '
        Me.cmbNR13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR13.FormattingEnabled = True
        Me.cmbNR13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR13.Location = New System.Drawing.Point(873, 304)
        Me.cmbNR13.MaxLength = 1
        Me.cmbNR13.Name = "cmbNR13"
        Me.cmbNR13.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR13.TabIndex = 136
        Me.cmbNR13.Tag = "23"
        '
        'txtSerial13
        '
        Me.txtSerial13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial13.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial13.Location = New System.Drawing.Point(571, 305)
        Me.txtSerial13.MaxLength = serialByteValue
        Me.txtSerial13.Name = "txtSerial13"
        Me.txtSerial13.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial13.TabIndex = 135
        Me.txtSerial13.Tag = "18"
        '
        'txtShamei13
        '
        Me.txtShamei13.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei13.Enabled = False
        Me.txtShamei13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei13.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei13.Location = New System.Drawing.Point(54, 304)
        Me.txtShamei13.MaxLength = 40
        Me.txtShamei13.Name = "txtShamei13"
        Me.txtShamei13.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei13.TabIndex = 132
        Me.txtShamei13.Tag = "13"
        '
        'txtShameiCd13
        '
        Me.txtShameiCd13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd13.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd13.Location = New System.Drawing.Point(9, 304)
        Me.txtShameiCd13.MaxLength = 3
        Me.txtShameiCd13.Name = "txtShameiCd13"
        Me.txtShameiCd13.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd13.TabIndex = 131
        Me.txtShameiCd13.Tag = "92"
        '
        'cmbShokken13
        '
        Me.cmbShokken13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken13.FormattingEnabled = True
        Me.cmbShokken13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken13.Location = New System.Drawing.Point(500, 304)
        Me.cmbShokken13.MaxLength = 1
        Me.cmbShokken13.Name = "cmbShokken13"
        Me.cmbShokken13.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken13.TabIndex = 134
        Me.cmbShokken13.Tag = "7"
        '
        'cmbKatashiki13
        '
        Me.cmbKatashiki13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki13.FormattingEnabled = True
        Me.cmbKatashiki13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki13.Location = New System.Drawing.Point(412, 304)
        Me.cmbKatashiki13.MaxLength = 1
        Me.cmbKatashiki13.Name = "cmbKatashiki13"
        Me.cmbKatashiki13.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki13.TabIndex = 133
        Me.cmbKatashiki13.Tag = "6"
        '
        'lblShokken12
        '
        Me.lblShokken12.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken12.Location = New System.Drawing.Point(814, 251)
        Me.lblShokken12.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken12.Name = "lblShokken12"
        Me.lblShokken12.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken12.TabIndex = 586
        Me.lblShokken12.Tag = "16"
        Me.lblShokken12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR12
        '
        Me.cmbNR12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR12.FormattingEnabled = True
        Me.cmbNR12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR12.Location = New System.Drawing.Point(873, 251)
        Me.cmbNR12.MaxLength = 1
        Me.cmbNR12.Name = "cmbNR12"
        Me.cmbNR12.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR12.TabIndex = 130
        Me.cmbNR12.Tag = "23"
        '
        'txtSerial12
        '
        Me.txtSerial12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial12.Location = New System.Drawing.Point(571, 252)
        Me.txtSerial12.MaxLength = serialByteValue
        Me.txtSerial12.Name = "txtSerial12"
        Me.txtSerial12.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial12.TabIndex = 129
        Me.txtSerial12.Tag = "18"
        '
        'txtShamei12
        '
        Me.txtShamei12.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei12.Enabled = False
        Me.txtShamei12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei12.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei12.Location = New System.Drawing.Point(54, 251)
        Me.txtShamei12.MaxLength = 40
        Me.txtShamei12.Name = "txtShamei12"
        Me.txtShamei12.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei12.TabIndex = 126
        Me.txtShamei12.Tag = "13"
        '
        'txtShameiCd12
        '
        Me.txtShameiCd12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd12.Location = New System.Drawing.Point(9, 251)
        Me.txtShameiCd12.MaxLength = 3
        Me.txtShameiCd12.Name = "txtShameiCd12"
        Me.txtShameiCd12.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd12.TabIndex = 125
        Me.txtShameiCd12.Tag = "85"
        '
        'cmbShokken12
        '
        Me.cmbShokken12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken12.FormattingEnabled = True
        Me.cmbShokken12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken12.Location = New System.Drawing.Point(500, 251)
        Me.cmbShokken12.MaxLength = 1
        Me.cmbShokken12.Name = "cmbShokken12"
        Me.cmbShokken12.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken12.TabIndex = 128
        Me.cmbShokken12.Tag = "7"
        '
        'cmbKatashiki12
        '
        Me.cmbKatashiki12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki12.FormattingEnabled = True
        Me.cmbKatashiki12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki12.Location = New System.Drawing.Point(412, 251)
        Me.cmbKatashiki12.MaxLength = 1
        Me.cmbKatashiki12.Name = "cmbKatashiki12"
        Me.cmbKatashiki12.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki12.TabIndex = 127
        Me.cmbKatashiki12.Tag = "6"
        '
        'lblShokken11
        '
        Me.lblShokken11.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken11.Location = New System.Drawing.Point(814, 198)
        Me.lblShokken11.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken11.Name = "lblShokken11"
        Me.lblShokken11.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken11.TabIndex = 579
        Me.lblShokken11.Tag = "16"
        Me.lblShokken11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR11
        '
        Me.cmbNR11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR11.FormattingEnabled = True
        Me.cmbNR11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR11.Location = New System.Drawing.Point(873, 198)
        Me.cmbNR11.MaxLength = 1
        Me.cmbNR11.Name = "cmbNR11"
        Me.cmbNR11.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR11.TabIndex = 124
        Me.cmbNR11.Tag = "23"
        '
        'txtSerial11
        '
        Me.txtSerial11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial11.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial11.Location = New System.Drawing.Point(571, 199)
        Me.txtSerial11.MaxLength = serialByteValue
        Me.txtSerial11.Name = "txtSerial11"
        Me.txtSerial11.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial11.TabIndex = 123
        Me.txtSerial11.Tag = "18"
        '
        'txtShamei11
        '
        Me.txtShamei11.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei11.Enabled = False
        Me.txtShamei11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei11.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei11.Location = New System.Drawing.Point(54, 198)
        Me.txtShamei11.MaxLength = 40
        Me.txtShamei11.Name = "txtShamei11"
        Me.txtShamei11.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei11.TabIndex = 120
        Me.txtShamei11.Tag = "13"
        '
        'txtShameiCd11
        '
        Me.txtShameiCd11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd11.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd11.Location = New System.Drawing.Point(9, 198)
        Me.txtShameiCd11.MaxLength = 3
        Me.txtShameiCd11.Name = "txtShameiCd11"
        Me.txtShameiCd11.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd11.TabIndex = 119
        Me.txtShameiCd11.Tag = "78"
        '
        'cmbShokken11
        '
        Me.cmbShokken11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken11.FormattingEnabled = True
        Me.cmbShokken11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken11.Location = New System.Drawing.Point(500, 198)
        Me.cmbShokken11.MaxLength = 1
        Me.cmbShokken11.Name = "cmbShokken11"
        Me.cmbShokken11.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken11.TabIndex = 122
        Me.cmbShokken11.Tag = "7"
        '
        'cmbKatashiki11
        '
        Me.cmbKatashiki11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki11.FormattingEnabled = True
        Me.cmbKatashiki11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki11.Location = New System.Drawing.Point(412, 198)
        Me.cmbKatashiki11.MaxLength = 1
        Me.cmbKatashiki11.Name = "cmbKatashiki11"
        Me.cmbKatashiki11.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki11.TabIndex = 121
        Me.cmbKatashiki11.Tag = "6"
        '
        'lblShokken10
        '
        Me.lblShokken10.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken10.Location = New System.Drawing.Point(814, 147)
        Me.lblShokken10.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken10.Name = "lblShokken10"
        Me.lblShokken10.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken10.TabIndex = 572
        Me.lblShokken10.Tag = "16"
        Me.lblShokken10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR10
        '
        Me.cmbNR10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR10.FormattingEnabled = True
        Me.cmbNR10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR10.Location = New System.Drawing.Point(873, 147)
        Me.cmbNR10.MaxLength = 1
        Me.cmbNR10.Name = "cmbNR10"
        Me.cmbNR10.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR10.TabIndex = 118
        Me.cmbNR10.Tag = "23"
        '
        'txtSerial10
        '
        Me.txtSerial10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial10.Location = New System.Drawing.Point(571, 148)
        Me.txtSerial10.MaxLength = serialByteValue
        Me.txtSerial10.Name = "txtSerial10"
        Me.txtSerial10.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial10.TabIndex = 117
        Me.txtSerial10.Tag = "18"
        '
        'txtShamei10
        '
        Me.txtShamei10.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei10.Enabled = False
        Me.txtShamei10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei10.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei10.Location = New System.Drawing.Point(54, 147)
        Me.txtShamei10.MaxLength = 40
        Me.txtShamei10.Name = "txtShamei10"
        Me.txtShamei10.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei10.TabIndex = 114
        Me.txtShamei10.Tag = "13"
        '
        'txtShameiCd10
        '
        Me.txtShameiCd10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd10.Location = New System.Drawing.Point(9, 147)
        Me.txtShameiCd10.MaxLength = 3
        Me.txtShameiCd10.Name = "txtShameiCd10"
        Me.txtShameiCd10.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd10.TabIndex = 113
        Me.txtShameiCd10.Tag = "71"
        '
        'cmbShokken10
        '
        Me.cmbShokken10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken10.FormattingEnabled = True
        Me.cmbShokken10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken10.Location = New System.Drawing.Point(500, 147)
        Me.cmbShokken10.MaxLength = 1
        Me.cmbShokken10.Name = "cmbShokken10"
        Me.cmbShokken10.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken10.TabIndex = 116
        Me.cmbShokken10.Tag = "7"
        '
        'cmbKatashiki10
        '
        Me.cmbKatashiki10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki10.FormattingEnabled = True
        Me.cmbKatashiki10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki10.Location = New System.Drawing.Point(412, 147)
        Me.cmbKatashiki10.MaxLength = 1
        Me.cmbKatashiki10.Name = "cmbKatashiki10"
        Me.cmbKatashiki10.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki10.TabIndex = 115
        Me.cmbKatashiki10.Tag = "6"
        '
        'lblShokken9
        '
        Me.lblShokken9.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken9.Location = New System.Drawing.Point(814, 94)
        Me.lblShokken9.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken9.Name = "lblShokken9"
        Me.lblShokken9.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken9.TabIndex = 565
        Me.lblShokken9.Tag = "16"
        Me.lblShokken9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR9
        '
        Me.cmbNR9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR9.FormattingEnabled = True
        Me.cmbNR9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR9.Location = New System.Drawing.Point(873, 93)
        Me.cmbNR9.MaxLength = 1
        Me.cmbNR9.Name = "cmbNR9"
        Me.cmbNR9.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR9.TabIndex = 112
        Me.cmbNR9.Tag = "23"
        '
        'txtSerial9
        '
        Me.txtSerial9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial9.Location = New System.Drawing.Point(571, 95)
        Me.txtSerial9.MaxLength = serialByteValue
        Me.txtSerial9.Name = "txtSerial9"
        Me.txtSerial9.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial9.TabIndex = 111
        Me.txtSerial9.Tag = "18"
        '
        'txtShamei9
        '
        Me.txtShamei9.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei9.Enabled = False
        Me.txtShamei9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei9.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei9.Location = New System.Drawing.Point(54, 94)
        Me.txtShamei9.MaxLength = 40
        Me.txtShamei9.Name = "txtShamei9"
        Me.txtShamei9.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei9.TabIndex = 108
        Me.txtShamei9.Tag = "13"
        '
        'txtShameiCd9
        '
        Me.txtShameiCd9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd9.Location = New System.Drawing.Point(9, 94)
        Me.txtShameiCd9.MaxLength = 3
        Me.txtShameiCd9.Name = "txtShameiCd9"
        Me.txtShameiCd9.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd9.TabIndex = 107
        Me.txtShameiCd9.Tag = "64"
        '
        'cmbShokken9
        '
        Me.cmbShokken9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken9.FormattingEnabled = True
        Me.cmbShokken9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken9.Location = New System.Drawing.Point(500, 94)
        Me.cmbShokken9.MaxLength = 1
        Me.cmbShokken9.Name = "cmbShokken9"
        Me.cmbShokken9.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken9.TabIndex = 110
        Me.cmbShokken9.Tag = "7"
        '
        'cmbKatashiki9
        '
        Me.cmbKatashiki9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki9.FormattingEnabled = True
        Me.cmbKatashiki9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki9.Location = New System.Drawing.Point(412, 94)
        Me.cmbKatashiki9.MaxLength = 1
        Me.cmbKatashiki9.Name = "cmbKatashiki9"
        Me.cmbKatashiki9.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki9.TabIndex = 109
        Me.cmbKatashiki9.Tag = "6"
        '
        'lblShokken8
        '
        Me.lblShokken8.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShokken8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShokken8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShokken8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShokken8.Location = New System.Drawing.Point(814, 44)
        Me.lblShokken8.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShokken8.Name = "lblShokken8"
        Me.lblShokken8.Size = New System.Drawing.Size(53, 23)
        Me.lblShokken8.TabIndex = 558
        Me.lblShokken8.Tag = "16"
        Me.lblShokken8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNR8
        '
        Me.cmbNR8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNR8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNR8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNR8.FormattingEnabled = True
        Me.cmbNR8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbNR8.Location = New System.Drawing.Point(873, 44)
        Me.cmbNR8.MaxLength = 1
        Me.cmbNR8.Name = "cmbNR8"
        Me.cmbNR8.Size = New System.Drawing.Size(60, 24)
        Me.cmbNR8.TabIndex = 106
        Me.cmbNR8.Tag = "23"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label13.Location = New System.Drawing.Point(878, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 16)
        Me.Label13.TabIndex = 556
        Me.Label13.Text = "NR有無"
        '
        'txtSerial8
        '
        Me.txtSerial8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSerial8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSerial8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSerial8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerial8.Location = New System.Drawing.Point(571, 45)
        Me.txtSerial8.MaxLength = serialByteValue
        Me.txtSerial8.Name = "txtSerial8"
        Me.txtSerial8.Size = New System.Drawing.Size(237, 23)
        Me.txtSerial8.TabIndex = 105
        Me.txtSerial8.Tag = "18"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label14.Location = New System.Drawing.Point(6, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 16)
        Me.Label14.TabIndex = 552
        Me.Label14.Text = "車名"
        '
        'txtShamei8
        '
        Me.txtShamei8.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei8.Enabled = False
        Me.txtShamei8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei8.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei8.Location = New System.Drawing.Point(54, 44)
        Me.txtShamei8.MaxLength = 40
        Me.txtShamei8.Name = "txtShamei8"
        Me.txtShamei8.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei8.TabIndex = 102
        Me.txtShamei8.Tag = "13"
        '
        'txtShameiCd8
        '
        Me.txtShameiCd8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd8.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd8.Location = New System.Drawing.Point(9, 44)
        Me.txtShameiCd8.MaxLength = 3
        Me.txtShameiCd8.Name = "txtShameiCd8"
        Me.txtShameiCd8.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd8.TabIndex = 101
        Me.txtShameiCd8.Tag = "57"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label18.Location = New System.Drawing.Point(407, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 16)
        Me.Label18.TabIndex = 551
        Me.Label18.Text = "型式の種類"
        '
        'cmbShokken8
        '
        Me.cmbShokken8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShokken8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShokken8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShokken8.FormattingEnabled = True
        Me.cmbShokken8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShokken8.Location = New System.Drawing.Point(500, 44)
        Me.cmbShokken8.MaxLength = 1
        Me.cmbShokken8.Name = "cmbShokken8"
        Me.cmbShokken8.Size = New System.Drawing.Size(62, 24)
        Me.cmbShokken8.TabIndex = 104
        Me.cmbShokken8.Tag = "7"
        '
        'cmbKatashiki8
        '
        Me.cmbKatashiki8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashiki8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashiki8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashiki8.FormattingEnabled = True
        Me.cmbKatashiki8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashiki8.Location = New System.Drawing.Point(412, 44)
        Me.cmbKatashiki8.MaxLength = 1
        Me.cmbKatashiki8.Name = "cmbKatashiki8"
        Me.cmbKatashiki8.Size = New System.Drawing.Size(75, 24)
        Me.cmbKatashiki8.TabIndex = 103
        Me.cmbKatashiki8.Tag = "6"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label19.Location = New System.Drawing.Point(497, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(248, 16)
        Me.Label19.TabIndex = 550
        Me.Label19.Text = "型式/職権打刻番号/シリアル番号"
        '
        'ER150
        '
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(1018, 706)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.btnOutput)
        Me.Controls.Add(Me.btnRegistration)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.pnlPage1)
        Me.Controls.Add(Me.pnlPage2Bottom)
        Me.Controls.Add(Me.pnlPage2Top)
        Me.Name = "ER150"
        Me.Controls.SetChildIndex(Me.pnlPage2Top, 0)
        Me.Controls.SetChildIndex(Me.pnlPage2Bottom, 0)
        Me.Controls.SetChildIndex(Me.pnlPage1, 0)
        Me.Controls.SetChildIndex(Me.btnBack, 0)
        Me.Controls.SetChildIndex(Me.btnPrevious, 0)
        Me.Controls.SetChildIndex(Me.btnNext, 0)
        Me.Controls.SetChildIndex(Me.btnRegistration, 0)
        Me.Controls.SetChildIndex(Me.btnOutput, 0)
        Me.Controls.SetChildIndex(Me.lblPage, 0)
        Me.pnlPage1.ResumeLayout(False)
        Me.pnlPage1.PerformLayout()
        Me.pnlPage2Bottom.ResumeLayout(False)
        Me.pnlPage2Bottom.PerformLayout()
        Me.pnlPage2Top.ResumeLayout(False)
        Me.pnlPage2Top.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
