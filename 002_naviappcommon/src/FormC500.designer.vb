<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormC500
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.dgvList = New System.Windows.Forms.DataGridView()
        Me.txtKoumokuName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtTourokuDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtTourokusha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtKakuninDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtKakuninsha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnSyousaiHyouji = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.txtGaikanType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtGaikanSyousai1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtGaikanSyousai2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtGaikanSyousai3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtGaikanSyousai4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtGaikanSyousai5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtGaikanSyousai6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlShikidokei = New System.Windows.Forms.GroupBox()
        Me.lblGaikan4Val6 = New System.Windows.Forms.Label()
        Me.lblGaikan4Val5 = New System.Windows.Forms.Label()
        Me.lblGaikan4Cell10 = New System.Windows.Forms.Label()
        Me.lblGaikan4Cell9 = New System.Windows.Forms.Label()
        Me.lblGaikan4Val4 = New System.Windows.Forms.Label()
        Me.lblGaikan4Val3 = New System.Windows.Forms.Label()
        Me.lblGaikan4Cell5 = New System.Windows.Forms.Label()
        Me.lblGaikan4Val2 = New System.Windows.Forms.Label()
        Me.lblGaikan4Cell8 = New System.Windows.Forms.Label()
        Me.lblGaikan4Cell7 = New System.Windows.Forms.Label()
        Me.lblGaikan4Val1 = New System.Windows.Forms.Label()
        Me.lblGaikan4Cell6 = New System.Windows.Forms.Label()
        Me.lblGaikan4Cell4 = New System.Windows.Forms.Label()
        Me.lblGaikan4Cell3 = New System.Windows.Forms.Label()
        Me.lblGaikan4Cell2 = New System.Windows.Forms.Label()
        Me.lblGaikan4Cell1 = New System.Windows.Forms.Label()
        Me.pnlKaitentoshutsu = New System.Windows.Forms.GroupBox()
        Me.lblGaikan2Val1 = New System.Windows.Forms.Label()
        Me.lblGaikan2Cell3 = New System.Windows.Forms.Label()
        Me.lblGaikan2Cell2 = New System.Windows.Forms.Label()
        Me.lblGaikan2Cell1 = New System.Windows.Forms.Label()
        Me.pnlKashikosen = New System.Windows.Forms.GroupBox()
        Me.lblGaikan5Val3 = New System.Windows.Forms.Label()
        Me.lblGaikan5Val2 = New System.Windows.Forms.Label()
        Me.lblGaikan5Cell6 = New System.Windows.Forms.Label()
        Me.lblGaikan5Cell5 = New System.Windows.Forms.Label()
        Me.lblGaikan5Val1 = New System.Windows.Forms.Label()
        Me.lblGaikan5Cell4 = New System.Windows.Forms.Label()
        Me.lblGaikan5Cell3 = New System.Windows.Forms.Label()
        Me.lblGaikan5Cell2 = New System.Windows.Forms.Label()
        Me.lblGaikan5Cell1 = New System.Windows.Forms.Label()
        Me.pnlSaiteichijoko = New System.Windows.Forms.GroupBox()
        Me.lblGaikan1Cell2 = New System.Windows.Forms.Label()
        Me.lblGaikan1Val1 = New System.Windows.Forms.Label()
        Me.lblGaikan1Cell3 = New System.Windows.Forms.Label()
        Me.lblGaikan1Cell1 = New System.Windows.Forms.Label()
        Me.pnlKinso = New System.Windows.Forms.GroupBox()
        Me.lblGaikan3Cell8 = New System.Windows.Forms.Label()
        Me.lblGaikan3Cell7 = New System.Windows.Forms.Label()
        Me.lblGaikan3Val4 = New System.Windows.Forms.Label()
        Me.lblGaikan3Val3 = New System.Windows.Forms.Label()
        Me.lblGaikan3Val2 = New System.Windows.Forms.Label()
        Me.lblGaikan3Val1 = New System.Windows.Forms.Label()
        Me.lblGaikan3Cell6 = New System.Windows.Forms.Label()
        Me.lblGaikan3Cell5 = New System.Windows.Forms.Label()
        Me.lblGaikan3Cell9 = New System.Windows.Forms.Label()
        Me.lblGaikan3Cell4 = New System.Windows.Forms.Label()
        Me.lblGaikan3Cell3 = New System.Windows.Forms.Label()
        Me.lblGaikan3Cell2 = New System.Windows.Forms.Label()
        Me.lblGaikan3Cell1 = New System.Windows.Forms.Label()
        Me.btnBack = New navi_app.common.ShadowButton()
        Me.pnlJWLMark = New System.Windows.Forms.GroupBox()
        Me.lblGaikan6Val1 = New System.Windows.Forms.Label()
        Me.pnlSunpoJyuryo = New System.Windows.Forms.GroupBox()
        Me.lblGaikan8Cell2 = New System.Windows.Forms.Label()
        Me.lblGaikan8Val1 = New System.Windows.Forms.Label()
        Me.lblGaikan8Cell3 = New System.Windows.Forms.Label()
        Me.lblGaikan8Cell1 = New System.Windows.Forms.Label()
        Me.lblGaikan6Cell3 = New System.Windows.Forms.Label()
        Me.lblGaikan6Cell2 = New System.Windows.Forms.Label()
        Me.lblGaikan6Cell1 = New System.Windows.Forms.Label()
        Me.pnlClipNut = New System.Windows.Forms.GroupBox()
        Me.lblGaikan7Cell2 = New System.Windows.Forms.Label()
        Me.lblGaikan7Val1 = New System.Windows.Forms.Label()
        Me.lblGaikan7Cell3 = New System.Windows.Forms.Label()
        Me.lblGaikan7Cell1 = New System.Windows.Forms.Label()
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlShikidokei.SuspendLayout()
        Me.pnlKaitentoshutsu.SuspendLayout()
        Me.pnlKashikosen.SuspendLayout()
        Me.pnlSaiteichijoko.SuspendLayout()
        Me.pnlKinso.SuspendLayout()
        Me.pnlJWLMark.SuspendLayout()
        Me.pnlSunpoJyuryo.SuspendLayout()
        Me.pnlClipNut.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(994, 47)
        Me.lblTitle.TabIndex = 439
        Me.lblTitle.Text = "確認項目一覧"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dgvList
        '
        Me.dgvList.AllowUserToAddRows = False
        Me.dgvList.AllowUserToDeleteRows = False
        Me.dgvList.AllowUserToResizeColumns = False
        Me.dgvList.AllowUserToResizeRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvList.ColumnHeadersHeight = 36
        Me.dgvList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.btnSyousaiHyouji, Me.txtKoumokuName, Me.txtTourokuDate, Me.txtTourokusha, Me.txtKakuninDate, Me.txtKakuninsha, Me.txtGaikanType, Me.txtGaikanSyousai1, Me.txtGaikanSyousai2, Me.txtGaikanSyousai3, Me.txtGaikanSyousai4, Me.txtGaikanSyousai5, Me.txtGaikanSyousai6})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DarkBlue
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvList.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgvList.EnableHeadersVisualStyles = False
        Me.dgvList.Location = New System.Drawing.Point(24, 50)
        Me.dgvList.Name = "dgvList"
        Me.dgvList.ReadOnly = True
        DataGridViewCellStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dgvList.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvList.RowHeadersVisible = False
        Me.dgvList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dgvList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.dgvList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.dgvList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvList.RowTemplate.Height = 36
        Me.dgvList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvList.Size = New System.Drawing.Size(945, 254)
        Me.dgvList.TabIndex = 440
        Me.dgvList.TabStop = False
        '
        'txtKoumokuName
        '
        Me.txtKoumokuName.DataPropertyName = "Gaikanmei"
        Me.txtKoumokuName.Frozen = True
        Me.txtKoumokuName.HeaderText = "項目名"
        Me.txtKoumokuName.Name = "txtKoumokuName"
        Me.txtKoumokuName.ReadOnly = True
        Me.txtKoumokuName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtKoumokuName.Width = 140
        '
        'txtTourokuDate
        '
        Me.txtTourokuDate.DataPropertyName = "EntryDate"
        Me.txtTourokuDate.Frozen = True
        Me.txtTourokuDate.HeaderText = "登録日時"
        Me.txtTourokuDate.Name = "txtTourokuDate"
        Me.txtTourokuDate.ReadOnly = True
        Me.txtTourokuDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtTourokuDate.Width = 180
        '
        'txtTourokusha
        '
        Me.txtTourokusha.DataPropertyName = "EntryShokuninmei"
        Me.txtTourokusha.Frozen = True
        Me.txtTourokusha.HeaderText = "登録者"
        Me.txtTourokusha.Name = "txtTourokusha"
        Me.txtTourokusha.ReadOnly = True
        Me.txtTourokusha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtTourokusha.Width = 150
        '
        'txtKakuninDate
        '
        Me.txtKakuninDate.DataPropertyName = "KakuninDate"
        Me.txtKakuninDate.Frozen = True
        Me.txtKakuninDate.HeaderText = "確認日時"
        Me.txtKakuninDate.Name = "txtKakuninDate"
        Me.txtKakuninDate.ReadOnly = True
        Me.txtKakuninDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtKakuninDate.Width = 180
        '
        'txtKakuninsha
        '
        Me.txtKakuninsha.DataPropertyName = "KakuninShokuninmei"
        Me.txtKakuninsha.Frozen = True
        Me.txtKakuninsha.HeaderText = "確認者"
        Me.txtKakuninsha.Name = "txtKakuninsha"
        Me.txtKakuninsha.ReadOnly = True
        Me.txtKakuninsha.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtKakuninsha.Width = 150
        '
        'btnSyousaiHyouji
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle8.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSyousaiHyouji.DefaultCellStyle = DataGridViewCellStyle8
        Me.btnSyousaiHyouji.Frozen = True
        Me.btnSyousaiHyouji.HeaderText = "詳細表示"
        Me.btnSyousaiHyouji.Name = "btnSyousaiHyouji"
        Me.btnSyousaiHyouji.ReadOnly = True
        Me.btnSyousaiHyouji.Text = "詳細"
        Me.btnSyousaiHyouji.UseColumnTextForButtonValue = True
        Me.btnSyousaiHyouji.Width = 120
        '
        'txtGaikanType
        '
        Me.txtGaikanType.DataPropertyName = "GaikanShubetsuCode"
        Me.txtGaikanType.HeaderText = "外観種別"
        Me.txtGaikanType.Name = "txtGaikanType"
        Me.txtGaikanType.ReadOnly = True
        Me.txtGaikanType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.txtGaikanType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtGaikanType.Visible = False
        '
        'txtGaikanSyousai1
        '
        Me.txtGaikanSyousai1.DataPropertyName = "Hyojichi1"
        Me.txtGaikanSyousai1.HeaderText = "外観種別1"
        Me.txtGaikanSyousai1.Name = "txtGaikanSyousai1"
        Me.txtGaikanSyousai1.ReadOnly = True
        Me.txtGaikanSyousai1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.txtGaikanSyousai1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtGaikanSyousai1.Visible = False
        '
        'txtGaikanSyousai2
        '
        Me.txtGaikanSyousai2.DataPropertyName = "Hyojichi2"
        Me.txtGaikanSyousai2.HeaderText = "外観種別2"
        Me.txtGaikanSyousai2.Name = "txtGaikanSyousai2"
        Me.txtGaikanSyousai2.ReadOnly = True
        Me.txtGaikanSyousai2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.txtGaikanSyousai2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtGaikanSyousai2.Visible = False
        '
        'txtGaikanSyousai3
        '
        Me.txtGaikanSyousai3.DataPropertyName = "Hyojichi3"
        Me.txtGaikanSyousai3.HeaderText = "外観種別3"
        Me.txtGaikanSyousai3.Name = "txtGaikanSyousai3"
        Me.txtGaikanSyousai3.ReadOnly = True
        Me.txtGaikanSyousai3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.txtGaikanSyousai3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtGaikanSyousai3.Visible = False
        '
        'txtGaikanSyousai4
        '
        Me.txtGaikanSyousai4.DataPropertyName = "Hyojichi4"
        Me.txtGaikanSyousai4.HeaderText = "外観種別4"
        Me.txtGaikanSyousai4.Name = "txtGaikanSyousai4"
        Me.txtGaikanSyousai4.ReadOnly = True
        Me.txtGaikanSyousai4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.txtGaikanSyousai4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtGaikanSyousai4.Visible = False
        '
        'txtGaikanSyousai5
        '
        Me.txtGaikanSyousai5.DataPropertyName = "Hyojichi5"
        Me.txtGaikanSyousai5.HeaderText = "外観種別5"
        Me.txtGaikanSyousai5.Name = "txtGaikanSyousai5"
        Me.txtGaikanSyousai5.ReadOnly = True
        Me.txtGaikanSyousai5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.txtGaikanSyousai5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtGaikanSyousai5.Visible = False
        '
        'txtGaikanSyousai6
        '
        Me.txtGaikanSyousai6.DataPropertyName = "Hyojichi6"
        Me.txtGaikanSyousai6.HeaderText = "外観種別6"
        Me.txtGaikanSyousai6.Name = "txtGaikanSyousai6"
        Me.txtGaikanSyousai6.ReadOnly = True
        Me.txtGaikanSyousai6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.txtGaikanSyousai6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtGaikanSyousai6.Visible = False
        '
        'pnlShikidokei
        '
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Val6)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Val5)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Cell10)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Cell9)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Val4)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Val3)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Cell5)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Val2)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Cell8)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Cell7)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Val1)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Cell6)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Cell4)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Cell3)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Cell2)
        Me.pnlShikidokei.Controls.Add(Me.lblGaikan4Cell1)
        Me.pnlShikidokei.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlShikidokei.ForeColor = System.Drawing.Color.DarkBlue
        Me.pnlShikidokei.Location = New System.Drawing.Point(24, 325)
        Me.pnlShikidokei.Name = "pnlShikidokei"
        Me.pnlShikidokei.Size = New System.Drawing.Size(945, 160)
        Me.pnlShikidokei.TabIndex = 443
        Me.pnlShikidokei.TabStop = False
        Me.pnlShikidokei.Text = "詳細表示"
        '
        'lblGaikan4Val6
        '
        Me.lblGaikan4Val6.BackColor = System.Drawing.Color.White
        Me.lblGaikan4Val6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Val6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Val6.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Val6.Location = New System.Drawing.Point(801, 100)
        Me.lblGaikan4Val6.Name = "lblGaikan4Val6"
        Me.lblGaikan4Val6.Size = New System.Drawing.Size(121, 46)
        Me.lblGaikan4Val6.TabIndex = 456
        Me.lblGaikan4Val6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Val5
        '
        Me.lblGaikan4Val5.BackColor = System.Drawing.Color.White
        Me.lblGaikan4Val5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Val5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Val5.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Val5.Location = New System.Drawing.Point(801, 56)
        Me.lblGaikan4Val5.Name = "lblGaikan4Val5"
        Me.lblGaikan4Val5.Size = New System.Drawing.Size(121, 45)
        Me.lblGaikan4Val5.TabIndex = 455
        Me.lblGaikan4Val5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Cell10
        '
        Me.lblGaikan4Cell10.BackColor = System.Drawing.Color.White
        Me.lblGaikan4Cell10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Cell10.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Cell10.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Cell10.Location = New System.Drawing.Point(762, 100)
        Me.lblGaikan4Cell10.Name = "lblGaikan4Cell10"
        Me.lblGaikan4Cell10.Size = New System.Drawing.Size(40, 46)
        Me.lblGaikan4Cell10.TabIndex = 454
        Me.lblGaikan4Cell10.Text = "Y"
        Me.lblGaikan4Cell10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Cell9
        '
        Me.lblGaikan4Cell9.BackColor = System.Drawing.Color.White
        Me.lblGaikan4Cell9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Cell9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Cell9.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Cell9.Location = New System.Drawing.Point(762, 56)
        Me.lblGaikan4Cell9.Name = "lblGaikan4Cell9"
        Me.lblGaikan4Cell9.Size = New System.Drawing.Size(40, 45)
        Me.lblGaikan4Cell9.TabIndex = 453
        Me.lblGaikan4Cell9.Text = "X"
        Me.lblGaikan4Cell9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Val4
        '
        Me.lblGaikan4Val4.BackColor = System.Drawing.Color.White
        Me.lblGaikan4Val4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Val4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Val4.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Val4.Location = New System.Drawing.Point(563, 56)
        Me.lblGaikan4Val4.Name = "lblGaikan4Val4"
        Me.lblGaikan4Val4.Size = New System.Drawing.Size(200, 90)
        Me.lblGaikan4Val4.TabIndex = 452
        Me.lblGaikan4Val4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Val3
        '
        Me.lblGaikan4Val3.BackColor = System.Drawing.Color.White
        Me.lblGaikan4Val3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Val3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Val3.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Val3.Location = New System.Drawing.Point(443, 100)
        Me.lblGaikan4Val3.Name = "lblGaikan4Val3"
        Me.lblGaikan4Val3.Size = New System.Drawing.Size(121, 46)
        Me.lblGaikan4Val3.TabIndex = 451
        Me.lblGaikan4Val3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Cell5
        '
        Me.lblGaikan4Cell5.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan4Cell5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Cell5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Cell5.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Cell5.Location = New System.Drawing.Point(762, 27)
        Me.lblGaikan4Cell5.Name = "lblGaikan4Cell5"
        Me.lblGaikan4Cell5.Size = New System.Drawing.Size(160, 30)
        Me.lblGaikan4Cell5.TabIndex = 446
        Me.lblGaikan4Cell5.Text = "測定値"
        Me.lblGaikan4Cell5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Val2
        '
        Me.lblGaikan4Val2.BackColor = System.Drawing.Color.White
        Me.lblGaikan4Val2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Val2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Val2.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Val2.Location = New System.Drawing.Point(443, 56)
        Me.lblGaikan4Val2.Name = "lblGaikan4Val2"
        Me.lblGaikan4Val2.Size = New System.Drawing.Size(121, 45)
        Me.lblGaikan4Val2.TabIndex = 450
        Me.lblGaikan4Val2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Cell8
        '
        Me.lblGaikan4Cell8.BackColor = System.Drawing.Color.White
        Me.lblGaikan4Cell8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Cell8.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Cell8.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Cell8.Location = New System.Drawing.Point(404, 100)
        Me.lblGaikan4Cell8.Name = "lblGaikan4Cell8"
        Me.lblGaikan4Cell8.Size = New System.Drawing.Size(40, 46)
        Me.lblGaikan4Cell8.TabIndex = 449
        Me.lblGaikan4Cell8.Text = "Y"
        Me.lblGaikan4Cell8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Cell7
        '
        Me.lblGaikan4Cell7.BackColor = System.Drawing.Color.White
        Me.lblGaikan4Cell7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Cell7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Cell7.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Cell7.Location = New System.Drawing.Point(404, 56)
        Me.lblGaikan4Cell7.Name = "lblGaikan4Cell7"
        Me.lblGaikan4Cell7.Size = New System.Drawing.Size(40, 45)
        Me.lblGaikan4Cell7.TabIndex = 448
        Me.lblGaikan4Cell7.Text = "X"
        Me.lblGaikan4Cell7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Val1
        '
        Me.lblGaikan4Val1.BackColor = System.Drawing.Color.White
        Me.lblGaikan4Val1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Val1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Val1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Val1.Location = New System.Drawing.Point(205, 56)
        Me.lblGaikan4Val1.Name = "lblGaikan4Val1"
        Me.lblGaikan4Val1.Size = New System.Drawing.Size(200, 90)
        Me.lblGaikan4Val1.TabIndex = 447
        Me.lblGaikan4Val1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Cell6
        '
        Me.lblGaikan4Cell6.BackColor = System.Drawing.Color.White
        Me.lblGaikan4Cell6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Cell6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Cell6.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Cell6.Location = New System.Drawing.Point(6, 56)
        Me.lblGaikan4Cell6.Name = "lblGaikan4Cell6"
        Me.lblGaikan4Cell6.Size = New System.Drawing.Size(200, 90)
        Me.lblGaikan4Cell6.TabIndex = 446
        Me.lblGaikan4Cell6.Text = "色度計"
        Me.lblGaikan4Cell6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Cell4
        '
        Me.lblGaikan4Cell4.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan4Cell4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Cell4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Cell4.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Cell4.Location = New System.Drawing.Point(563, 27)
        Me.lblGaikan4Cell4.Name = "lblGaikan4Cell4"
        Me.lblGaikan4Cell4.Size = New System.Drawing.Size(200, 30)
        Me.lblGaikan4Cell4.TabIndex = 445
        Me.lblGaikan4Cell4.Text = "測定対象２"
        Me.lblGaikan4Cell4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Cell3
        '
        Me.lblGaikan4Cell3.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan4Cell3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Cell3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Cell3.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Cell3.Location = New System.Drawing.Point(404, 27)
        Me.lblGaikan4Cell3.Name = "lblGaikan4Cell3"
        Me.lblGaikan4Cell3.Size = New System.Drawing.Size(160, 30)
        Me.lblGaikan4Cell3.TabIndex = 444
        Me.lblGaikan4Cell3.Text = "測定値"
        Me.lblGaikan4Cell3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Cell2
        '
        Me.lblGaikan4Cell2.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan4Cell2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Cell2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Cell2.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Cell2.Location = New System.Drawing.Point(205, 27)
        Me.lblGaikan4Cell2.Name = "lblGaikan4Cell2"
        Me.lblGaikan4Cell2.Size = New System.Drawing.Size(200, 30)
        Me.lblGaikan4Cell2.TabIndex = 443
        Me.lblGaikan4Cell2.Text = "測定対象１"
        Me.lblGaikan4Cell2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan4Cell1
        '
        Me.lblGaikan4Cell1.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan4Cell1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan4Cell1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan4Cell1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan4Cell1.Location = New System.Drawing.Point(6, 27)
        Me.lblGaikan4Cell1.Name = "lblGaikan4Cell1"
        Me.lblGaikan4Cell1.Size = New System.Drawing.Size(200, 30)
        Me.lblGaikan4Cell1.TabIndex = 442
        Me.lblGaikan4Cell1.Text = "項目名"
        Me.lblGaikan4Cell1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKaitentoshutsu
        '
        Me.pnlKaitentoshutsu.Controls.Add(Me.lblGaikan2Val1)
        Me.pnlKaitentoshutsu.Controls.Add(Me.lblGaikan2Cell3)
        Me.pnlKaitentoshutsu.Controls.Add(Me.lblGaikan2Cell2)
        Me.pnlKaitentoshutsu.Controls.Add(Me.lblGaikan2Cell1)
        Me.pnlKaitentoshutsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlKaitentoshutsu.ForeColor = System.Drawing.Color.DarkBlue
        Me.pnlKaitentoshutsu.Location = New System.Drawing.Point(24, 325)
        Me.pnlKaitentoshutsu.Name = "pnlKaitentoshutsu"
        Me.pnlKaitentoshutsu.Size = New System.Drawing.Size(945, 160)
        Me.pnlKaitentoshutsu.TabIndex = 444
        Me.pnlKaitentoshutsu.TabStop = False
        Me.pnlKaitentoshutsu.Text = "詳細表示"
        '
        'lblGaikan2Val1
        '
        Me.lblGaikan2Val1.BackColor = System.Drawing.Color.White
        Me.lblGaikan2Val1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan2Val1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan2Val1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan2Val1.Location = New System.Drawing.Point(205, 56)
        Me.lblGaikan2Val1.Name = "lblGaikan2Val1"
        Me.lblGaikan2Val1.Size = New System.Drawing.Size(717, 90)
        Me.lblGaikan2Val1.TabIndex = 459
        Me.lblGaikan2Val1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan2Cell3
        '
        Me.lblGaikan2Cell3.BackColor = System.Drawing.Color.White
        Me.lblGaikan2Cell3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan2Cell3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan2Cell3.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan2Cell3.Location = New System.Drawing.Point(6, 56)
        Me.lblGaikan2Cell3.Name = "lblGaikan2Cell3"
        Me.lblGaikan2Cell3.Size = New System.Drawing.Size(200, 90)
        Me.lblGaikan2Cell3.TabIndex = 457
        Me.lblGaikan2Cell3.Text = "回転部分突出"
        Me.lblGaikan2Cell3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan2Cell2
        '
        Me.lblGaikan2Cell2.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan2Cell2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan2Cell2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan2Cell2.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan2Cell2.Location = New System.Drawing.Point(205, 27)
        Me.lblGaikan2Cell2.Name = "lblGaikan2Cell2"
        Me.lblGaikan2Cell2.Size = New System.Drawing.Size(717, 30)
        Me.lblGaikan2Cell2.TabIndex = 458
        Me.lblGaikan2Cell2.Text = "部位"
        Me.lblGaikan2Cell2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan2Cell1
        '
        Me.lblGaikan2Cell1.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan2Cell1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan2Cell1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan2Cell1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan2Cell1.Location = New System.Drawing.Point(6, 27)
        Me.lblGaikan2Cell1.Name = "lblGaikan2Cell1"
        Me.lblGaikan2Cell1.Size = New System.Drawing.Size(200, 30)
        Me.lblGaikan2Cell1.TabIndex = 457
        Me.lblGaikan2Cell1.Text = "項目名"
        Me.lblGaikan2Cell1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKashikosen
        '
        Me.pnlKashikosen.Controls.Add(Me.lblGaikan5Val3)
        Me.pnlKashikosen.Controls.Add(Me.lblGaikan5Val2)
        Me.pnlKashikosen.Controls.Add(Me.lblGaikan5Cell6)
        Me.pnlKashikosen.Controls.Add(Me.lblGaikan5Cell5)
        Me.pnlKashikosen.Controls.Add(Me.lblGaikan5Val1)
        Me.pnlKashikosen.Controls.Add(Me.lblGaikan5Cell4)
        Me.pnlKashikosen.Controls.Add(Me.lblGaikan5Cell3)
        Me.pnlKashikosen.Controls.Add(Me.lblGaikan5Cell2)
        Me.pnlKashikosen.Controls.Add(Me.lblGaikan5Cell1)
        Me.pnlKashikosen.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlKashikosen.ForeColor = System.Drawing.Color.DarkBlue
        Me.pnlKashikosen.Location = New System.Drawing.Point(24, 325)
        Me.pnlKashikosen.Name = "pnlKashikosen"
        Me.pnlKashikosen.Size = New System.Drawing.Size(945, 160)
        Me.pnlKashikosen.TabIndex = 447
        Me.pnlKashikosen.TabStop = False
        Me.pnlKashikosen.Text = "詳細表示"
        '
        'lblGaikan5Val3
        '
        Me.lblGaikan5Val3.BackColor = System.Drawing.Color.White
        Me.lblGaikan5Val3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan5Val3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan5Val3.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan5Val3.Location = New System.Drawing.Point(602, 100)
        Me.lblGaikan5Val3.Name = "lblGaikan5Val3"
        Me.lblGaikan5Val3.Size = New System.Drawing.Size(320, 46)
        Me.lblGaikan5Val3.TabIndex = 463
        Me.lblGaikan5Val3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan5Val2
        '
        Me.lblGaikan5Val2.BackColor = System.Drawing.Color.White
        Me.lblGaikan5Val2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan5Val2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan5Val2.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan5Val2.Location = New System.Drawing.Point(602, 56)
        Me.lblGaikan5Val2.Name = "lblGaikan5Val2"
        Me.lblGaikan5Val2.Size = New System.Drawing.Size(320, 45)
        Me.lblGaikan5Val2.TabIndex = 462
        Me.lblGaikan5Val2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan5Cell6
        '
        Me.lblGaikan5Cell6.BackColor = System.Drawing.Color.White
        Me.lblGaikan5Cell6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan5Cell6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan5Cell6.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan5Cell6.Location = New System.Drawing.Point(563, 100)
        Me.lblGaikan5Cell6.Name = "lblGaikan5Cell6"
        Me.lblGaikan5Cell6.Size = New System.Drawing.Size(40, 46)
        Me.lblGaikan5Cell6.TabIndex = 461
        Me.lblGaikan5Cell6.Text = "左"
        Me.lblGaikan5Cell6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan5Cell5
        '
        Me.lblGaikan5Cell5.BackColor = System.Drawing.Color.White
        Me.lblGaikan5Cell5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan5Cell5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan5Cell5.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan5Cell5.Location = New System.Drawing.Point(563, 56)
        Me.lblGaikan5Cell5.Name = "lblGaikan5Cell5"
        Me.lblGaikan5Cell5.Size = New System.Drawing.Size(40, 45)
        Me.lblGaikan5Cell5.TabIndex = 457
        Me.lblGaikan5Cell5.Text = "右"
        Me.lblGaikan5Cell5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan5Val1
        '
        Me.lblGaikan5Val1.BackColor = System.Drawing.Color.White
        Me.lblGaikan5Val1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan5Val1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan5Val1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan5Val1.Location = New System.Drawing.Point(205, 56)
        Me.lblGaikan5Val1.Name = "lblGaikan5Val1"
        Me.lblGaikan5Val1.Size = New System.Drawing.Size(359, 90)
        Me.lblGaikan5Val1.TabIndex = 460
        Me.lblGaikan5Val1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan5Cell4
        '
        Me.lblGaikan5Cell4.BackColor = System.Drawing.Color.White
        Me.lblGaikan5Cell4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan5Cell4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan5Cell4.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan5Cell4.Location = New System.Drawing.Point(6, 56)
        Me.lblGaikan5Cell4.Name = "lblGaikan5Cell4"
        Me.lblGaikan5Cell4.Size = New System.Drawing.Size(200, 90)
        Me.lblGaikan5Cell4.TabIndex = 457
        Me.lblGaikan5Cell4.Text = "可視光線透過率"
        Me.lblGaikan5Cell4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan5Cell3
        '
        Me.lblGaikan5Cell3.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan5Cell3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan5Cell3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan5Cell3.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan5Cell3.Location = New System.Drawing.Point(563, 27)
        Me.lblGaikan5Cell3.Name = "lblGaikan5Cell3"
        Me.lblGaikan5Cell3.Size = New System.Drawing.Size(359, 30)
        Me.lblGaikan5Cell3.TabIndex = 459
        Me.lblGaikan5Cell3.Text = "側面測定値"
        Me.lblGaikan5Cell3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan5Cell2
        '
        Me.lblGaikan5Cell2.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan5Cell2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan5Cell2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan5Cell2.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan5Cell2.Location = New System.Drawing.Point(205, 27)
        Me.lblGaikan5Cell2.Name = "lblGaikan5Cell2"
        Me.lblGaikan5Cell2.Size = New System.Drawing.Size(359, 30)
        Me.lblGaikan5Cell2.TabIndex = 458
        Me.lblGaikan5Cell2.Text = "前面測定値"
        Me.lblGaikan5Cell2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan5Cell1
        '
        Me.lblGaikan5Cell1.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan5Cell1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan5Cell1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan5Cell1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan5Cell1.Location = New System.Drawing.Point(6, 27)
        Me.lblGaikan5Cell1.Name = "lblGaikan5Cell1"
        Me.lblGaikan5Cell1.Size = New System.Drawing.Size(200, 30)
        Me.lblGaikan5Cell1.TabIndex = 457
        Me.lblGaikan5Cell1.Text = "項目名"
        Me.lblGaikan5Cell1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSaiteichijoko
        '
        Me.pnlSaiteichijoko.Controls.Add(Me.lblGaikan1Cell2)
        Me.pnlSaiteichijoko.Controls.Add(Me.lblGaikan1Val1)
        Me.pnlSaiteichijoko.Controls.Add(Me.lblGaikan1Cell3)
        Me.pnlSaiteichijoko.Controls.Add(Me.lblGaikan1Cell1)
        Me.pnlSaiteichijoko.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlSaiteichijoko.ForeColor = System.Drawing.Color.DarkBlue
        Me.pnlSaiteichijoko.Location = New System.Drawing.Point(24, 325)
        Me.pnlSaiteichijoko.Name = "pnlSaiteichijoko"
        Me.pnlSaiteichijoko.Size = New System.Drawing.Size(945, 160)
        Me.pnlSaiteichijoko.TabIndex = 445
        Me.pnlSaiteichijoko.TabStop = False
        Me.pnlSaiteichijoko.Text = "詳細表示"
        '
        'lblGaikan1Cell2
        '
        Me.lblGaikan1Cell2.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan1Cell2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan1Cell2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan1Cell2.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan1Cell2.Location = New System.Drawing.Point(205, 27)
        Me.lblGaikan1Cell2.Name = "lblGaikan1Cell2"
        Me.lblGaikan1Cell2.Size = New System.Drawing.Size(717, 30)
        Me.lblGaikan1Cell2.TabIndex = 458
        Me.lblGaikan1Cell2.Text = "測定値"
        Me.lblGaikan1Cell2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan1Val1
        '
        Me.lblGaikan1Val1.BackColor = System.Drawing.Color.White
        Me.lblGaikan1Val1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan1Val1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan1Val1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan1Val1.Location = New System.Drawing.Point(205, 56)
        Me.lblGaikan1Val1.Name = "lblGaikan1Val1"
        Me.lblGaikan1Val1.Size = New System.Drawing.Size(717, 90)
        Me.lblGaikan1Val1.TabIndex = 459
        Me.lblGaikan1Val1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan1Cell3
        '
        Me.lblGaikan1Cell3.BackColor = System.Drawing.Color.White
        Me.lblGaikan1Cell3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan1Cell3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan1Cell3.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan1Cell3.Location = New System.Drawing.Point(6, 56)
        Me.lblGaikan1Cell3.Name = "lblGaikan1Cell3"
        Me.lblGaikan1Cell3.Size = New System.Drawing.Size(200, 90)
        Me.lblGaikan1Cell3.TabIndex = 457
        Me.lblGaikan1Cell3.Text = "最低地上高"
        Me.lblGaikan1Cell3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan1Cell1
        '
        Me.lblGaikan1Cell1.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan1Cell1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan1Cell1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan1Cell1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan1Cell1.Location = New System.Drawing.Point(6, 27)
        Me.lblGaikan1Cell1.Name = "lblGaikan1Cell1"
        Me.lblGaikan1Cell1.Size = New System.Drawing.Size(200, 30)
        Me.lblGaikan1Cell1.TabIndex = 457
        Me.lblGaikan1Cell1.Text = "項目名"
        Me.lblGaikan1Cell1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKinso
        '
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Cell8)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Cell7)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Val4)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Val3)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Val2)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Val1)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Cell6)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Cell5)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Cell9)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Cell4)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Cell3)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Cell2)
        Me.pnlKinso.Controls.Add(Me.lblGaikan3Cell1)
        Me.pnlKinso.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlKinso.ForeColor = System.Drawing.Color.DarkBlue
        Me.pnlKinso.Location = New System.Drawing.Point(24, 325)
        Me.pnlKinso.Name = "pnlKinso"
        Me.pnlKinso.Size = New System.Drawing.Size(945, 160)
        Me.pnlKinso.TabIndex = 446
        Me.pnlKinso.TabStop = False
        Me.pnlKinso.Text = "詳細表示"
        '
        'lblGaikan3Cell8
        '
        Me.lblGaikan3Cell8.BackColor = System.Drawing.Color.White
        Me.lblGaikan3Cell8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Cell8.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Cell8.Location = New System.Drawing.Point(879, 84)
        Me.lblGaikan3Cell8.Name = "lblGaikan3Cell8"
        Me.lblGaikan3Cell8.Size = New System.Drawing.Size(28, 21)
        Me.lblGaikan3Cell8.TabIndex = 468
        Me.lblGaikan3Cell8.Text = "-1"
        Me.lblGaikan3Cell8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Cell7
        '
        Me.lblGaikan3Cell7.BackColor = System.Drawing.Color.White
        Me.lblGaikan3Cell7.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Cell7.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Cell7.Location = New System.Drawing.Point(836, 85)
        Me.lblGaikan3Cell7.Name = "lblGaikan3Cell7"
        Me.lblGaikan3Cell7.Size = New System.Drawing.Size(51, 33)
        Me.lblGaikan3Cell7.TabIndex = 467
        Me.lblGaikan3Cell7.Text = "min"
        Me.lblGaikan3Cell7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Val4
        '
        Me.lblGaikan3Val4.BackColor = System.Drawing.Color.White
        Me.lblGaikan3Val4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan3Val4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Val4.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Val4.Location = New System.Drawing.Point(683, 56)
        Me.lblGaikan3Val4.Name = "lblGaikan3Val4"
        Me.lblGaikan3Val4.Size = New System.Drawing.Size(240, 90)
        Me.lblGaikan3Val4.TabIndex = 465
        Me.lblGaikan3Val4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Val3
        '
        Me.lblGaikan3Val3.BackColor = System.Drawing.Color.White
        Me.lblGaikan3Val3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan3Val3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Val3.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Val3.Location = New System.Drawing.Point(444, 56)
        Me.lblGaikan3Val3.Name = "lblGaikan3Val3"
        Me.lblGaikan3Val3.Size = New System.Drawing.Size(240, 90)
        Me.lblGaikan3Val3.TabIndex = 464
        Me.lblGaikan3Val3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Val2
        '
        Me.lblGaikan3Val2.BackColor = System.Drawing.Color.White
        Me.lblGaikan3Val2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan3Val2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Val2.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Val2.Location = New System.Drawing.Point(244, 100)
        Me.lblGaikan3Val2.Name = "lblGaikan3Val2"
        Me.lblGaikan3Val2.Size = New System.Drawing.Size(201, 46)
        Me.lblGaikan3Val2.TabIndex = 463
        Me.lblGaikan3Val2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Val1
        '
        Me.lblGaikan3Val1.BackColor = System.Drawing.Color.White
        Me.lblGaikan3Val1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan3Val1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Val1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Val1.Location = New System.Drawing.Point(244, 56)
        Me.lblGaikan3Val1.Name = "lblGaikan3Val1"
        Me.lblGaikan3Val1.Size = New System.Drawing.Size(201, 45)
        Me.lblGaikan3Val1.TabIndex = 462
        Me.lblGaikan3Val1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Cell6
        '
        Me.lblGaikan3Cell6.BackColor = System.Drawing.Color.White
        Me.lblGaikan3Cell6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan3Cell6.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Cell6.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Cell6.Location = New System.Drawing.Point(205, 100)
        Me.lblGaikan3Cell6.Name = "lblGaikan3Cell6"
        Me.lblGaikan3Cell6.Size = New System.Drawing.Size(40, 46)
        Me.lblGaikan3Cell6.TabIndex = 461
        Me.lblGaikan3Cell6.Text = "2"
        Me.lblGaikan3Cell6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Cell5
        '
        Me.lblGaikan3Cell5.BackColor = System.Drawing.Color.White
        Me.lblGaikan3Cell5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan3Cell5.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Cell5.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Cell5.Location = New System.Drawing.Point(205, 56)
        Me.lblGaikan3Cell5.Name = "lblGaikan3Cell5"
        Me.lblGaikan3Cell5.Size = New System.Drawing.Size(40, 45)
        Me.lblGaikan3Cell5.TabIndex = 457
        Me.lblGaikan3Cell5.Text = "1"
        Me.lblGaikan3Cell5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Cell9
        '
        Me.lblGaikan3Cell9.BackColor = System.Drawing.Color.White
        Me.lblGaikan3Cell9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan3Cell9.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Cell9.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Cell9.Location = New System.Drawing.Point(6, 56)
        Me.lblGaikan3Cell9.Name = "lblGaikan3Cell9"
        Me.lblGaikan3Cell9.Size = New System.Drawing.Size(200, 90)
        Me.lblGaikan3Cell9.TabIndex = 457
        Me.lblGaikan3Cell9.Text = "近接排気騒音"
        Me.lblGaikan3Cell9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Cell4
        '
        Me.lblGaikan3Cell4.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan3Cell4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan3Cell4.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Cell4.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Cell4.Location = New System.Drawing.Point(683, 27)
        Me.lblGaikan3Cell4.Name = "lblGaikan3Cell4"
        Me.lblGaikan3Cell4.Size = New System.Drawing.Size(240, 30)
        Me.lblGaikan3Cell4.TabIndex = 460
        Me.lblGaikan3Cell4.Text = "測定回転数"
        Me.lblGaikan3Cell4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Cell3
        '
        Me.lblGaikan3Cell3.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan3Cell3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan3Cell3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Cell3.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Cell3.Location = New System.Drawing.Point(444, 27)
        Me.lblGaikan3Cell3.Name = "lblGaikan3Cell3"
        Me.lblGaikan3Cell3.Size = New System.Drawing.Size(240, 30)
        Me.lblGaikan3Cell3.TabIndex = 459
        Me.lblGaikan3Cell3.Text = "平均値"
        Me.lblGaikan3Cell3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Cell2
        '
        Me.lblGaikan3Cell2.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan3Cell2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan3Cell2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Cell2.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Cell2.Location = New System.Drawing.Point(205, 27)
        Me.lblGaikan3Cell2.Name = "lblGaikan3Cell2"
        Me.lblGaikan3Cell2.Size = New System.Drawing.Size(240, 30)
        Me.lblGaikan3Cell2.TabIndex = 458
        Me.lblGaikan3Cell2.Text = "測定値"
        Me.lblGaikan3Cell2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan3Cell1
        '
        Me.lblGaikan3Cell1.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan3Cell1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan3Cell1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan3Cell1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan3Cell1.Location = New System.Drawing.Point(6, 27)
        Me.lblGaikan3Cell1.Name = "lblGaikan3Cell1"
        Me.lblGaikan3Cell1.Size = New System.Drawing.Size(200, 30)
        Me.lblGaikan3Cell1.TabIndex = 457
        Me.lblGaikan3Cell1.Text = "項目名"
        Me.lblGaikan3Cell1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Silver
        Me.btnBack.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBack.Location = New System.Drawing.Point(12, 491)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 50)
        Me.btnBack.TabIndex = 441
        Me.btnBack.TabStop = False
        Me.btnBack.Tag = "2"
        Me.btnBack.Text = "戻る"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'pnlJWLMark
        '
        Me.pnlJWLMark.Controls.Add(Me.lblGaikan6Val1)
        Me.pnlJWLMark.Controls.Add(Me.lblGaikan6Cell3)
        Me.pnlJWLMark.Controls.Add(Me.lblGaikan6Cell2)
        Me.pnlJWLMark.Controls.Add(Me.lblGaikan6Cell1)
        Me.pnlJWLMark.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlJWLMark.ForeColor = System.Drawing.Color.DarkBlue
        Me.pnlJWLMark.Location = New System.Drawing.Point(24, 325)
        Me.pnlJWLMark.Name = "pnlJWLMark"
        Me.pnlJWLMark.Size = New System.Drawing.Size(945, 160)
        Me.pnlJWLMark.TabIndex = 448
        Me.pnlJWLMark.TabStop = False
        Me.pnlJWLMark.Text = "詳細表示"
        '
        'lblGaikan6Val1
        '
        Me.lblGaikan6Val1.BackColor = System.Drawing.Color.White
        Me.lblGaikan6Val1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan6Val1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan6Val1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan6Val1.Location = New System.Drawing.Point(205, 56)
        Me.lblGaikan6Val1.Name = "lblGaikan6Val1"
        Me.lblGaikan6Val1.Size = New System.Drawing.Size(718, 90)
        Me.lblGaikan6Val1.TabIndex = 465
        Me.lblGaikan6Val1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSunpoJyuryo
        '
        Me.pnlSunpoJyuryo.Controls.Add(Me.lblGaikan8Cell2)
        Me.pnlSunpoJyuryo.Controls.Add(Me.lblGaikan8Val1)
        Me.pnlSunpoJyuryo.Controls.Add(Me.lblGaikan8Cell3)
        Me.pnlSunpoJyuryo.Controls.Add(Me.lblGaikan8Cell1)
        Me.pnlSunpoJyuryo.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlSunpoJyuryo.ForeColor = System.Drawing.Color.DarkBlue
        Me.pnlSunpoJyuryo.Location = New System.Drawing.Point(24, 325)
        Me.pnlSunpoJyuryo.Name = "pnlSunpoJyuryo"
        Me.pnlSunpoJyuryo.Size = New System.Drawing.Size(945, 160)
        Me.pnlSunpoJyuryo.TabIndex = 450
        Me.pnlSunpoJyuryo.TabStop = False
        Me.pnlSunpoJyuryo.Text = "詳細表示"
        '
        'lblGaikan8Cell2
        '
        Me.lblGaikan8Cell2.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan8Cell2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan8Cell2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan8Cell2.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan8Cell2.Location = New System.Drawing.Point(205, 27)
        Me.lblGaikan8Cell2.Name = "lblGaikan8Cell2"
        Me.lblGaikan8Cell2.Size = New System.Drawing.Size(718, 30)
        Me.lblGaikan8Cell2.TabIndex = 458
        Me.lblGaikan8Cell2.Text = "調査対象"
        Me.lblGaikan8Cell2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan8Val1
        '
        Me.lblGaikan8Val1.BackColor = System.Drawing.Color.White
        Me.lblGaikan8Val1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan8Val1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan8Val1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan8Val1.Location = New System.Drawing.Point(205, 56)
        Me.lblGaikan8Val1.Name = "lblGaikan8Val1"
        Me.lblGaikan8Val1.Size = New System.Drawing.Size(718, 90)
        Me.lblGaikan8Val1.TabIndex = 465
        Me.lblGaikan8Val1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan8Cell3
        '
        Me.lblGaikan8Cell3.BackColor = System.Drawing.Color.White
        Me.lblGaikan8Cell3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan8Cell3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan8Cell3.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan8Cell3.Location = New System.Drawing.Point(6, 56)
        Me.lblGaikan8Cell3.Name = "lblGaikan8Cell3"
        Me.lblGaikan8Cell3.Size = New System.Drawing.Size(200, 90)
        Me.lblGaikan8Cell3.TabIndex = 457
        Me.lblGaikan8Cell3.Text = "寸法重量等調査"
        Me.lblGaikan8Cell3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan8Cell1
        '
        Me.lblGaikan8Cell1.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan8Cell1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan8Cell1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan8Cell1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan8Cell1.Location = New System.Drawing.Point(6, 27)
        Me.lblGaikan8Cell1.Name = "lblGaikan8Cell1"
        Me.lblGaikan8Cell1.Size = New System.Drawing.Size(200, 30)
        Me.lblGaikan8Cell1.TabIndex = 457
        Me.lblGaikan8Cell1.Text = "項目名"
        Me.lblGaikan8Cell1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan6Cell3
        '
        Me.lblGaikan6Cell3.BackColor = System.Drawing.Color.White
        Me.lblGaikan6Cell3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan6Cell3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan6Cell3.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan6Cell3.Location = New System.Drawing.Point(6, 56)
        Me.lblGaikan6Cell3.Name = "lblGaikan6Cell3"
        Me.lblGaikan6Cell3.Size = New System.Drawing.Size(200, 90)
        Me.lblGaikan6Cell3.TabIndex = 457
        Me.lblGaikan6Cell3.Text = "ＪＷＬマーク"
        Me.lblGaikan6Cell3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan6Cell2
        '
        Me.lblGaikan6Cell2.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan6Cell2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan6Cell2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan6Cell2.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan6Cell2.Location = New System.Drawing.Point(205, 27)
        Me.lblGaikan6Cell2.Name = "lblGaikan6Cell2"
        Me.lblGaikan6Cell2.Size = New System.Drawing.Size(718, 30)
        Me.lblGaikan6Cell2.TabIndex = 458
        Me.lblGaikan6Cell2.Text = "部位"
        Me.lblGaikan6Cell2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan6Cell1
        '
        Me.lblGaikan6Cell1.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan6Cell1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan6Cell1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan6Cell1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan6Cell1.Location = New System.Drawing.Point(6, 27)
        Me.lblGaikan6Cell1.Name = "lblGaikan6Cell1"
        Me.lblGaikan6Cell1.Size = New System.Drawing.Size(200, 30)
        Me.lblGaikan6Cell1.TabIndex = 457
        Me.lblGaikan6Cell1.Text = "項目名"
        Me.lblGaikan6Cell1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlClipNut
        '
        Me.pnlClipNut.Controls.Add(Me.lblGaikan7Cell2)
        Me.pnlClipNut.Controls.Add(Me.lblGaikan7Val1)
        Me.pnlClipNut.Controls.Add(Me.lblGaikan7Cell3)
        Me.pnlClipNut.Controls.Add(Me.lblGaikan7Cell1)
        Me.pnlClipNut.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pnlClipNut.ForeColor = System.Drawing.Color.DarkBlue
        Me.pnlClipNut.Location = New System.Drawing.Point(24, 325)
        Me.pnlClipNut.Name = "pnlClipNut"
        Me.pnlClipNut.Size = New System.Drawing.Size(945, 160)
        Me.pnlClipNut.TabIndex = 449
        Me.pnlClipNut.TabStop = False
        Me.pnlClipNut.Text = "詳細表示"
        '
        'lblGaikan7Cell2
        '
        Me.lblGaikan7Cell2.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan7Cell2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan7Cell2.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan7Cell2.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan7Cell2.Location = New System.Drawing.Point(205, 27)
        Me.lblGaikan7Cell2.Name = "lblGaikan7Cell2"
        Me.lblGaikan7Cell2.Size = New System.Drawing.Size(718, 30)
        Me.lblGaikan7Cell2.TabIndex = 458
        Me.lblGaikan7Cell2.Text = "部位"
        Me.lblGaikan7Cell2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan7Val1
        '
        Me.lblGaikan7Val1.BackColor = System.Drawing.Color.White
        Me.lblGaikan7Val1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan7Val1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan7Val1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan7Val1.Location = New System.Drawing.Point(205, 56)
        Me.lblGaikan7Val1.Name = "lblGaikan7Val1"
        Me.lblGaikan7Val1.Size = New System.Drawing.Size(718, 90)
        Me.lblGaikan7Val1.TabIndex = 465
        Me.lblGaikan7Val1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan7Cell3
        '
        Me.lblGaikan7Cell3.BackColor = System.Drawing.Color.White
        Me.lblGaikan7Cell3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan7Cell3.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan7Cell3.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan7Cell3.Location = New System.Drawing.Point(6, 56)
        Me.lblGaikan7Cell3.Name = "lblGaikan7Cell3"
        Me.lblGaikan7Cell3.Size = New System.Drawing.Size(200, 90)
        Me.lblGaikan7Cell3.TabIndex = 457
        Me.lblGaikan7Cell3.Text = "クリップナット"
        Me.lblGaikan7Cell3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGaikan7Cell1
        '
        Me.lblGaikan7Cell1.BackColor = System.Drawing.Color.NavajoWhite
        Me.lblGaikan7Cell1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGaikan7Cell1.Font = New System.Drawing.Font("ＭＳ ゴシック", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaikan7Cell1.ForeColor = System.Drawing.Color.Black
        Me.lblGaikan7Cell1.Location = New System.Drawing.Point(6, 27)
        Me.lblGaikan7Cell1.Name = "lblGaikan7Cell1"
        Me.lblGaikan7Cell1.Size = New System.Drawing.Size(200, 30)
        Me.lblGaikan7Cell1.TabIndex = 457
        Me.lblGaikan7Cell1.Text = "項目名"
        Me.lblGaikan7Cell1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FormC500
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(994, 553)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlSunpoJyuryo)
        Me.Controls.Add(Me.pnlJWLMark)
        Me.Controls.Add(Me.pnlClipNut)
        Me.Controls.Add(Me.dgvList)
        Me.Controls.Add(Me.pnlKinso)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnlSaiteichijoko)
        Me.Controls.Add(Me.pnlKashikosen)
        Me.Controls.Add(Me.pnlKaitentoshutsu)
        Me.Controls.Add(Me.pnlShikidokei)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormC500"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "C500：確認項目一覧"
        CType(Me.dgvList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlShikidokei.ResumeLayout(False)
        Me.pnlKaitentoshutsu.ResumeLayout(False)
        Me.pnlKashikosen.ResumeLayout(False)
        Me.pnlSaiteichijoko.ResumeLayout(False)
        Me.pnlKinso.ResumeLayout(False)
        Me.pnlJWLMark.ResumeLayout(False)
        Me.pnlSunpoJyuryo.ResumeLayout(False)
        Me.pnlClipNut.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnBack As ShadowButton
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlShikidokei As System.Windows.Forms.GroupBox
    Friend WithEvents lblGaikan4Cell1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Cell4 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Cell3 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Cell2 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Cell7 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Val1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Cell6 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Cell5 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Cell8 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Val2 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Val6 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Val5 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Cell10 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Cell9 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Val4 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan4Val3 As System.Windows.Forms.Label
    Friend WithEvents pnlKaitentoshutsu As System.Windows.Forms.GroupBox
    Friend WithEvents pnlSaiteichijoko As System.Windows.Forms.GroupBox
    Friend WithEvents pnlKinso As System.Windows.Forms.GroupBox
    Friend WithEvents pnlKashikosen As System.Windows.Forms.GroupBox
    Friend WithEvents lblGaikan2Cell1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan5Cell1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan2Cell3 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan2Cell2 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan5Cell6 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan5Cell5 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan5Val1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan5Cell4 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan5Cell3 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan5Cell2 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan5Val3 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan5Val2 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Cell2 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Cell1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Cell5 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Cell9 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Cell4 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Cell3 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Val4 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Val3 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Val2 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Val1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Cell6 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan1Val1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan1Cell3 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan1Cell2 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan1Cell1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Cell8 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan3Cell7 As System.Windows.Forms.Label
    Friend WithEvents dgvList As System.Windows.Forms.DataGridView
    Friend WithEvents lblGaikan2Val1 As System.Windows.Forms.Label
    Friend WithEvents txtKoumokuName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTourokuDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtTourokusha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtKakuninDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtKakuninsha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnSyousaiHyouji As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents txtGaikanType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtGaikanSyousai1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtGaikanSyousai2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtGaikanSyousai3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtGaikanSyousai4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtGaikanSyousai5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtGaikanSyousai6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlJWLMark As System.Windows.Forms.GroupBox
    Friend WithEvents lblGaikan6Val1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan6Cell3 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan6Cell2 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan6Cell1 As System.Windows.Forms.Label
    Friend WithEvents pnlClipNut As System.Windows.Forms.GroupBox
    Friend WithEvents lblGaikan7Cell2 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan7Val1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan7Cell3 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan7Cell1 As System.Windows.Forms.Label
    Friend WithEvents pnlSunpoJyuryo As System.Windows.Forms.GroupBox
    Friend WithEvents lblGaikan8Cell2 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan8Val1 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan8Cell3 As System.Windows.Forms.Label
    Friend WithEvents lblGaikan8Cell1 As System.Windows.Forms.Label
End Class
