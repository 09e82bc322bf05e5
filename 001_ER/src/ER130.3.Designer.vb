Partial Class ER130
    Inherits BaseForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel1.SetRowSpan(Me.TableLayoutPanel5, 2)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(238, 59)
        Me.TableLayoutPanel5.TabIndex = 207
        '
        'txtCarWeightTotal
        '
        Me.txtCarWeightTotal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarWeightTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarWeightTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarWeightTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarWeightTotal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarWeightTotal.Location = New System.Drawing.Point(79, 18)
        Me.txtCarWeightTotal.MaxLength = 5
        Me.txtCarWeightTotal.Name = "txtCarWeightTotal"
        Me.txtCarWeightTotal.Size = New System.Drawing.Size(80, 23)
        Me.txtCarWeightTotal.TabIndex = 207
        Me.txtCarWeightTotal.Tag = "60"
        Me.txtCarWeightTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label5.Location = New System.Drawing.Point(782, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "合計（kg）"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label47)
        Me.Panel3.Controls.Add(Me.lblF2HoseiTotal)
        Me.Panel3.Controls.Add(Me.Label50)
        Me.Panel3.Controls.Add(Me.Label52)
        Me.Panel3.Location = New System.Drawing.Point(707, 95)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(238, 30)
        Me.Panel3.TabIndex = 20
        '
        'Label47
        '
        Me.Label47.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label47.Location = New System.Drawing.Point(205, 7)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(16, 16)
        Me.Label47.TabIndex = 4
        Me.Label47.Text = ")"
        '
        'lblF2HoseiTotal
        '
        Me.lblF2HoseiTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblF2HoseiTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblF2HoseiTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblF2HoseiTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblF2HoseiTotal.Location = New System.Drawing.Point(117, 4)
        Me.lblF2HoseiTotal.Margin = New System.Windows.Forms.Padding(3)
        Me.lblF2HoseiTotal.Name = "lblF2HoseiTotal"
        Me.lblF2HoseiTotal.Size = New System.Drawing.Size(80, 23)
        Me.lblF2HoseiTotal.TabIndex = 15
        Me.lblF2HoseiTotal.Tag = "63"
        Me.lblF2HoseiTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label50.Location = New System.Drawing.Point(97, 7)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(16, 16)
        Me.Label50.TabIndex = 4
        Me.Label50.Text = "("
        '
        'Label52
        '
        Me.Label52.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label52.Location = New System.Drawing.Point(41, 7)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(40, 16)
        Me.Label52.TabIndex = 4
        Me.Label52.Text = "補正"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label113)
        Me.Panel7.Controls.Add(Me.Label114)
        Me.Panel7.Controls.Add(Me.txtCapacityTotal)
        Me.Panel7.Controls.Add(Me.txtKCapacityTotal)
        Me.Panel7.Location = New System.Drawing.Point(707, 126)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(238, 62)
        Me.Panel7.TabIndex = 215
        '
        'Label113
        '
        Me.Label113.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label113.Location = New System.Drawing.Point(205, 23)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(16, 16)
        Me.Label113.TabIndex = 4
        Me.Label113.Text = ")"
        '
        'Label114
        '
        Me.Label114.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label114.Location = New System.Drawing.Point(97, 23)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(16, 16)
        Me.Label114.TabIndex = 4
        Me.Label114.Text = "("
        '
        'txtCapacityTotal
        '
        Me.txtCapacityTotal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCapacityTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCapacityTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCapacityTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCapacityTotal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCapacityTotal.Location = New System.Drawing.Point(11, 20)
        Me.txtCapacityTotal.MaxLength = 4
        Me.txtCapacityTotal.Name = "txtCapacityTotal"
        Me.txtCapacityTotal.Size = New System.Drawing.Size(80, 23)
        Me.txtCapacityTotal.TabIndex = 216
        Me.txtCapacityTotal.Tag = "68"
        Me.txtCapacityTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKCapacityTotal
        '
        Me.txtKCapacityTotal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKCapacityTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKCapacityTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKCapacityTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKCapacityTotal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKCapacityTotal.Location = New System.Drawing.Point(120, 20)
        Me.txtKCapacityTotal.MaxLength = 4
        Me.txtKCapacityTotal.Name = "txtKCapacityTotal"
        Me.txtKCapacityTotal.Size = New System.Drawing.Size(80, 23)
        Me.txtKCapacityTotal.TabIndex = 217
        Me.txtKCapacityTotal.Tag = "71"
        Me.txtKCapacityTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel22.ColumnCount = 1
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel22, 2)
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel22.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel22.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel22.Location = New System.Drawing.Point(471, 1)
        Me.TableLayoutPanel22.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 1
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel22.Size = New System.Drawing.Size(235, 31)
        Me.TableLayoutPanel22.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label4.Location = New System.Drawing.Point(73, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "後輪（kg）"
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel23.ColumnCount = 1
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel23, 2)
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel23.Controls.Add(Me.txtCarWeightR, 0, 0)
        Me.TableLayoutPanel23.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel23.Location = New System.Drawing.Point(471, 33)
        Me.TableLayoutPanel23.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.RowCount = 1
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel23.Size = New System.Drawing.Size(235, 30)
        Me.TableLayoutPanel23.TabIndex = 204
        '
        'txtCarWeightR
        '
        Me.txtCarWeightR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarWeightR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarWeightR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarWeightR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarWeightR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarWeightR.Location = New System.Drawing.Point(77, 3)
        Me.txtCarWeightR.MaxLength = 5
        Me.txtCarWeightR.Name = "txtCarWeightR"
        Me.txtCarWeightR.Size = New System.Drawing.Size(80, 23)
        Me.txtCarWeightR.TabIndex = 204
        Me.txtCarWeightR.Tag = "57"
        Me.txtCarWeightR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel2
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel2, 2)
        Me.Panel2.Controls.Add(Me.Label43)
        Me.Panel2.Controls.Add(Me.lblF2HoseiR)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Location = New System.Drawing.Point(471, 95)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(235, 30)
        Me.Panel2.TabIndex = 20
        '
        'Label43
        '
        Me.Label43.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label43.Location = New System.Drawing.Point(204, 7)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(16, 16)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = ")"
        '
        'lblF2HoseiR
        '
        Me.lblF2HoseiR.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblF2HoseiR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblF2HoseiR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblF2HoseiR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblF2HoseiR.Location = New System.Drawing.Point(117, 4)
        Me.lblF2HoseiR.Margin = New System.Windows.Forms.Padding(3)
        Me.lblF2HoseiR.Name = "lblF2HoseiR"
        Me.lblF2HoseiR.Size = New System.Drawing.Size(80, 23)
        Me.lblF2HoseiR.TabIndex = 15
        Me.lblF2HoseiR.Tag = "62"
        Me.lblF2HoseiR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label44.Location = New System.Drawing.Point(96, 7)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(16, 16)
        Me.Label44.TabIndex = 4
        Me.Label44.Text = "("
        '
        'Label45
        '
        Me.Label45.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label45.Location = New System.Drawing.Point(40, 7)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 16)
        Me.Label45.TabIndex = 4
        Me.Label45.Text = "補正"
        '
        'Panel6
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel6, 2)
        Me.Panel6.Controls.Add(Me.Label111)
        Me.Panel6.Controls.Add(Me.Label112)
        Me.Panel6.Controls.Add(Me.txtCapacityR)
        Me.Panel6.Controls.Add(Me.txtKCapacityR)
        Me.Panel6.Location = New System.Drawing.Point(471, 126)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(235, 62)
        Me.Panel6.TabIndex = 213
        '
        'Label111
        '
        Me.Label111.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label111.Location = New System.Drawing.Point(204, 23)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(16, 16)
        Me.Label111.TabIndex = 4
        Me.Label111.Text = ")"
        '
        'Label112
        '
        Me.Label112.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label112.Location = New System.Drawing.Point(96, 23)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(16, 16)
        Me.Label112.TabIndex = 4
        Me.Label112.Text = "("
        '
        'txtCapacityR
        '
        Me.txtCapacityR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCapacityR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCapacityR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCapacityR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCapacityR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCapacityR.Location = New System.Drawing.Point(10, 20)
        Me.txtCapacityR.MaxLength = 5
        Me.txtCapacityR.Name = "txtCapacityR"
        Me.txtCapacityR.Size = New System.Drawing.Size(80, 23)
        Me.txtCapacityR.TabIndex = 214
        Me.txtCapacityR.Tag = "67"
        Me.txtCapacityR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKCapacityR
        '
        Me.txtKCapacityR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKCapacityR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKCapacityR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKCapacityR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKCapacityR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKCapacityR.Location = New System.Drawing.Point(118, 20)
        Me.txtKCapacityR.MaxLength = 5
        Me.txtKCapacityR.Name = "txtKCapacityR"
        Me.txtKCapacityR.Size = New System.Drawing.Size(80, 23)
        Me.txtKCapacityR.TabIndex = 215
        Me.txtKCapacityR.Tag = "70"
        Me.txtKCapacityR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel4, 2)
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel4.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(235, 1)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(235, 31)
        Me.TableLayoutPanel4.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label3.Location = New System.Drawing.Point(73, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "前輪（kg）"
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel24.ColumnCount = 1
        Me.TableLayoutPanel1.SetColumnSpan(Me.TableLayoutPanel24, 2)
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel24.Controls.Add(Me.txtCarWeightF, 0, 0)
        Me.TableLayoutPanel24.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel24.Location = New System.Drawing.Point(235, 33)
        Me.TableLayoutPanel24.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.RowCount = 1
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel24.Size = New System.Drawing.Size(235, 30)
        Me.TableLayoutPanel24.TabIndex = 201
        '
        'txtCarWeightF
        '
        Me.txtCarWeightF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarWeightF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarWeightF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarWeightF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarWeightF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarWeightF.Location = New System.Drawing.Point(77, 3)
        Me.txtCarWeightF.MaxLength = 5
        Me.txtCarWeightF.Name = "txtCarWeightF"
        Me.txtCarWeightF.Size = New System.Drawing.Size(80, 23)
        Me.txtCarWeightF.TabIndex = 201
        Me.txtCarWeightF.Tag = "54"
        Me.txtCarWeightF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCarWeightFF
        '
        Me.txtCarWeightFF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarWeightFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarWeightFF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarWeightFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarWeightFF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarWeightFF.Location = New System.Drawing.Point(253, 67)
        Me.txtCarWeightFF.MaxLength = 5
        Me.txtCarWeightFF.Name = "txtCarWeightFF"
        Me.txtCarWeightFF.Size = New System.Drawing.Size(80, 23)
        Me.txtCarWeightFF.TabIndex = 202
        Me.txtCarWeightFF.Tag = "55"
        Me.txtCarWeightFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCarWeightFR
        '
        Me.txtCarWeightFR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarWeightFR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarWeightFR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarWeightFR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarWeightFR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarWeightFR.Location = New System.Drawing.Point(371, 67)
        Me.txtCarWeightFR.MaxLength = 5
        Me.txtCarWeightFR.Name = "txtCarWeightFR"
        Me.txtCarWeightFR.Size = New System.Drawing.Size(80, 23)
        Me.txtCarWeightFR.TabIndex = 203
        Me.txtCarWeightFR.Tag = "56"
        Me.txtCarWeightFR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel6.ColumnCount = 6
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 233.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel8, 5, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel14, 4, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.txtLoadIndexRR, 4, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel12, 0, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.Label67, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel15, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel18, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel10, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel9, 0, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.Label77, 0, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.Label78, 0, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.Label79, 0, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.Label115, 0, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.Label66, 5, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel17, 5, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel8, 5, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel10, 5, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel2, 3, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel16, 3, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel19, 3, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel13, 3, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.txtLoadIndexRF, 3, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.txtSpeedMarkRF, 3, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.txtTireSuishoRF, 3, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.txtTireSuishoRR, 4, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.txtSpeedMarkRR, 4, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.txtLoadIndexFF, 1, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.txtLoadIndexFR, 2, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.txtSpeedMarkFF, 1, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.txtSpeedMarkFR, 2, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.txtTireSuishoFF, 1, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.txtTireSuishoFR, 2, 10)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel11, 1, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.Panel12, 2, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel14, 1, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel15, 1, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel16, 3, 6)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel17, 3, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCarAllWeightRF, 3, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCarAllWeightRR, 4, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel11, 3, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel18, 1, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.txtKyoyogendoRF, 3, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.txtKyoyogendoRR, 4, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.txtKyoyogendoFF, 1, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.txtKyoyogendoFR, 2, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCarAllWeightFF, 1, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.txtCarAllWeightFR, 2, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.TableLayoutPanel7, 1, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(12, 160)
        Me.TableLayoutPanel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 12
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.236325!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.23251!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.23251!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.23251!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.23251!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.254003!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.316774!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.574711!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.316774!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.249543!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.817616!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.304217!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(946, 415)
        Me.TableLayoutPanel6.TabIndex = 209
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel8.ColumnCount = 1
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.txtKyoyogendoTotal, 0, 0)
        Me.TableLayoutPanel8.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(707, 140)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel6.SetRowSpan(Me.TableLayoutPanel8, 2)
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(237, 61)
        Me.TableLayoutPanel8.TabIndex = 239
        '
        'txtKyoyogendoTotal
        '
        Me.txtKyoyogendoTotal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKyoyogendoTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKyoyogendoTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKyoyogendoTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKyoyogendoTotal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKyoyogendoTotal.Location = New System.Drawing.Point(78, 19)
        Me.txtKyoyogendoTotal.MaxLength = 6
        Me.txtKyoyogendoTotal.Name = "txtKyoyogendoTotal"
        Me.txtKyoyogendoTotal.Size = New System.Drawing.Size(80, 23)
        Me.txtKyoyogendoTotal.TabIndex = 240
        Me.txtKyoyogendoTotal.Tag = "94"
        Me.txtKyoyogendoTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.lblTireFukaRR)
        Me.Panel14.Controls.Add(Me.Label136)
        Me.Panel14.Location = New System.Drawing.Point(589, 378)
        Me.Panel14.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(117, 36)
        Me.Panel14.TabIndex = 20
        '
        'lblTireFukaRR
        '
        Me.lblTireFukaRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTireFukaRR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTireFukaRR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTireFukaRR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTireFukaRR.Location = New System.Drawing.Point(8, 7)
        Me.lblTireFukaRR.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTireFukaRR.Name = "lblTireFukaRR"
        Me.lblTireFukaRR.Size = New System.Drawing.Size(90, 23)
        Me.lblTireFukaRR.TabIndex = 27
        Me.lblTireFukaRR.Tag = "114"
        Me.lblTireFukaRR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label136
        '
        Me.Label136.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label136.Location = New System.Drawing.Point(100, 10)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(16, 16)
        Me.Label136.TabIndex = 4
        Me.Label136.Text = "%"
        '
        'txtLoadIndexRR
        '
        Me.txtLoadIndexRR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtLoadIndexRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLoadIndexRR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoadIndexRR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtLoadIndexRR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLoadIndexRR.Location = New System.Drawing.Point(607, 279)
        Me.txtLoadIndexRR.MaxLength = 3
        Me.txtLoadIndexRR.Name = "txtLoadIndexRR"
        Me.txtLoadIndexRR.Size = New System.Drawing.Size(80, 23)
        Me.txtLoadIndexRR.TabIndex = 248
        Me.txtLoadIndexRR.Tag = "105"
        Me.txtLoadIndexRR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel12.ColumnCount = 1
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.Label54, 0, 0)
        Me.TableLayoutPanel12.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(1, 140)
        Me.TableLayoutPanel12.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 1
        Me.TableLayoutPanel6.SetRowSpan(Me.TableLayoutPanel12, 2)
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(233, 61)
        Me.TableLayoutPanel12.TabIndex = 20
        '
        'Label54
        '
        Me.Label54.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label54.Location = New System.Drawing.Point(64, 22)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(104, 16)
        Me.Label54.TabIndex = 4
        Me.Label54.Text = "許容軸重限度"
        '
        'Label67
        '
        Me.Label67.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label67.Location = New System.Drawing.Point(73, 43)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(88, 16)
        Me.Label67.TabIndex = 4
        Me.Label67.Text = "最大積載量"
        '
        'Panel15
        '
        Me.TableLayoutPanel6.SetColumnSpan(Me.Panel15, 2)
        Me.Panel15.Controls.Add(Me.Label121)
        Me.Panel15.Controls.Add(Me.Label122)
        Me.Panel15.Controls.Add(Me.txtMaxLoadingF)
        Me.Panel15.Controls.Add(Me.txtKMaxLoadingF)
        Me.Panel15.Location = New System.Drawing.Point(235, 35)
        Me.Panel15.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(235, 33)
        Me.Panel15.TabIndex = 217
        '
        'Label121
        '
        Me.Label121.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label121.Location = New System.Drawing.Point(217, 8)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(16, 16)
        Me.Label121.TabIndex = 4
        Me.Label121.Text = ")"
        '
        'Label122
        '
        Me.Label122.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label122.Location = New System.Drawing.Point(119, 8)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(16, 16)
        Me.Label122.TabIndex = 4
        Me.Label122.Text = "("
        '
        'txtMaxLoadingF
        '
        Me.txtMaxLoadingF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtMaxLoadingF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMaxLoadingF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaxLoadingF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtMaxLoadingF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMaxLoadingF.Location = New System.Drawing.Point(18, 5)
        Me.txtMaxLoadingF.MaxLength = 6
        Me.txtMaxLoadingF.Name = "txtMaxLoadingF"
        Me.txtMaxLoadingF.Size = New System.Drawing.Size(80, 23)
        Me.txtMaxLoadingF.TabIndex = 218
        Me.txtMaxLoadingF.Tag = "72"
        Me.txtMaxLoadingF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKMaxLoadingF
        '
        Me.txtKMaxLoadingF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKMaxLoadingF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKMaxLoadingF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKMaxLoadingF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKMaxLoadingF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKMaxLoadingF.Location = New System.Drawing.Point(136, 5)
        Me.txtKMaxLoadingF.MaxLength = 6
        Me.txtKMaxLoadingF.Name = "txtKMaxLoadingF"
        Me.txtKMaxLoadingF.Size = New System.Drawing.Size(80, 23)
        Me.txtKMaxLoadingF.TabIndex = 219
        Me.txtKMaxLoadingF.Tag = "75"
        Me.txtKMaxLoadingF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel18
        '
        Me.TableLayoutPanel6.SetColumnSpan(Me.Panel18, 2)
        Me.Panel18.Controls.Add(Me.Label127)
        Me.Panel18.Controls.Add(Me.Label128)
        Me.Panel18.Controls.Add(Me.txtCarAllWeightF)
        Me.Panel18.Controls.Add(Me.txtKCarAllWeightF)
        Me.Panel18.Location = New System.Drawing.Point(235, 69)
        Me.Panel18.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(235, 33)
        Me.Panel18.TabIndex = 223
        '
        'Label127
        '
        Me.Label127.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label127.Location = New System.Drawing.Point(217, 8)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(16, 16)
        Me.Label127.TabIndex = 4
        Me.Label127.Text = ")"
        '
        'Label128
        '
        Me.Label128.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label128.Location = New System.Drawing.Point(119, 8)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(16, 16)
        Me.Label128.TabIndex = 4
        Me.Label128.Text = "("
        '
        'txtCarAllWeightF
        '
        Me.txtCarAllWeightF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarAllWeightF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarAllWeightF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarAllWeightF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarAllWeightF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarAllWeightF.Location = New System.Drawing.Point(18, 5)
        Me.txtCarAllWeightF.MaxLength = 6
        Me.txtCarAllWeightF.Name = "txtCarAllWeightF"
        Me.txtCarAllWeightF.Size = New System.Drawing.Size(80, 23)
        Me.txtCarAllWeightF.TabIndex = 224
        Me.txtCarAllWeightF.Tag = "78"
        Me.txtCarAllWeightF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKCarAllWeightF
        '
        Me.txtKCarAllWeightF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKCarAllWeightF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKCarAllWeightF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKCarAllWeightF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKCarAllWeightF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKCarAllWeightF.Location = New System.Drawing.Point(136, 5)
        Me.txtKCarAllWeightF.MaxLength = 6
        Me.txtKCarAllWeightF.Name = "txtKCarAllWeightF"
        Me.txtKCarAllWeightF.Size = New System.Drawing.Size(80, 23)
        Me.txtKCarAllWeightF.TabIndex = 225
        Me.txtKCarAllWeightF.Tag = "85"
        Me.txtKCarAllWeightF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel10.ColumnCount = 1
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Label120, 0, 0)
        Me.TableLayoutPanel10.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(1, 72)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 1
        Me.TableLayoutPanel6.SetRowSpan(Me.TableLayoutPanel10, 2)
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(233, 61)
        Me.TableLayoutPanel10.TabIndex = 20
        '
        'Label120
        '
        Me.Label120.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label120.Location = New System.Drawing.Point(72, 22)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(88, 16)
        Me.Label120.TabIndex = 4
        Me.Label120.Text = "車両総重量"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label69)
        Me.Panel9.Controls.Add(Me.Label68)
        Me.Panel9.Controls.Add(Me.Label55)
        Me.Panel9.Location = New System.Drawing.Point(1, 205)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel9.Name = "Panel9"
        Me.TableLayoutPanel6.SetRowSpan(Me.Panel9, 2)
        Me.Panel9.Size = New System.Drawing.Size(233, 66)
        Me.Panel9.TabIndex = 20
        '
        'Label69
        '
        Me.Label69.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label69.Location = New System.Drawing.Point(188, 43)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(24, 16)
        Me.Label69.TabIndex = 4
        Me.Label69.Text = "後"
        '
        'Label68
        '
        Me.Label68.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label68.Location = New System.Drawing.Point(188, 7)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(24, 16)
        Me.Label68.TabIndex = 4
        Me.Label68.Text = "前"
        '
        'Label55
        '
        Me.Label55.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label55.Location = New System.Drawing.Point(64, 26)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(104, 16)
        Me.Label55.TabIndex = 4
        Me.Label55.Text = "タイヤサイズ"
        '
        'Label77
        '
        Me.Label77.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label77.Location = New System.Drawing.Point(41, 282)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(152, 16)
        Me.Label77.TabIndex = 4
        Me.Label77.Text = "ロードインデックス"
        '
        'Label78
        '
        Me.Label78.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label78.Location = New System.Drawing.Point(81, 316)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(72, 16)
        Me.Label78.TabIndex = 4
        Me.Label78.Text = "速度記号"
        '
        'Label79
        '
        Me.Label79.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label79.Location = New System.Drawing.Point(57, 351)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(120, 16)
        Me.Label79.TabIndex = 4
        Me.Label79.Text = "タイヤ推奨荷重"
        '
        'Label115
        '
        Me.Label115.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label115.Location = New System.Drawing.Point(65, 388)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(104, 16)
        Me.Label115.TabIndex = 4
        Me.Label115.Text = "タイヤ負荷率"
        '
        'Label66
        '
        Me.Label66.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label66.Location = New System.Drawing.Point(782, 9)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(88, 16)
        Me.Label66.TabIndex = 4
        Me.Label66.Text = "合計（kg）"
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.Label125)
        Me.Panel17.Controls.Add(Me.Label126)
        Me.Panel17.Controls.Add(Me.txtMaxLoadingTotal)
        Me.Panel17.Controls.Add(Me.txtKMaxLoadingTotal)
        Me.Panel17.Location = New System.Drawing.Point(707, 35)
        Me.Panel17.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(237, 33)
        Me.Panel17.TabIndex = 221
        '
        'Label125
        '
        Me.Label125.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label125.AutoSize = True
        Me.Label125.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label125.Location = New System.Drawing.Point(217, 8)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(16, 16)
        Me.Label125.TabIndex = 4
        Me.Label125.Text = ")"
        '
        'Label126
        '
        Me.Label126.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label126.Location = New System.Drawing.Point(119, 8)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(16, 16)
        Me.Label126.TabIndex = 4
        Me.Label126.Text = "("
        '
        'txtMaxLoadingTotal
        '
        Me.txtMaxLoadingTotal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtMaxLoadingTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMaxLoadingTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaxLoadingTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtMaxLoadingTotal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMaxLoadingTotal.Location = New System.Drawing.Point(18, 5)
        Me.txtMaxLoadingTotal.MaxLength = 5
        Me.txtMaxLoadingTotal.Name = "txtMaxLoadingTotal"
        Me.txtMaxLoadingTotal.Size = New System.Drawing.Size(80, 23)
        Me.txtMaxLoadingTotal.TabIndex = 222
        Me.txtMaxLoadingTotal.Tag = "74"
        Me.txtMaxLoadingTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKMaxLoadingTotal
        '
        Me.txtKMaxLoadingTotal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKMaxLoadingTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKMaxLoadingTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKMaxLoadingTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKMaxLoadingTotal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKMaxLoadingTotal.Location = New System.Drawing.Point(136, 5)
        Me.txtKMaxLoadingTotal.MaxLength = 5
        Me.txtKMaxLoadingTotal.Name = "txtKMaxLoadingTotal"
        Me.txtKMaxLoadingTotal.Size = New System.Drawing.Size(80, 23)
        Me.txtKMaxLoadingTotal.TabIndex = 223
        Me.txtKMaxLoadingTotal.Tag = "77"
        Me.txtKMaxLoadingTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label56)
        Me.Panel8.Controls.Add(Me.Label57)
        Me.Panel8.Controls.Add(Me.txtCarAllWeightTotal)
        Me.Panel8.Controls.Add(Me.txtKCarAllWeightTotal)
        Me.Panel8.Location = New System.Drawing.Point(707, 69)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel8.Name = "Panel8"
        Me.TableLayoutPanel6.SetRowSpan(Me.Panel8, 2)
        Me.Panel8.Size = New System.Drawing.Size(237, 67)
        Me.Panel8.TabIndex = 231
        '
        'Label56
        '
        Me.Label56.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label56.Location = New System.Drawing.Point(219, 25)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(16, 16)
        Me.Label56.TabIndex = 4
        Me.Label56.Text = ")"
        '
        'Label57
        '
        Me.Label57.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label57.Location = New System.Drawing.Point(119, 25)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(16, 16)
        Me.Label57.TabIndex = 4
        Me.Label57.Text = "("
        '
        'txtCarAllWeightTotal
        '
        Me.txtCarAllWeightTotal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarAllWeightTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarAllWeightTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarAllWeightTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarAllWeightTotal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarAllWeightTotal.Location = New System.Drawing.Point(18, 22)
        Me.txtCarAllWeightTotal.MaxLength = 6
        Me.txtCarAllWeightTotal.Name = "txtCarAllWeightTotal"
        Me.txtCarAllWeightTotal.Size = New System.Drawing.Size(80, 23)
        Me.txtCarAllWeightTotal.TabIndex = 232
        Me.txtCarAllWeightTotal.Tag = "84"
        Me.txtCarAllWeightTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKCarAllWeightTotal
        '
        Me.txtKCarAllWeightTotal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKCarAllWeightTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKCarAllWeightTotal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKCarAllWeightTotal.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKCarAllWeightTotal.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKCarAllWeightTotal.Location = New System.Drawing.Point(136, 22)
        Me.txtKCarAllWeightTotal.MaxLength = 6
        Me.txtKCarAllWeightTotal.Name = "txtKCarAllWeightTotal"
        Me.txtKCarAllWeightTotal.Size = New System.Drawing.Size(80, 23)
        Me.txtKCarAllWeightTotal.TabIndex = 233
        Me.txtKCarAllWeightTotal.Tag = "87"
        Me.txtKCarAllWeightTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.lblFKajuwariai)
        Me.Panel10.Controls.Add(Me.Label76)
        Me.Panel10.Controls.Add(Me.Label70)
        Me.Panel10.Controls.Add(Me.Label118)
        Me.Panel10.Controls.Add(Me.Label75)
        Me.Panel10.Controls.Add(Me.Label117)
        Me.Panel10.Controls.Add(Me.Label74)
        Me.Panel10.Controls.Add(Me.Label73)
        Me.Panel10.Controls.Add(Me.Label72)
        Me.Panel10.Controls.Add(Me.Label71)
        Me.Panel10.Controls.Add(Me.cmbFKajuwariaikijun)
        Me.Panel10.Controls.Add(Me.cmbMaxAnteikeishakakuKijun)
        Me.Panel10.Controls.Add(Me.cmbCarColor)
        Me.Panel10.Controls.Add(Me.txtMaxAnteikeishakakuRight)
        Me.Panel10.Controls.Add(Me.txtMaxAnteikeishakakuLeft)
        Me.Panel10.Location = New System.Drawing.Point(707, 205)
        Me.Panel10.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel10.Name = "Panel10"
        Me.TableLayoutPanel6.SetRowSpan(Me.Panel10, 6)
        Me.Panel10.Size = New System.Drawing.Size(237, 209)
        Me.Panel10.TabIndex = 256
        '
        'lblFKajuwariai
        '
        Me.lblFKajuwariai.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblFKajuwariai.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFKajuwariai.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFKajuwariai.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFKajuwariai.Location = New System.Drawing.Point(15, 179)
        Me.lblFKajuwariai.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFKajuwariai.Name = "lblFKajuwariai"
        Me.lblFKajuwariai.Size = New System.Drawing.Size(92, 23)
        Me.lblFKajuwariai.TabIndex = 27
        Me.lblFKajuwariai.Tag = "119"
        Me.lblFKajuwariai.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label76
        '
        Me.Label76.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label76.Location = New System.Drawing.Point(12, 158)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(104, 16)
        Me.Label76.TabIndex = 4
        Me.Label76.Text = "前輪荷重割合"
        '
        'Label70
        '
        Me.Label70.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label70.Location = New System.Drawing.Point(12, 63)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(136, 16)
        Me.Label70.TabIndex = 4
        Me.Label70.Text = "最大安定傾斜角度"
        '
        'Label118
        '
        Me.Label118.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label118.Location = New System.Drawing.Point(209, 181)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(16, 16)
        Me.Label118.TabIndex = 4
        Me.Label118.Text = "%"
        '
        'Label75
        '
        Me.Label75.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label75.Location = New System.Drawing.Point(211, 127)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(24, 16)
        Me.Label75.TabIndex = 4
        Me.Label75.Text = "°"
        '
        'Label117
        '
        Me.Label117.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label117.Location = New System.Drawing.Point(110, 182)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(24, 16)
        Me.Label117.TabIndex = 4
        Me.Label117.Text = "≧"
        '
        'Label74
        '
        Me.Label74.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label74.Location = New System.Drawing.Point(110, 127)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(24, 16)
        Me.Label74.TabIndex = 4
        Me.Label74.Text = "≧"
        '
        'Label73
        '
        Me.Label73.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label73.Location = New System.Drawing.Point(110, 92)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(24, 16)
        Me.Label73.TabIndex = 4
        Me.Label73.Text = "右"
        '
        'Label72
        '
        Me.Label72.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label72.Location = New System.Drawing.Point(23, 92)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(24, 16)
        Me.Label72.TabIndex = 4
        Me.Label72.Text = "左"
        '
        'Label71
        '
        Me.Label71.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label71.Location = New System.Drawing.Point(12, 3)
    End Sub

End Class
