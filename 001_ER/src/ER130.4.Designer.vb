Partial Class ER130
    Inherits BaseForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'Label71
        '
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(88, 16)
        Me.Label71.TabIndex = 4
        Me.Label71.Text = "車体の塗色"
        '
        'cmbFKajuwariaikijun
        '
        Me.cmbFKajuwariaikijun.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbFKajuwariaikijun.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbFKajuwariaikijun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFKajuwariaikijun.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbFKajuwariaikijun.FormattingEnabled = True
        Me.cmbFKajuwariaikijun.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbFKajuwariaikijun.Location = New System.Drawing.Point(137, 177)
        Me.cmbFKajuwariaikijun.MaxLength = 2
        Me.cmbFKajuwariaikijun.Name = "cmbFKajuwariaikijun"
        Me.cmbFKajuwariaikijun.Size = New System.Drawing.Size(69, 24)
        Me.cmbFKajuwariaikijun.TabIndex = 261
        Me.cmbFKajuwariaikijun.Tag = "120"
        '
        'cmbMaxAnteikeishakakuKijun
        '
        Me.cmbMaxAnteikeishakakuKijun.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbMaxAnteikeishakakuKijun.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbMaxAnteikeishakakuKijun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaxAnteikeishakakuKijun.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbMaxAnteikeishakakuKijun.FormattingEnabled = True
        Me.cmbMaxAnteikeishakakuKijun.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbMaxAnteikeishakakuKijun.Location = New System.Drawing.Point(137, 123)
        Me.cmbMaxAnteikeishakakuKijun.MaxLength = 2
        Me.cmbMaxAnteikeishakakuKijun.Name = "cmbMaxAnteikeishakakuKijun"
        Me.cmbMaxAnteikeishakakuKijun.Size = New System.Drawing.Size(69, 24)
        Me.cmbMaxAnteikeishakakuKijun.TabIndex = 260
        Me.cmbMaxAnteikeishakakuKijun.Tag = "118"
        '
        'cmbCarColor
        '
        Me.cmbCarColor.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbCarColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbCarColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCarColor.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbCarColor.FormattingEnabled = True
        Me.cmbCarColor.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbCarColor.Location = New System.Drawing.Point(15, 27)
        Me.cmbCarColor.MaxLength = 2
        Me.cmbCarColor.Name = "cmbCarColor"
        Me.cmbCarColor.Size = New System.Drawing.Size(85, 24)
        Me.cmbCarColor.TabIndex = 257
        Me.cmbCarColor.Tag = "115"
        '
        'txtMaxAnteikeishakakuRight
        '
        Me.txtMaxAnteikeishakakuRight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtMaxAnteikeishakakuRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMaxAnteikeishakakuRight.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaxAnteikeishakakuRight.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtMaxAnteikeishakakuRight.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMaxAnteikeishakakuRight.Location = New System.Drawing.Point(137, 89)
        Me.txtMaxAnteikeishakakuRight.MaxLength = 2
        Me.txtMaxAnteikeishakakuRight.Name = "txtMaxAnteikeishakakuRight"
        Me.txtMaxAnteikeishakakuRight.Size = New System.Drawing.Size(52, 23)
        Me.txtMaxAnteikeishakakuRight.TabIndex = 259
        Me.txtMaxAnteikeishakakuRight.Tag = "117"
        Me.txtMaxAnteikeishakakuRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMaxAnteikeishakakuLeft
        '
        Me.txtMaxAnteikeishakakuLeft.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtMaxAnteikeishakakuLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMaxAnteikeishakakuLeft.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaxAnteikeishakakuLeft.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtMaxAnteikeishakakuLeft.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMaxAnteikeishakakuLeft.Location = New System.Drawing.Point(48, 89)
        Me.txtMaxAnteikeishakakuLeft.MaxLength = 2
        Me.txtMaxAnteikeishakakuLeft.Name = "txtMaxAnteikeishakakuLeft"
        Me.txtMaxAnteikeishakakuLeft.Size = New System.Drawing.Size(52, 23)
        Me.txtMaxAnteikeishakakuLeft.TabIndex = 258
        Me.txtMaxAnteikeishakakuLeft.Tag = "116"
        Me.txtMaxAnteikeishakakuLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel6.SetColumnSpan(Me.TableLayoutPanel2, 2)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label63, 0, 0)
        Me.TableLayoutPanel2.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(471, 1)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(235, 32)
        Me.TableLayoutPanel2.TabIndex = 20
        '
        'Label63
        '
        Me.Label63.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label63.Location = New System.Drawing.Point(73, 8)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(88, 16)
        Me.Label63.TabIndex = 4
        Me.Label63.Text = "後輪（kg）"
        '
        'Panel16
        '
        Me.TableLayoutPanel6.SetColumnSpan(Me.Panel16, 2)
        Me.Panel16.Controls.Add(Me.Label123)
        Me.Panel16.Controls.Add(Me.Label124)
        Me.Panel16.Controls.Add(Me.txtMaxLoadingR)
        Me.Panel16.Controls.Add(Me.txtKMaxLoadingR)
        Me.Panel16.Location = New System.Drawing.Point(471, 35)
        Me.Panel16.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(235, 33)
        Me.Panel16.TabIndex = 219
        '
        'Label123
        '
        Me.Label123.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label123.Location = New System.Drawing.Point(217, 8)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(16, 16)
        Me.Label123.TabIndex = 4
        Me.Label123.Text = ")"
        '
        'Label124
        '
        Me.Label124.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label124.Location = New System.Drawing.Point(119, 8)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(16, 16)
        Me.Label124.TabIndex = 4
        Me.Label124.Text = "("
        '
        'txtMaxLoadingR
        '
        Me.txtMaxLoadingR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtMaxLoadingR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMaxLoadingR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaxLoadingR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtMaxLoadingR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMaxLoadingR.Location = New System.Drawing.Point(18, 5)
        Me.txtMaxLoadingR.MaxLength = 6
        Me.txtMaxLoadingR.Name = "txtMaxLoadingR"
        Me.txtMaxLoadingR.Size = New System.Drawing.Size(80, 23)
        Me.txtMaxLoadingR.TabIndex = 220
        Me.txtMaxLoadingR.Tag = "73"
        Me.txtMaxLoadingR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKMaxLoadingR
        '
        Me.txtKMaxLoadingR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKMaxLoadingR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKMaxLoadingR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKMaxLoadingR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKMaxLoadingR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKMaxLoadingR.Location = New System.Drawing.Point(136, 5)
        Me.txtKMaxLoadingR.MaxLength = 6
        Me.txtKMaxLoadingR.Name = "txtKMaxLoadingR"
        Me.txtKMaxLoadingR.Size = New System.Drawing.Size(80, 23)
        Me.txtKMaxLoadingR.TabIndex = 221
        Me.txtKMaxLoadingR.Tag = "76"
        Me.txtKMaxLoadingR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel19
        '
        Me.TableLayoutPanel6.SetColumnSpan(Me.Panel19, 2)
        Me.Panel19.Controls.Add(Me.Label129)
        Me.Panel19.Controls.Add(Me.Label130)
        Me.Panel19.Controls.Add(Me.txtCarAllWeightR)
        Me.Panel19.Controls.Add(Me.txtKCarAllWeightR)
        Me.Panel19.Location = New System.Drawing.Point(471, 69)
        Me.Panel19.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(235, 33)
        Me.Panel19.TabIndex = 227
        '
        'Label129
        '
        Me.Label129.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label129.Location = New System.Drawing.Point(217, 8)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(16, 16)
        Me.Label129.TabIndex = 4
        Me.Label129.Text = ")"
        '
        'Label130
        '
        Me.Label130.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label130.Location = New System.Drawing.Point(119, 8)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(16, 16)
        Me.Label130.TabIndex = 4
        Me.Label130.Text = "("
        '
        'txtCarAllWeightR
        '
        Me.txtCarAllWeightR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarAllWeightR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarAllWeightR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarAllWeightR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarAllWeightR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarAllWeightR.Location = New System.Drawing.Point(18, 5)
        Me.txtCarAllWeightR.MaxLength = 6
        Me.txtCarAllWeightR.Name = "txtCarAllWeightR"
        Me.txtCarAllWeightR.Size = New System.Drawing.Size(80, 23)
        Me.txtCarAllWeightR.TabIndex = 228
        Me.txtCarAllWeightR.Tag = "81"
        Me.txtCarAllWeightR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKCarAllWeightR
        '
        Me.txtKCarAllWeightR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKCarAllWeightR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKCarAllWeightR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKCarAllWeightR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKCarAllWeightR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKCarAllWeightR.Location = New System.Drawing.Point(136, 5)
        Me.txtKCarAllWeightR.MaxLength = 6
        Me.txtKCarAllWeightR.Name = "txtKCarAllWeightR"
        Me.txtKCarAllWeightR.Size = New System.Drawing.Size(80, 23)
        Me.txtKCarAllWeightR.TabIndex = 229
        Me.txtKCarAllWeightR.Tag = "86"
        Me.txtKCarAllWeightR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.lblTireFukaRF)
        Me.Panel13.Controls.Add(Me.Label134)
        Me.Panel13.Location = New System.Drawing.Point(471, 378)
        Me.Panel13.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(117, 36)
        Me.Panel13.TabIndex = 20
        '
        'lblTireFukaRF
        '
        Me.lblTireFukaRF.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTireFukaRF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTireFukaRF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTireFukaRF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTireFukaRF.Location = New System.Drawing.Point(8, 7)
        Me.lblTireFukaRF.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTireFukaRF.Name = "lblTireFukaRF"
        Me.lblTireFukaRF.Size = New System.Drawing.Size(90, 23)
        Me.lblTireFukaRF.TabIndex = 27
        Me.lblTireFukaRF.Tag = "113"
        Me.lblTireFukaRF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label134
        '
        Me.Label134.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label134.Location = New System.Drawing.Point(100, 10)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(16, 16)
        Me.Label134.TabIndex = 4
        Me.Label134.Text = "%"
        '
        'txtLoadIndexRF
        '
        Me.txtLoadIndexRF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtLoadIndexRF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLoadIndexRF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoadIndexRF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtLoadIndexRF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLoadIndexRF.Location = New System.Drawing.Point(489, 279)
        Me.txtLoadIndexRF.MaxLength = 3
        Me.txtLoadIndexRF.Name = "txtLoadIndexRF"
        Me.txtLoadIndexRF.Size = New System.Drawing.Size(80, 23)
        Me.txtLoadIndexRF.TabIndex = 247
        Me.txtLoadIndexRF.Tag = "102"
        Me.txtLoadIndexRF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSpeedMarkRF
        '
        Me.txtSpeedMarkRF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtSpeedMarkRF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSpeedMarkRF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpeedMarkRF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSpeedMarkRF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSpeedMarkRF.Location = New System.Drawing.Point(489, 313)
        Me.txtSpeedMarkRF.MaxLength = 2
        Me.txtSpeedMarkRF.Name = "txtSpeedMarkRF"
        Me.txtSpeedMarkRF.Size = New System.Drawing.Size(80, 23)
        Me.txtSpeedMarkRF.TabIndex = 251
        Me.txtSpeedMarkRF.Tag = "103"
        Me.txtSpeedMarkRF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTireSuishoRF
        '
        Me.txtTireSuishoRF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTireSuishoRF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTireSuishoRF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTireSuishoRF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtTireSuishoRF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTireSuishoRF.Location = New System.Drawing.Point(489, 348)
        Me.txtTireSuishoRF.MaxLength = 6
        Me.txtTireSuishoRF.Name = "txtTireSuishoRF"
        Me.txtTireSuishoRF.Size = New System.Drawing.Size(80, 23)
        Me.txtTireSuishoRF.TabIndex = 255
        Me.txtTireSuishoRF.Tag = "109"
        Me.txtTireSuishoRF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTireSuishoRR
        '
        Me.txtTireSuishoRR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTireSuishoRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTireSuishoRR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTireSuishoRR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtTireSuishoRR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTireSuishoRR.Location = New System.Drawing.Point(607, 348)
        Me.txtTireSuishoRR.MaxLength = 6
        Me.txtTireSuishoRR.Name = "txtTireSuishoRR"
        Me.txtTireSuishoRR.Size = New System.Drawing.Size(80, 23)
        Me.txtTireSuishoRR.TabIndex = 256
        Me.txtTireSuishoRR.Tag = "110"
        Me.txtTireSuishoRR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSpeedMarkRR
        '
        Me.txtSpeedMarkRR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtSpeedMarkRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSpeedMarkRR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpeedMarkRR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSpeedMarkRR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSpeedMarkRR.Location = New System.Drawing.Point(607, 313)
        Me.txtSpeedMarkRR.MaxLength = 2
        Me.txtSpeedMarkRR.Name = "txtSpeedMarkRR"
        Me.txtSpeedMarkRR.Size = New System.Drawing.Size(80, 23)
        Me.txtSpeedMarkRR.TabIndex = 252
        Me.txtSpeedMarkRR.Tag = "106"
        Me.txtSpeedMarkRR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoadIndexFF
        '
        Me.txtLoadIndexFF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtLoadIndexFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLoadIndexFF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoadIndexFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtLoadIndexFF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLoadIndexFF.Location = New System.Drawing.Point(253, 279)
        Me.txtLoadIndexFF.MaxLength = 3
        Me.txtLoadIndexFF.Name = "txtLoadIndexFF"
        Me.txtLoadIndexFF.Size = New System.Drawing.Size(80, 23)
        Me.txtLoadIndexFF.TabIndex = 245
        Me.txtLoadIndexFF.Tag = "96"
        Me.txtLoadIndexFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoadIndexFR
        '
        Me.txtLoadIndexFR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtLoadIndexFR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLoadIndexFR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLoadIndexFR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtLoadIndexFR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtLoadIndexFR.Location = New System.Drawing.Point(371, 279)
        Me.txtLoadIndexFR.MaxLength = 3
        Me.txtLoadIndexFR.Name = "txtLoadIndexFR"
        Me.txtLoadIndexFR.Size = New System.Drawing.Size(80, 23)
        Me.txtLoadIndexFR.TabIndex = 246
        Me.txtLoadIndexFR.Tag = "99"
        Me.txtLoadIndexFR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSpeedMarkFF
        '
        Me.txtSpeedMarkFF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtSpeedMarkFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSpeedMarkFF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpeedMarkFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSpeedMarkFF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSpeedMarkFF.Location = New System.Drawing.Point(253, 313)
        Me.txtSpeedMarkFF.MaxLength = 2
        Me.txtSpeedMarkFF.Name = "txtSpeedMarkFF"
        Me.txtSpeedMarkFF.Size = New System.Drawing.Size(80, 23)
        Me.txtSpeedMarkFF.TabIndex = 249
        Me.txtSpeedMarkFF.Tag = "97"
        Me.txtSpeedMarkFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSpeedMarkFR
        '
        Me.txtSpeedMarkFR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtSpeedMarkFR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSpeedMarkFR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSpeedMarkFR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSpeedMarkFR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSpeedMarkFR.Location = New System.Drawing.Point(371, 313)
        Me.txtSpeedMarkFR.MaxLength = 2
        Me.txtSpeedMarkFR.Name = "txtSpeedMarkFR"
        Me.txtSpeedMarkFR.Size = New System.Drawing.Size(80, 23)
        Me.txtSpeedMarkFR.TabIndex = 250
        Me.txtSpeedMarkFR.Tag = "100"
        Me.txtSpeedMarkFR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTireSuishoFF
        '
        Me.txtTireSuishoFF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTireSuishoFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTireSuishoFF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTireSuishoFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtTireSuishoFF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTireSuishoFF.Location = New System.Drawing.Point(253, 348)
        Me.txtTireSuishoFF.MaxLength = 6
        Me.txtTireSuishoFF.Name = "txtTireSuishoFF"
        Me.txtTireSuishoFF.Size = New System.Drawing.Size(80, 23)
        Me.txtTireSuishoFF.TabIndex = 253
        Me.txtTireSuishoFF.Tag = "107"
        Me.txtTireSuishoFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTireSuishoFR
        '
        Me.txtTireSuishoFR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTireSuishoFR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTireSuishoFR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTireSuishoFR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtTireSuishoFR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTireSuishoFR.Location = New System.Drawing.Point(371, 348)
        Me.txtTireSuishoFR.MaxLength = 6
        Me.txtTireSuishoFR.Name = "txtTireSuishoFR"
        Me.txtTireSuishoFR.Size = New System.Drawing.Size(80, 23)
        Me.txtTireSuishoFR.TabIndex = 254
        Me.txtTireSuishoFR.Tag = "108"
        Me.txtTireSuishoFR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.lblTireFukaFF)
        Me.Panel11.Controls.Add(Me.Label131)
        Me.Panel11.Location = New System.Drawing.Point(235, 378)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(117, 36)
        Me.Panel11.TabIndex = 20
        '
        'lblTireFukaFF
        '
        Me.lblTireFukaFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTireFukaFF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTireFukaFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTireFukaFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTireFukaFF.Location = New System.Drawing.Point(8, 7)
        Me.lblTireFukaFF.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTireFukaFF.Name = "lblTireFukaFF"
        Me.lblTireFukaFF.Size = New System.Drawing.Size(90, 23)
        Me.lblTireFukaFF.TabIndex = 27
        Me.lblTireFukaFF.Tag = "111"
        Me.lblTireFukaFF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label131
        '
        Me.Label131.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label131.AutoSize = True
        Me.Label131.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label131.Location = New System.Drawing.Point(100, 10)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(16, 16)
        Me.Label131.TabIndex = 4
        Me.Label131.Text = "%"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.lblTireFukaFR)
        Me.Panel12.Controls.Add(Me.Label133)
        Me.Panel12.Location = New System.Drawing.Point(353, 378)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(117, 36)
        Me.Panel12.TabIndex = 20
        '
        'lblTireFukaFR
        '
        Me.lblTireFukaFR.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTireFukaFR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTireFukaFR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTireFukaFR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTireFukaFR.Location = New System.Drawing.Point(8, 7)
        Me.lblTireFukaFR.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTireFukaFR.Name = "lblTireFukaFR"
        Me.lblTireFukaFR.Size = New System.Drawing.Size(90, 23)
        Me.lblTireFukaFR.TabIndex = 27
        Me.lblTireFukaFR.Tag = "112"
        Me.lblTireFukaFR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label133
        '
        Me.Label133.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label133.AutoSize = True
        Me.Label133.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label133.Location = New System.Drawing.Point(100, 10)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(16, 16)
        Me.Label133.TabIndex = 4
        Me.Label133.Text = "%"
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel14.ColumnCount = 1
        Me.TableLayoutPanel6.SetColumnSpan(Me.TableLayoutPanel14, 2)
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.cmbTireSizeFF, 0, 0)
        Me.TableLayoutPanel14.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(235, 205)
        Me.TableLayoutPanel14.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 1
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(235, 33)
        Me.TableLayoutPanel14.TabIndex = 240
        '
        'cmbTireSizeFF
        '
        Me.cmbTireSizeFF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbTireSizeFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTireSizeFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbTireSizeFF.FormattingEnabled = True
        Me.cmbTireSizeFF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbTireSizeFF.Location = New System.Drawing.Point(3, 4)
        Me.cmbTireSizeFF.MaxLength = 25
        Me.cmbTireSizeFF.Name = "cmbTireSizeFF"
        Me.cmbTireSizeFF.Size = New System.Drawing.Size(229, 24)
        Me.cmbTireSizeFF.TabIndex = 241
        Me.cmbTireSizeFF.Tag = "95"
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel15.ColumnCount = 1
        Me.TableLayoutPanel6.SetColumnSpan(Me.TableLayoutPanel15, 2)
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.cmbTireSizeFR, 0, 0)
        Me.TableLayoutPanel15.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(235, 239)
        Me.TableLayoutPanel15.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 1
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(235, 34)
        Me.TableLayoutPanel15.TabIndex = 241
        '
        'cmbTireSizeFR
        '
        Me.cmbTireSizeFR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbTireSizeFR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTireSizeFR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbTireSizeFR.FormattingEnabled = True
        Me.cmbTireSizeFR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbTireSizeFR.Location = New System.Drawing.Point(3, 5)
        Me.cmbTireSizeFR.MaxLength = 25
        Me.cmbTireSizeFR.Name = "cmbTireSizeFR"
        Me.cmbTireSizeFR.Size = New System.Drawing.Size(229, 24)
        Me.cmbTireSizeFR.TabIndex = 242
        Me.cmbTireSizeFR.Tag = "98"
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel16.ColumnCount = 1
        Me.TableLayoutPanel6.SetColumnSpan(Me.TableLayoutPanel16, 2)
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.cmbTireSizeRF, 0, 0)
        Me.TableLayoutPanel16.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(471, 205)
        Me.TableLayoutPanel16.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(235, 33)
        Me.TableLayoutPanel16.TabIndex = 242
        '
        'cmbTireSizeRF
        '
        Me.cmbTireSizeRF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbTireSizeRF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTireSizeRF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbTireSizeRF.FormattingEnabled = True
        Me.cmbTireSizeRF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbTireSizeRF.Location = New System.Drawing.Point(3, 4)
        Me.cmbTireSizeRF.MaxLength = 25
        Me.cmbTireSizeRF.Name = "cmbTireSizeRF"
        Me.cmbTireSizeRF.Size = New System.Drawing.Size(229, 24)
        Me.cmbTireSizeRF.TabIndex = 243
        Me.cmbTireSizeRF.Tag = "101"
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel17.ColumnCount = 1
        Me.TableLayoutPanel6.SetColumnSpan(Me.TableLayoutPanel17, 2)
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.cmbTireSizeRR, 0, 0)
        Me.TableLayoutPanel17.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(471, 239)
        Me.TableLayoutPanel17.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 1
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(235, 34)
        Me.TableLayoutPanel17.TabIndex = 243
        '
        'cmbTireSizeRR
        '
        Me.cmbTireSizeRR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbTireSizeRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTireSizeRR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbTireSizeRR.FormattingEnabled = True
        Me.cmbTireSizeRR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbTireSizeRR.Location = New System.Drawing.Point(3, 5)
        Me.cmbTireSizeRR.MaxLength = 25
        Me.cmbTireSizeRR.Name = "cmbTireSizeRR"
        Me.cmbTireSizeRR.Size = New System.Drawing.Size(229, 24)
        Me.cmbTireSizeRR.TabIndex = 244
        Me.cmbTireSizeRR.Tag = "104"
        '
        'txtCarAllWeightRF
        '
        Me.txtCarAllWeightRF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarAllWeightRF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarAllWeightRF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarAllWeightRF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarAllWeightRF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarAllWeightRF.Location = New System.Drawing.Point(489, 108)
        Me.txtCarAllWeightRF.MaxLength = 6
        Me.txtCarAllWeightRF.Name = "txtCarAllWeightRF"
        Me.txtCarAllWeightRF.Size = New System.Drawing.Size(80, 23)
        Me.txtCarAllWeightRF.TabIndex = 230
        Me.txtCarAllWeightRF.Tag = "82"
        Me.txtCarAllWeightRF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCarAllWeightRR
        '
        Me.txtCarAllWeightRR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarAllWeightRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarAllWeightRR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarAllWeightRR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarAllWeightRR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarAllWeightRR.Location = New System.Drawing.Point(607, 108)
        Me.txtCarAllWeightRR.MaxLength = 6
        Me.txtCarAllWeightRR.Name = "txtCarAllWeightRR"
        Me.txtCarAllWeightRR.Size = New System.Drawing.Size(80, 23)
        Me.txtCarAllWeightRR.TabIndex = 231
        Me.txtCarAllWeightRR.Tag = "83"
        Me.txtCarAllWeightRR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel11.ColumnCount = 1
        Me.TableLayoutPanel6.SetColumnSpan(Me.TableLayoutPanel11, 2)
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.txtKyoyogendoR, 0, 0)
        Me.TableLayoutPanel11.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(471, 137)
        Me.TableLayoutPanel11.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 1
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(235, 33)
        Me.TableLayoutPanel11.TabIndex = 236
        '
        'txtKyoyogendoR
        '
        Me.txtKyoyogendoR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKyoyogendoR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKyoyogendoR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKyoyogendoR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKyoyogendoR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKyoyogendoR.Location = New System.Drawing.Point(77, 5)
        Me.txtKyoyogendoR.MaxLength = 6
        Me.txtKyoyogendoR.Name = "txtKyoyogendoR"
        Me.txtKyoyogendoR.Size = New System.Drawing.Size(80, 23)
        Me.txtKyoyogendoR.TabIndex = 237
        Me.txtKyoyogendoR.Tag = "91"
        Me.txtKyoyogendoR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel18.ColumnCount = 1
        Me.TableLayoutPanel6.SetColumnSpan(Me.TableLayoutPanel18, 2)
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.txtKyoyogendoF, 0, 0)
        Me.TableLayoutPanel18.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(235, 137)
        Me.TableLayoutPanel18.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 1
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(235, 33)
        Me.TableLayoutPanel18.TabIndex = 233
        '
        'txtKyoyogendoF
        '
        Me.txtKyoyogendoF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKyoyogendoF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKyoyogendoF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKyoyogendoF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKyoyogendoF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKyoyogendoF.Location = New System.Drawing.Point(77, 5)
        Me.txtKyoyogendoF.MaxLength = 6
        Me.txtKyoyogendoF.Name = "txtKyoyogendoF"
        Me.txtKyoyogendoF.Size = New System.Drawing.Size(80, 23)
        Me.txtKyoyogendoF.TabIndex = 234
        Me.txtKyoyogendoF.Tag = "88"
        Me.txtKyoyogendoF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKyoyogendoRF
        '
        Me.txtKyoyogendoRF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKyoyogendoRF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKyoyogendoRF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKyoyogendoRF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKyoyogendoRF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKyoyogendoRF.Location = New System.Drawing.Point(489, 176)
        Me.txtKyoyogendoRF.MaxLength = 6
        Me.txtKyoyogendoRF.Name = "txtKyoyogendoRF"
        Me.txtKyoyogendoRF.Size = New System.Drawing.Size(80, 23)
        Me.txtKyoyogendoRF.TabIndex = 238
        Me.txtKyoyogendoRF.Tag = "92"
        Me.txtKyoyogendoRF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKyoyogendoRR
        '
        Me.txtKyoyogendoRR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKyoyogendoRR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKyoyogendoRR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKyoyogendoRR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKyoyogendoRR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKyoyogendoRR.Location = New System.Drawing.Point(607, 176)
        Me.txtKyoyogendoRR.MaxLength = 6
        Me.txtKyoyogendoRR.Name = "txtKyoyogendoRR"
        Me.txtKyoyogendoRR.Size = New System.Drawing.Size(80, 23)
        Me.txtKyoyogendoRR.TabIndex = 239
        Me.txtKyoyogendoRR.Tag = "93"
        Me.txtKyoyogendoRR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKyoyogendoFF
        '
        Me.txtKyoyogendoFF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKyoyogendoFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKyoyogendoFF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKyoyogendoFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKyoyogendoFF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKyoyogendoFF.Location = New System.Drawing.Point(253, 176)
        Me.txtKyoyogendoFF.MaxLength = 6
        Me.txtKyoyogendoFF.Name = "txtKyoyogendoFF"
        Me.txtKyoyogendoFF.Size = New System.Drawing.Size(80, 23)
        Me.txtKyoyogendoFF.TabIndex = 235
        Me.txtKyoyogendoFF.Tag = "89"
        Me.txtKyoyogendoFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKyoyogendoFR
        '
        Me.txtKyoyogendoFR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtKyoyogendoFR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKyoyogendoFR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKyoyogendoFR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKyoyogendoFR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKyoyogendoFR.Location = New System.Drawing.Point(371, 176)
        Me.txtKyoyogendoFR.MaxLength = 6
        Me.txtKyoyogendoFR.Name = "txtKyoyogendoFR"
        Me.txtKyoyogendoFR.Size = New System.Drawing.Size(80, 23)
        Me.txtKyoyogendoFR.TabIndex = 236
        Me.txtKyoyogendoFR.Tag = "90"
        Me.txtKyoyogendoFR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCarAllWeightFF
        '
        Me.txtCarAllWeightFF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarAllWeightFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarAllWeightFF.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarAllWeightFF.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarAllWeightFF.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarAllWeightFF.Location = New System.Drawing.Point(253, 108)
        Me.txtCarAllWeightFF.MaxLength = 6
        Me.txtCarAllWeightFF.Name = "txtCarAllWeightFF"
        Me.txtCarAllWeightFF.Size = New System.Drawing.Size(80, 23)
        Me.txtCarAllWeightFF.TabIndex = 226
        Me.txtCarAllWeightFF.Tag = "79"
        Me.txtCarAllWeightFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCarAllWeightFR
        '
        Me.txtCarAllWeightFR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCarAllWeightFR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCarAllWeightFR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCarAllWeightFR.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtCarAllWeightFR.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCarAllWeightFR.Location = New System.Drawing.Point(371, 108)
        Me.txtCarAllWeightFR.MaxLength = 6
        Me.txtCarAllWeightFR.Name = "txtCarAllWeightFR"
        Me.txtCarAllWeightFR.Size = New System.Drawing.Size(80, 23)
        Me.txtCarAllWeightFR.TabIndex = 227
        Me.txtCarAllWeightFR.Tag = "80"
        Me.txtCarAllWeightFR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel6.SetColumnSpan(Me.TableLayoutPanel7, 2)
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label58, 0, 0)
        Me.TableLayoutPanel7.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.AddColumns
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(235, 1)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 1
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(235, 32)
        Me.TableLayoutPanel7.TabIndex = 20
        '
        'Label58
        '
        Me.Label58.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label58.Location = New System.Drawing.Point(73, 8)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(88, 16)
        Me.Label58.TabIndex = 4
        Me.Label58.Text = "前輪（kg）"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label60.Location = New System.Drawing.Point(728, 532)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(72, 16)
        Me.Label60.TabIndex = 107
        Me.Label60.Text = "有効期限"
        Me.Label60.Visible = False
        '
        'cmbYukokigen
        '
        Me.cmbYukokigen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYukokigen.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbYukokigen.FormattingEnabled = True
        Me.cmbYukokigen.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbYukokigen.Location = New System.Drawing.Point(731, 551)
        Me.cmbYukokigen.MaxLength = 3
        Me.cmbYukokigen.Name = "cmbYukokigen"
        Me.cmbYukokigen.Size = New System.Drawing.Size(145, 24)
        Me.cmbYukokigen.TabIndex = 251
        Me.cmbYukokigen.Tag = "127"
        Me.cmbYukokigen.Visible = False
        '
        'btnCsv
        '
        Me.btnCsv.BackColor = System.Drawing.Color.Silver
        Me.btnCsv.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCsv.ForeColor = System.Drawing.Color.Black
        Me.btnCsv.Location = New System.Drawing.Point(531, 644)
        Me.btnCsv.Name = "btnCsv"
        Me.btnCsv.Size = New System.Drawing.Size(150, 50)
        Me.btnCsv.TabIndex = 303
        Me.btnCsv.Text = "csv読込"
        Me.btnCsv.UseVisualStyleBackColor = True
        '
        'lblShubetsu
        '
        Me.lblShubetsu.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShubetsu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShubetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShubetsu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShubetsu.Location = New System.Drawing.Point(65, 22)
        Me.lblShubetsu.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShubetsu.Name = "lblShubetsu"
        Me.lblShubetsu.Size = New System.Drawing.Size(111, 23)
        Me.lblShubetsu.TabIndex = 15
        Me.lblShubetsu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label141.Location = New System.Drawing.Point(19, 25)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(40, 16)
        Me.Label141.TabIndex = 4
        Me.Label141.Text = "種別"
        '
        'logoBox
        '
        Me.logoBox.Location = New System.Drawing.Point(771, 4)
        Me.logoBox.Name = "logoBox"
        Me.logoBox.Size = New System.Drawing.Size(170, 46)
        Me.logoBox.TabIndex = 501
        Me.logoBox.TabStop = False
        '
        'pnlPage4
        '
        Me.pnlPage4.BackColor = System.Drawing.Color.White
        Me.pnlPage4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPage4.Controls.Add(Me.Label119)
        Me.pnlPage4.Controls.Add(Me.txtJiyuNyuryoku)
        Me.pnlPage4.Location = New System.Drawing.Point(22, 53)
        Me.pnlPage4.Name = "pnlPage4"
        Me.pnlPage4.Size = New System.Drawing.Size(971, 585)
        Me.pnlPage4.TabIndex = 300
        '
        'Label119
        '
        Me.Label119.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label119.Location = New System.Drawing.Point(22, 17)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(72, 16)
        Me.Label119.TabIndex = 5
        Me.Label119.Text = "自由入力"
        '
        'txtJiyuNyuryoku
        '
        Me.txtJiyuNyuryoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtJiyuNyuryoku.Location = New System.Drawing.Point(106, 43)
        Me.txtJiyuNyuryoku.MaxLength = 4140
        Me.txtJiyuNyuryoku.Multiline = True
        Me.txtJiyuNyuryoku.Name = "txtJiyuNyuryoku"
        Me.txtJiyuNyuryoku.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtJiyuNyuryoku.Size = New System.Drawing.Size(754, 520)
        Me.txtJiyuNyuryoku.TabIndex = 301
        Me.txtJiyuNyuryoku.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"２"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"３"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"４"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"５"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"６"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"７"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"８"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"９"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"１０"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"１"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"２"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"３"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"４"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"５"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"６"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"７"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"８"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"９"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"１０"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"１"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"２"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"３"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"４"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"５"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"６"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"７"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"８"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"９"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"１０"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"１"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"２"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"３"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"４"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"５"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"６"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"７"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"８"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"９"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"１０"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"１"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"２"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"３"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"４"&Global.Microsoft.VisualBasic.ChrW(13) &Global.Microsoft.VisualBasic.ChrW(10) &"５"
        '
        'ER130
        '
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(1018, 706)
        Me.Controls.Add(Me.logoBox)
        Me.Controls.Add(Me.lblShubetsu)
        Me.Controls.Add(Me.Label141)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.btnOutput)
        Me.Controls.Add(Me.btnRegistration)
        Me.Controls.Add(Me.btnCsv)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.pnlPage1Top)
        Me.Controls.Add(Me.pnlPage2)
        Me.Controls.Add(Me.pnlPage4)
        Me.Controls.Add(Me.pnlPage3)
        Me.Controls.Add(Me.pnlPage1Bottom)
        Me.Name = "ER130"
        Me.Controls.SetChildIndex(Me.pnlPage1Bottom, 0)
        Me.Controls.SetChildIndex(Me.pnlPage3, 0)
        Me.Controls.SetChildIndex(Me.pnlPage4, 0)
        Me.Controls.SetChildIndex(Me.pnlPage2, 0)
        Me.Controls.SetChildIndex(Me.pnlPage1Top, 0)
        Me.Controls.SetChildIndex(Me.btnBack, 0)
        Me.Controls.SetChildIndex(Me.btnPrevious, 0)
        Me.Controls.SetChildIndex(Me.btnNext, 0)
        Me.Controls.SetChildIndex(Me.btnCsv, 0)
        Me.Controls.SetChildIndex(Me.btnRegistration, 0)
        Me.Controls.SetChildIndex(Me.btnOutput, 0)
        Me.Controls.SetChildIndex(Me.lblPage, 0)
        Me.Controls.SetChildIndex(Me.Label141, 0)
        Me.Controls.SetChildIndex(Me.lblShubetsu, 0)
        Me.Controls.SetChildIndex(Me.logoBox, 0)
        Me.pnlPage1Top.ResumeLayout(False)
        Me.pnlPage1Top.PerformLayout()
        Me.pnlPage1Bottom.ResumeLayout(False)
        Me.pnlPage1Bottom.PerformLayout()
        Me.pnlPage2.ResumeLayout(False)
        Me.pnlPage2.PerformLayout()
        Me.pnlWheelbase.ResumeLayout(False)
        Me.pnlWheelbase.PerformLayout()
        Me.pnlPage3.ResumeLayout(False)
        Me.pnlPage3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel23.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        CType(Me.logoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPage4.ResumeLayout(False)
        Me.pnlPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
