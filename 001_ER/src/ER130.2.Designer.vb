Partial Class ER130
    Inherits BaseForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'txtNenryoTank4
        '
        Me.txtNenryoTank4.Location = New System.Drawing.Point(394, 145)
        Me.txtNenryoTank4.MaxLength = 3
        Me.txtNenryoTank4.Name = "txtNenryoTank4"
        Me.txtNenryoTank4.Size = New System.Drawing.Size(60, 23)
        Me.txtNenryoTank4.TabIndex = 115
        Me.txtNenryoTank4.Tag = "126"
        Me.txtNenryoTank4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNenryoTank3
        '
        Me.txtNenryoTank3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtNenryoTank3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNenryoTank3.Location = New System.Drawing.Point(306, 145)
        Me.txtNenryoTank3.MaxLength = 3
        Me.txtNenryoTank3.Name = "txtNenryoTank3"
        Me.txtNenryoTank3.Size = New System.Drawing.Size(60, 23)
        Me.txtNenryoTank3.TabIndex = 114
        Me.txtNenryoTank3.Tag = "125"
        Me.txtNenryoTank3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNenryoTank2
        '
        Me.txtNenryoTank2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtNenryoTank2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNenryoTank2.Location = New System.Drawing.Point(218, 145)
        Me.txtNenryoTank2.MaxLength = 3
        Me.txtNenryoTank2.Name = "txtNenryoTank2"
        Me.txtNenryoTank2.Size = New System.Drawing.Size(60, 23)
        Me.txtNenryoTank2.TabIndex = 113
        Me.txtNenryoTank2.Tag = "124"
        Me.txtNenryoTank2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNenryoTank1
        '
        Me.txtNenryoTank1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtNenryoTank1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNenryoTank1.Location = New System.Drawing.Point(130, 145)
        Me.txtNenryoTank1.MaxLength = 3
        Me.txtNenryoTank1.Name = "txtNenryoTank1"
        Me.txtNenryoTank1.Size = New System.Drawing.Size(60, 23)
        Me.txtNenryoTank1.TabIndex = 112
        Me.txtNenryoTank1.Tag = "123"
        Me.txtNenryoTank1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label140.Location = New System.Drawing.Point(460, 148)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(16, 16)
        Me.Label140.TabIndex = 255
        Me.Label140.Text = "L"
        '
        'txtNenryoTanksu
        '
        Me.txtNenryoTanksu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtNenryoTanksu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNenryoTanksu.Location = New System.Drawing.Point(34, 146)
        Me.txtNenryoTanksu.MaxLength = 1
        Me.txtNenryoTanksu.Name = "txtNenryoTanksu"
        Me.txtNenryoTanksu.Size = New System.Drawing.Size(60, 23)
        Me.txtNenryoTanksu.TabIndex = 111
        Me.txtNenryoTanksu.Tag = "122"
        Me.txtNenryoTanksu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label139.Location = New System.Drawing.Point(372, 148)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(16, 16)
        Me.Label139.TabIndex = 251
        Me.Label139.Text = "L"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label138.Location = New System.Drawing.Point(284, 148)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(16, 16)
        Me.Label138.TabIndex = 254
        Me.Label138.Text = "L"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label62.Location = New System.Drawing.Point(196, 148)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(16, 16)
        Me.Label62.TabIndex = 253
        Me.Label62.Text = "L"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label64.Location = New System.Drawing.Point(100, 149)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(24, 16)
        Me.Label64.TabIndex = 252
        Me.Label64.Text = "個"
        '
        'pnlWheelbase
        '
        Me.pnlWheelbase.Controls.Add(Me.lblWheelbaseCal)
        Me.pnlWheelbase.Controls.Add(Me.Label84)
        Me.pnlWheelbase.Controls.Add(Me.Label83)
        Me.pnlWheelbase.Controls.Add(Me.Label80)
        Me.pnlWheelbase.Controls.Add(Me.Label53)
        Me.pnlWheelbase.Controls.Add(Me.Label86)
        Me.pnlWheelbase.Controls.Add(Me.Label85)
        Me.pnlWheelbase.Controls.Add(Me.Label82)
        Me.pnlWheelbase.Controls.Add(Me.Label81)
        Me.pnlWheelbase.Controls.Add(Me.Label32)
        Me.pnlWheelbase.Controls.Add(Me.txtWheelbase_R2_3)
        Me.pnlWheelbase.Controls.Add(Me.txtWheelbase_R1_2)
        Me.pnlWheelbase.Controls.Add(Me.txtWheelbase)
        Me.pnlWheelbase.Controls.Add(Me.txtWheelbase_F1_2)
        Me.pnlWheelbase.Location = New System.Drawing.Point(31, 185)
        Me.pnlWheelbase.Name = "pnlWheelbase"
        Me.pnlWheelbase.Size = New System.Drawing.Size(649, 77)
        Me.pnlWheelbase.TabIndex = 116
        '
        'lblWheelbaseCal
        '
        Me.lblWheelbaseCal.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblWheelbaseCal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWheelbaseCal.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblWheelbaseCal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWheelbaseCal.Location = New System.Drawing.Point(521, 45)
        Me.lblWheelbaseCal.Margin = New System.Windows.Forms.Padding(3)
        Me.lblWheelbaseCal.Name = "lblWheelbaseCal"
        Me.lblWheelbaseCal.Size = New System.Drawing.Size(95, 23)
        Me.lblWheelbaseCal.TabIndex = 500
        Me.lblWheelbaseCal.Tag = "44"
        Me.lblWheelbaseCal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label84.Location = New System.Drawing.Point(403, 26)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(96, 16)
        Me.Label84.TabIndex = 4
        Me.Label84.Text = "後輪2-3軸間"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label83.Location = New System.Drawing.Point(286, 26)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(96, 16)
        Me.Label83.TabIndex = 4
        Me.Label83.Text = "後輪1-2軸間"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label80.Location = New System.Drawing.Point(10, 26)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(96, 16)
        Me.Label80.TabIndex = 4
        Me.Label80.Text = "前輪1-2軸間"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label53.Location = New System.Drawing.Point(0, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(120, 16)
        Me.Label53.TabIndex = 4
        Me.Label53.Text = "ホイールベース"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label86.Location = New System.Drawing.Point(622, 48)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(16, 16)
        Me.Label86.TabIndex = 4
        Me.Label86.Text = "m"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label85.Location = New System.Drawing.Point(491, 48)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(24, 16)
        Me.Label85.TabIndex = 4
        Me.Label85.Text = "＝"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label82.Location = New System.Drawing.Point(375, 48)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(24, 16)
        Me.Label82.TabIndex = 4
        Me.Label82.Text = "＋"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label81.Location = New System.Drawing.Point(259, 48)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(24, 16)
        Me.Label81.TabIndex = 4
        Me.Label81.Text = "＋"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label32.Location = New System.Drawing.Point(99, 48)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(24, 16)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "＋"
        '
        'txtWheelbase_R2_3
        '
        Me.txtWheelbase_R2_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtWheelbase_R2_3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWheelbase_R2_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtWheelbase_R2_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWheelbase_R2_3.Location = New System.Drawing.Point(405, 45)
        Me.txtWheelbase_R2_3.MaxLength = 6
        Me.txtWheelbase_R2_3.Name = "txtWheelbase_R2_3"
        Me.txtWheelbase_R2_3.Size = New System.Drawing.Size(80, 23)
        Me.txtWheelbase_R2_3.TabIndex = 119
        Me.txtWheelbase_R2_3.Tag = "43"
        Me.txtWheelbase_R2_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWheelbase_R1_2
        '
        Me.txtWheelbase_R1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtWheelbase_R1_2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWheelbase_R1_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtWheelbase_R1_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWheelbase_R1_2.Location = New System.Drawing.Point(289, 45)
        Me.txtWheelbase_R1_2.MaxLength = 6
        Me.txtWheelbase_R1_2.Name = "txtWheelbase_R1_2"
        Me.txtWheelbase_R1_2.Size = New System.Drawing.Size(80, 23)
        Me.txtWheelbase_R1_2.TabIndex = 118
        Me.txtWheelbase_R1_2.Tag = "42"
        Me.txtWheelbase_R1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWheelbase
        '
        Me.txtWheelbase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtWheelbase.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWheelbase.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtWheelbase.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWheelbase.Location = New System.Drawing.Point(129, 45)
        Me.txtWheelbase.MaxLength = 6
        Me.txtWheelbase.Name = "txtWheelbase"
        Me.txtWheelbase.Size = New System.Drawing.Size(124, 23)
        Me.txtWheelbase.TabIndex = 117
        Me.txtWheelbase.Tag = "41"
        Me.txtWheelbase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWheelbase_F1_2
        '
        Me.txtWheelbase_F1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtWheelbase_F1_2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtWheelbase_F1_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtWheelbase_F1_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWheelbase_F1_2.Location = New System.Drawing.Point(13, 45)
        Me.txtWheelbase_F1_2.MaxLength = 6
        Me.txtWheelbase_F1_2.Name = "txtWheelbase_F1_2"
        Me.txtWheelbase_F1_2.Size = New System.Drawing.Size(80, 23)
        Me.txtWheelbase_F1_2.TabIndex = 116
        Me.txtWheelbase_F1_2.Tag = "40"
        Me.txtWheelbase_F1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblLimit
        '
        Me.lblLimit.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLimit.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLimit.Location = New System.Drawing.Point(392, 285)
        Me.lblLimit.Margin = New System.Windows.Forms.Padding(3)
        Me.lblLimit.Name = "lblLimit"
        Me.lblLimit.Size = New System.Drawing.Size(95, 23)
        Me.lblLimit.TabIndex = 15
        Me.lblLimit.Tag = "48"
        Me.lblLimit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbShoonki
        '
        Me.cmbShoonki.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShoonki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShoonki.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShoonki.FormattingEnabled = True
        Me.cmbShoonki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShoonki.Location = New System.Drawing.Point(33, 397)
        Me.cmbShoonki.MaxLength = 5
        Me.cmbShoonki.Name = "cmbShoonki"
        Me.cmbShoonki.Size = New System.Drawing.Size(81, 24)
        Me.cmbShoonki.TabIndex = 124
        Me.cmbShoonki.Tag = "121"
        '
        'cmbOverHangJudg
        '
        Me.cmbOverHangJudg.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbOverHangJudg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOverHangJudg.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbOverHangJudg.FormattingEnabled = True
        Me.cmbOverHangJudg.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbOverHangJudg.Items.AddRange(New Object() {"", "なし", "1/2", "11/20", "2/3"})
        Me.cmbOverHangJudg.Location = New System.Drawing.Point(392, 340)
        Me.cmbOverHangJudg.MaxLength = 5
        Me.cmbOverHangJudg.Name = "cmbOverHangJudg"
        Me.cmbOverHangJudg.Size = New System.Drawing.Size(125, 24)
        Me.cmbOverHangJudg.TabIndex = 123
        Me.cmbOverHangJudg.Tag = "49"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label13.Location = New System.Drawing.Point(139, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 16)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "トレーラ全長"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label24.Location = New System.Drawing.Point(723, 14)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 16)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "全高"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label18.Location = New System.Drawing.Point(389, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 16)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "全幅"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label87.Location = New System.Drawing.Point(723, 211)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(168, 16)
        Me.Label87.TabIndex = 4
        Me.Label87.Text = "計算上ホイールベース"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label51.Location = New System.Drawing.Point(723, 69)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(104, 16)
        Me.Label51.TabIndex = 4
        Me.Label51.Text = "荷台内法高さ"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label38.Location = New System.Drawing.Point(389, 69)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(88, 16)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = "荷台内法幅"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label92.Location = New System.Drawing.Point(390, 266)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(40, 16)
        Me.Label92.TabIndex = 4
        Me.Label92.Text = "限度"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label132.Location = New System.Drawing.Point(32, 378)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(184, 16)
        Me.Label132.TabIndex = 4
        Me.Label132.Text = "消音器・原動機等の改造"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label97.Location = New System.Drawing.Point(31, 321)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(136, 16)
        Me.Label97.TabIndex = 4
        Me.Label97.Text = "同上〔荷台内側〕"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label89.Location = New System.Drawing.Point(31, 266)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(168, 16)
        Me.Label89.TabIndex = 4
        Me.Label89.Text = "リヤ・オーバーハング"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label102.Location = New System.Drawing.Point(723, 321)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(136, 16)
        Me.Label102.TabIndex = 4
        Me.Label102.Text = "計算上オフセット"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label95.Location = New System.Drawing.Point(723, 266)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(88, 16)
        Me.Label95.TabIndex = 4
        Me.Label95.Text = "オフセット"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label33.Location = New System.Drawing.Point(31, 69)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(104, 16)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "荷台内法長さ"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label9.Location = New System.Drawing.Point(31, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "全長"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label20.Location = New System.Drawing.Point(812, 37)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 16)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "m"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label19.Location = New System.Drawing.Point(478, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 16)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "m"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label48.Location = New System.Drawing.Point(942, 91)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(16, 16)
        Me.Label48.TabIndex = 4
        Me.Label48.Text = "m"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label104.Location = New System.Drawing.Point(942, 343)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(16, 16)
        Me.Label104.TabIndex = 4
        Me.Label104.Text = "m"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label103.Location = New System.Drawing.Point(942, 288)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(16, 16)
        Me.Label103.TabIndex = 4
        Me.Label103.Text = "m"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label88.Location = New System.Drawing.Point(812, 233)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(16, 16)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "m"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label99.Location = New System.Drawing.Point(362, 343)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(24, 16)
        Me.Label99.TabIndex = 4
        Me.Label99.Text = "≦"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label98.Location = New System.Drawing.Point(523, 343)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(16, 16)
        Me.Label98.TabIndex = 4
        Me.Label98.Text = "W"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label91.Location = New System.Drawing.Point(493, 288)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(16, 16)
        Me.Label91.TabIndex = 4
        Me.Label91.Text = "m"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label96.Location = New System.Drawing.Point(120, 343)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(16, 16)
        Me.Label96.TabIndex = 4
        Me.Label96.Text = "m"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label90.Location = New System.Drawing.Point(120, 288)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(16, 16)
        Me.Label90.TabIndex = 4
        Me.Label90.Text = "m"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label37.Location = New System.Drawing.Point(608, 91)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(16, 16)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "m"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label46.Location = New System.Drawing.Point(250, 91)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(16, 16)
        Me.Label46.TabIndex = 4
        Me.Label46.Text = "m"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label12.Location = New System.Drawing.Point(250, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 16)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "m"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label40.Location = New System.Drawing.Point(920, 91)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(16, 16)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = ")"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label36.Location = New System.Drawing.Point(586, 91)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(16, 16)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = ")"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label101.Location = New System.Drawing.Point(920, 343)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(16, 16)
        Me.Label101.TabIndex = 4
        Me.Label101.Text = ")"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label94.Location = New System.Drawing.Point(920, 288)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(16, 16)
        Me.Label94.TabIndex = 4
        Me.Label94.Text = ")"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label31.Location = New System.Drawing.Point(228, 91)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(16, 16)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = ")"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label11.Location = New System.Drawing.Point(228, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 16)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "]"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label39.Location = New System.Drawing.Point(812, 91)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(16, 16)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "("
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label35.Location = New System.Drawing.Point(478, 91)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(16, 16)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "("
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label100.Location = New System.Drawing.Point(812, 343)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(16, 16)
        Me.Label100.TabIndex = 4
        Me.Label100.Text = "("
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label93.Location = New System.Drawing.Point(812, 288)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(16, 16)
        Me.Label93.TabIndex = 4
        Me.Label93.Text = "("
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label26.Location = New System.Drawing.Point(120, 91)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(16, 16)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "("
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label10.Location = New System.Drawing.Point(120, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "["
        '
        'txtKnidaiH
        '
        Me.txtKnidaiH.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKnidaiH.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKnidaiH.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKnidaiH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKnidaiH.Location = New System.Drawing.Point(834, 88)
        Me.txtKnidaiH.MaxLength = 5
        Me.txtKnidaiH.Name = "txtKnidaiH"
        Me.txtKnidaiH.Size = New System.Drawing.Size(80, 23)
        Me.txtKnidaiH.TabIndex = 110
        Me.txtKnidaiH.Tag = "39"
        Me.txtKnidaiH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKnidaiW
        '
        Me.txtKnidaiW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKnidaiW.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKnidaiW.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKnidaiW.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKnidaiW.Location = New System.Drawing.Point(500, 88)
        Me.txtKnidaiW.MaxLength = 5
        Me.txtKnidaiW.Name = "txtKnidaiW"
        Me.txtKnidaiW.Size = New System.Drawing.Size(80, 23)
        Me.txtKnidaiW.TabIndex = 108
        Me.txtKnidaiW.Tag = "38"
        Me.txtKnidaiW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKCalOffset
        '
        Me.txtKCalOffset.BackColor = System.Drawing.Color.White
        Me.txtKCalOffset.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKCalOffset.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKCalOffset.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKCalOffset.Location = New System.Drawing.Point(834, 340)
        Me.txtKCalOffset.MaxLength = 6
        Me.txtKCalOffset.Name = "txtKCalOffset"
        Me.txtKCalOffset.Size = New System.Drawing.Size(80, 23)
        Me.txtKCalOffset.TabIndex = 128
        Me.txtKCalOffset.Tag = "53"
        Me.txtKCalOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKoffset
        '
        Me.txtKoffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKoffset.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKoffset.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKoffset.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKoffset.Location = New System.Drawing.Point(834, 285)
        Me.txtKoffset.MaxLength = 6
        Me.txtKoffset.Name = "txtKoffset"
        Me.txtKoffset.Size = New System.Drawing.Size(80, 23)
        Me.txtKoffset.TabIndex = 126
        Me.txtKoffset.Tag = "51"
        Me.txtKoffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKnidaiL
        '
        Me.txtKnidaiL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKnidaiL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKnidaiL.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKnidaiL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKnidaiL.Location = New System.Drawing.Point(142, 88)
        Me.txtKnidaiL.MaxLength = 6
        Me.txtKnidaiL.Name = "txtKnidaiL"
        Me.txtKnidaiL.Size = New System.Drawing.Size(80, 23)
        Me.txtKnidaiL.TabIndex = 106
        Me.txtKnidaiL.Tag = "37"
        Me.txtKnidaiL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTrailerZencho
        '
        Me.txtTrailerZencho.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTrailerZencho.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTrailerZencho.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtTrailerZencho.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTrailerZencho.Location = New System.Drawing.Point(142, 33)
        Me.txtTrailerZencho.MaxLength = 6
        Me.txtTrailerZencho.Name = "txtTrailerZencho"
        Me.txtTrailerZencho.Size = New System.Drawing.Size(80, 23)
        Me.txtTrailerZencho.TabIndex = 102
        Me.txtTrailerZencho.Tag = "31"
        Me.txtTrailerZencho.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtZenko
        '
        Me.txtZenko.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtZenko.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtZenko.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtZenko.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZenko.Location = New System.Drawing.Point(726, 33)
        Me.txtZenko.MaxLength = 5
        Me.txtZenko.Name = "txtZenko"
        Me.txtZenko.Size = New System.Drawing.Size(80, 23)
        Me.txtZenko.TabIndex = 104
        Me.txtZenko.Tag = "33"
        Me.txtZenko.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtZempuku
        '
        Me.txtZempuku.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtZempuku.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtZempuku.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtZempuku.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZempuku.Location = New System.Drawing.Point(392, 32)
        Me.txtZempuku.MaxLength = 5
        Me.txtZempuku.Name = "txtZempuku"
        Me.txtZempuku.Size = New System.Drawing.Size(80, 23)
        Me.txtZempuku.TabIndex = 103
        Me.txtZempuku.Tag = "32"
        Me.txtZempuku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCalWheelbase
        '
        Me.txtCalWheelbase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCalWheelbase.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalWheelbase.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCalWheelbase.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCalWheelbase.Location = New System.Drawing.Point(726, 230)
        Me.txtCalWheelbase.MaxLength = 6
        Me.txtCalWheelbase.Name = "txtCalWheelbase"
        Me.txtCalWheelbase.Size = New System.Drawing.Size(80, 23)
        Me.txtCalWheelbase.TabIndex = 120
        Me.txtCalWheelbase.Tag = "45"
        Me.txtCalWheelbase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNidaiH
        '
        Me.txtNidaiH.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNidaiH.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNidaiH.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtNidaiH.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNidaiH.Location = New System.Drawing.Point(726, 88)
        Me.txtNidaiH.MaxLength = 5
        Me.txtNidaiH.Name = "txtNidaiH"
        Me.txtNidaiH.Size = New System.Drawing.Size(80, 23)
        Me.txtNidaiH.TabIndex = 109
        Me.txtNidaiH.Tag = "36"
        Me.txtNidaiH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNidaiW
        '
        Me.txtNidaiW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNidaiW.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNidaiW.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtNidaiW.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNidaiW.Location = New System.Drawing.Point(392, 88)
        Me.txtNidaiW.MaxLength = 5
        Me.txtNidaiW.Name = "txtNidaiW"
        Me.txtNidaiW.Size = New System.Drawing.Size(80, 23)
        Me.txtNidaiW.TabIndex = 107
        Me.txtNidaiW.Tag = "35"
        Me.txtNidaiW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRiyaOverHang_Nidai
        '
        Me.txtRiyaOverHang_Nidai.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRiyaOverHang_Nidai.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRiyaOverHang_Nidai.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtRiyaOverHang_Nidai.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtRiyaOverHang_Nidai.Location = New System.Drawing.Point(34, 340)
        Me.txtRiyaOverHang_Nidai.MaxLength = 5
        Me.txtRiyaOverHang_Nidai.Name = "txtRiyaOverHang_Nidai"
        Me.txtRiyaOverHang_Nidai.Size = New System.Drawing.Size(80, 23)
        Me.txtRiyaOverHang_Nidai.TabIndex = 122
        Me.txtRiyaOverHang_Nidai.Tag = "47"
        Me.txtRiyaOverHang_Nidai.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRiyaOverHang
        '
        Me.txtRiyaOverHang.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRiyaOverHang.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRiyaOverHang.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtRiyaOverHang.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtRiyaOverHang.Location = New System.Drawing.Point(34, 285)
        Me.txtRiyaOverHang.MaxLength = 5
        Me.txtRiyaOverHang.Name = "txtRiyaOverHang"
        Me.txtRiyaOverHang.Size = New System.Drawing.Size(80, 23)
        Me.txtRiyaOverHang.TabIndex = 121
        Me.txtRiyaOverHang.Tag = "46"
        Me.txtRiyaOverHang.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCalOffset
        '
        Me.txtCalOffset.BackColor = System.Drawing.Color.White
        Me.txtCalOffset.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCalOffset.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCalOffset.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCalOffset.Location = New System.Drawing.Point(726, 340)
        Me.txtCalOffset.MaxLength = 6
        Me.txtCalOffset.Name = "txtCalOffset"
        Me.txtCalOffset.Size = New System.Drawing.Size(80, 23)
        Me.txtCalOffset.TabIndex = 127
        Me.txtCalOffset.Tag = "52"
        Me.txtCalOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOffset
        '
        Me.txtOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtOffset.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOffset.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtOffset.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOffset.Location = New System.Drawing.Point(726, 285)
        Me.txtOffset.MaxLength = 6
        Me.txtOffset.Name = "txtOffset"
        Me.txtOffset.Size = New System.Drawing.Size(80, 23)
        Me.txtOffset.TabIndex = 125
        Me.txtOffset.Tag = "50"
        Me.txtOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNidaiL
        '
        Me.txtNidaiL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNidaiL.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNidaiL.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtNidaiL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtNidaiL.Location = New System.Drawing.Point(34, 88)
        Me.txtNidaiL.MaxLength = 6
        Me.txtNidaiL.Name = "txtNidaiL"
        Me.txtNidaiL.Size = New System.Drawing.Size(80, 23)
        Me.txtNidaiL.TabIndex = 105
        Me.txtNidaiL.Tag = "34"
        Me.txtNidaiL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtZencho
        '
        Me.txtZencho.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtZencho.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtZencho.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtZencho.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZencho.Location = New System.Drawing.Point(34, 33)
        Me.txtZencho.MaxLength = 6
        Me.txtZencho.Name = "txtZencho"
        Me.txtZencho.Size = New System.Drawing.Size(80, 23)
        Me.txtZencho.TabIndex = 101
        Me.txtZencho.Tag = "30"
        Me.txtZencho.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlPage3
        '
        Me.pnlPage3.BackColor = System.Drawing.Color.White
        Me.pnlPage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPage3.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlPage3.Controls.Add(Me.TableLayoutPanel6)
        Me.pnlPage3.Controls.Add(Me.Label60)
        Me.pnlPage3.Controls.Add(Me.cmbYukokigen)
        Me.pnlPage3.Location = New System.Drawing.Point(22, 53)
        Me.pnlPage3.Name = "pnlPage3"
        Me.pnlPage3.Size = New System.Drawing.Size(971, 585)
        Me.pnlPage3.TabIndex = 200
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 233.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.59634!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.59634!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.73699!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.4557!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.61463!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtCarWeightRR, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCarWeightRF, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label105, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel5, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel7, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel22, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel23, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel6, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel24, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCarWeightFF, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCarWeightFR, 2, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 6)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(946, 189)
        Me.TableLayoutPanel1.TabIndex = 201
        '
        'txtCarWeightRR
        '
        Me.txtCarWeightRR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarWeightRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarWeightRR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarWeightRR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarWeightRR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarWeightRR.Location = New System.Drawing.Point(608, 67)
        Me.txtCarWeightRR.MaxLength = 5
        Me.txtCarWeightRR.Name = "txtCarWeightRR"
        Me.txtCarWeightRR.Size = New System.Drawing.Size(80, 23)
        Me.txtCarWeightRR.TabIndex = 206
        Me.txtCarWeightRR.Tag = "59"
        Me.txtCarWeightRR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCarWeightRF
        '
        Me.txtCarWeightRF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarWeightRF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarWeightRF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarWeightRF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarWeightRF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarWeightRF.Location = New System.Drawing.Point(490, 67)
        Me.txtCarWeightRF.MaxLength = 5
        Me.txtCarWeightRF.Name = "txtCarWeightRF"
        Me.txtCarWeightRF.Size = New System.Drawing.Size(80, 23)
        Me.txtCarWeightRF.TabIndex = 205
        Me.txtCarWeightRF.Tag = "58"
        Me.txtCarWeightRF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label105
        '
        Me.Label105.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label105.Location = New System.Drawing.Point(49, 102)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(136, 16)
        Me.Label105.TabIndex = 4
        Me.Label105.Text = "前２軸車の補正値"
        '
        'Panel1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.txtF2HoseiF)
        Me.Panel1.Location = New System.Drawing.Point(235, 95)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(235, 30)
        Me.Panel1.TabIndex = 208
        '
        'Label42
        '
        Me.Label42.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label42.Location = New System.Drawing.Point(204, 7)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(16, 16)
        Me.Label42.TabIndex = 4
        Me.Label42.Text = ")"
        '
        'Label41
        '
        Me.Label41.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label41.Location = New System.Drawing.Point(96, 7)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(16, 16)
        Me.Label41.TabIndex = 4
        Me.Label41.Text = "("
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label28.Location = New System.Drawing.Point(40, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 16)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "補正"
        '
        'txtF2HoseiF
        '
        Me.txtF2HoseiF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtF2HoseiF.BackColor = System.Drawing.Color.White
        Me.txtF2HoseiF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtF2HoseiF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtF2HoseiF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtF2HoseiF.Location = New System.Drawing.Point(118, 4)
        Me.txtF2HoseiF.MaxLength = 5
        Me.txtF2HoseiF.Name = "txtF2HoseiF"
        Me.txtF2HoseiF.Size = New System.Drawing.Size(80, 23)
        Me.txtF2HoseiF.TabIndex = 208
        Me.txtF2HoseiF.Tag = "61"
        Me.txtF2HoseiF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label14, 0, 0)
        Me.TableLayoutPanel3.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(1, 34)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel3, 2)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(232, 59)
        Me.TableLayoutPanel3.TabIndex = 20
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label14.Location = New System.Drawing.Point(80, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 16)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "車両重量"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label61)
        Me.Panel4.Controls.Add(Me.Label106)
        Me.Panel4.Controls.Add(Me.Label107)
        Me.Panel4.Controls.Add(Me.Label49)
        Me.Panel4.Controls.Add(Me.Label108)
        Me.Panel4.Controls.Add(Me.txtCapacityChild)
        Me.Panel4.Controls.Add(Me.txtCapacity)
        Me.Panel4.Controls.Add(Me.txtKCapacity)
        Me.Panel4.Location = New System.Drawing.Point(1, 126)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(232, 61)
        Me.Panel4.TabIndex = 209
        '
        'Label61
        '
        Me.Label61.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label61.Location = New System.Drawing.Point(205, 35)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(24, 16)
        Me.Label61.TabIndex = 4
        Me.Label61.Text = "人"
        '
        'Label106
        '
        Me.Label106.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label106.Location = New System.Drawing.Point(197, 8)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(32, 16)
        Me.Label106.TabIndex = 4
        Me.Label106.Text = ")人"
        '
        'Label107
        '
        Me.Label107.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label107.Location = New System.Drawing.Point(129, 8)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(16, 16)
        Me.Label107.TabIndex = 4
        Me.Label107.Text = "("
        '
        'Label49
        '
        Me.Label49.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label49.Location = New System.Drawing.Point(86, 35)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(40, 16)
        Me.Label49.TabIndex = 4
        Me.Label49.Text = "小人"
        '
        'Label108
        '
        Me.Label108.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label108.Location = New System.Drawing.Point(8, 8)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(72, 16)
        Me.Label108.TabIndex = 4
        Me.Label108.Text = "乗車定員"
        '
        'txtCapacityChild
        '
        Me.txtCapacityChild.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCapacityChild.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCapacityChild.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCapacityChild.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCapacityChild.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCapacityChild.Location = New System.Drawing.Point(151, 32)
        Me.txtCapacityChild.MaxLength = 3
        Me.txtCapacityChild.Name = "txtCapacityChild"
        Me.txtCapacityChild.Size = New System.Drawing.Size(40, 23)
        Me.txtCapacityChild.TabIndex = 211
        Me.txtCapacityChild.Tag = "129"
        Me.txtCapacityChild.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCapacity
        '
        Me.txtCapacity.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCapacity.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCapacity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCapacity.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCapacity.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCapacity.Location = New System.Drawing.Point(83, 5)
        Me.txtCapacity.MaxLength = 3
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.Size = New System.Drawing.Size(40, 23)
        Me.txtCapacity.TabIndex = 209
        Me.txtCapacity.Tag = "64"
        Me.txtCapacity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKCapacity
        '
        Me.txtKCapacity.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKCapacity.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKCapacity.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKCapacity.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKCapacity.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKCapacity.Location = New System.Drawing.Point(151, 5)
        Me.txtKCapacity.MaxLength = 3
        Me.txtKCapacity.Name = "txtKCapacity"
        Me.txtKCapacity.Size = New System.Drawing.Size(40, 23)
        Me.txtKCapacity.TabIndex = 210
        Me.txtKCapacity.Tag = "65"
        Me.txtKCapacity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel5
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel5, 2)
        Me.Panel5.Controls.Add(Me.Label109)
        Me.Panel5.Controls.Add(Me.Label110)
        Me.Panel5.Controls.Add(Me.txtCapacityF)
        Me.Panel5.Controls.Add(Me.txtKCapacityF)
        Me.Panel5.Location = New System.Drawing.Point(235, 126)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(235, 62)
        Me.Panel5.TabIndex = 211
        '
        'Label109
        '
        Me.Label109.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label109.Location = New System.Drawing.Point(204, 23)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(16, 16)
        Me.Label109.TabIndex = 4
        Me.Label109.Text = ")"
        '
        'Label110
        '
        Me.Label110.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label110.Location = New System.Drawing.Point(96, 23)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(16, 16)
        Me.Label110.TabIndex = 4
        Me.Label110.Text = "("
        '
        'txtCapacityF
        '
        Me.txtCapacityF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCapacityF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCapacityF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCapacityF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCapacityF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCapacityF.Location = New System.Drawing.Point(10, 20)
        Me.txtCapacityF.MaxLength = 5
        Me.txtCapacityF.Name = "txtCapacityF"
        Me.txtCapacityF.Size = New System.Drawing.Size(80, 23)
        Me.txtCapacityF.TabIndex = 212
        Me.txtCapacityF.Tag = "66"
        Me.txtCapacityF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKCapacityF
        '
        Me.txtKCapacityF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKCapacityF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKCapacityF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKCapacityF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKCapacityF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKCapacityF.Location = New System.Drawing.Point(118, 20)
        Me.txtKCapacityF.MaxLength = 5
        Me.txtKCapacityF.Name = "txtKCapacityF"
        Me.txtKCapacityF.Size = New System.Drawing.Size(80, 23)
        Me.txtKCapacityF.TabIndex = 213
        Me.txtKCapacityF.Tag = "69"
        Me.txtKCapacityF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.txtCarWeightTotal, 0, 0)
        Me.TableLayoutPanel5.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(707, 34)
    End Sub

End Class
