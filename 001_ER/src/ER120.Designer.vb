<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ER120
    Inherits BaseForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvReport = New System.Windows.Forms.DataGridView()
        Me.txtSeqNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkDelete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.txtSortKanriNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtKanriNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtLastUpdateYmd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtShadaiNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtShamei = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtKatashiki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnUpdate = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btnQuotation = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btnExit = New navi_app.common.ShadowButton()
        Me.btnInsert = New navi_app.common.ShadowButton()
        Me.btnDelete = New navi_app.common.ShadowButton()
        Me.pnlSort = New System.Windows.Forms.Panel()
        Me.rdoSortLastUpdateYmd = New System.Windows.Forms.RadioButton()
        Me.rdoSortKanriNo = New System.Windows.Forms.RadioButton()
        Me.logoBox = New System.Windows.Forms.PictureBox()
        Me.btnTractor = New navi_app.common.ShadowButton()
        CType(Me.dgvReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSort.SuspendLayout()
        CType(Me.logoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvReport
        '
        Me.dgvReport.AllowUserToAddRows = False
        Me.dgvReport.AllowUserToDeleteRows = False
        Me.dgvReport.AllowUserToResizeColumns = False
        Me.dgvReport.AllowUserToResizeRows = False
        Me.dgvReport.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.dgvReport.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvReport.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.BackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle45.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvReport.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.dgvReport.ColumnHeadersHeight = 25
        Me.dgvReport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvReport.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.txtSeqNo, Me.chkDelete, Me.txtSortKanriNo, Me.txtKanriNo, Me.txtLastUpdateYmd, Me.txtShadaiNo, Me.txtShamei, Me.txtKatashiki, Me.btnUpdate, Me.btnQuotation})
        Me.dgvReport.Cursor = System.Windows.Forms.Cursors.Arrow
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle46.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle46.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReport.DefaultCellStyle = DataGridViewCellStyle46
        Me.dgvReport.EnableHeadersVisualStyles = False
        Me.dgvReport.Location = New System.Drawing.Point(23, 53)
        Me.dgvReport.MultiSelect = False
        Me.dgvReport.Name = "dgvReport"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReport.RowHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.dgvReport.RowHeadersVisible = False
        Me.dgvReport.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReport.RowsDefaultCellStyle = DataGridViewCellStyle48
        Me.dgvReport.RowTemplate.Height = 26
        Me.dgvReport.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvReport.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReport.Size = New System.Drawing.Size(973, 572)
        Me.dgvReport.TabIndex = 3
        '
        'txtSeqNo
        '
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.txtSeqNo.DefaultCellStyle = DataGridViewCellStyle49
        Me.txtSeqNo.Frozen = True
        Me.txtSeqNo.HeaderText = "No"
        Me.txtSeqNo.MaxInputLength = 3
        Me.txtSeqNo.Name = "txtSeqNo"
        Me.txtSeqNo.ReadOnly = True
        Me.txtSeqNo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.txtSeqNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtSeqNo.Width = 30
        '
        'chkDelete
        '
        Me.chkDelete.FalseValue = "False"
        Me.chkDelete.Frozen = True
        Me.chkDelete.HeaderText = "削除"
        Me.chkDelete.IndeterminateValue = "False"
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.chkDelete.TrueValue = "True"
        Me.chkDelete.Width = 40
        '
        'txtSortKanriNo
        '
        Me.txtSortKanriNo.DataPropertyName = "strSortKanriNo"
        Me.txtSortKanriNo.Frozen = True
        Me.txtSortKanriNo.HeaderText = "ソート用管理番号"
        Me.txtSortKanriNo.Name = "txtSortKanriNo"
        Me.txtSortKanriNo.Visible = False
        Me.txtSortKanriNo.Width = 50
        '
        'txtKanriNo
        '
        Me.txtKanriNo.DataPropertyName = "strKanriNo"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.txtKanriNo.DefaultCellStyle = DataGridViewCellStyle50
        Me.txtKanriNo.Frozen = True
        Me.txtKanriNo.HeaderText = "管理番号"
        Me.txtKanriNo.MaxInputLength = 32
        Me.txtKanriNo.Name = "txtKanriNo"
        Me.txtKanriNo.ReadOnly = True
        Me.txtKanriNo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.txtKanriNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtKanriNo.Width = 95
        '
        'txtLastUpdateYmd
        '
        Me.txtLastUpdateYmd.DataPropertyName = "strLastUpdateYmd"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.NullValue = Nothing
        Me.txtLastUpdateYmd.DefaultCellStyle = DataGridViewCellStyle51
        Me.txtLastUpdateYmd.Frozen = True
        Me.txtLastUpdateYmd.HeaderText = "最終更新日時"
        Me.txtLastUpdateYmd.MaxInputLength = 10
        Me.txtLastUpdateYmd.Name = "txtLastUpdateYmd"
        Me.txtLastUpdateYmd.ReadOnly = True
        Me.txtLastUpdateYmd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.txtLastUpdateYmd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtLastUpdateYmd.Width = 125
        '
        'txtShadaiNo
        '
        Me.txtShadaiNo.DataPropertyName = "strShadaiNo"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.txtShadaiNo.DefaultCellStyle = DataGridViewCellStyle52
        Me.txtShadaiNo.Frozen = True
        Me.txtShadaiNo.HeaderText = "車台番号"
        Me.txtShadaiNo.MaxInputLength = 10
        Me.txtShadaiNo.Name = "txtShadaiNo"
        Me.txtShadaiNo.ReadOnly = True
        Me.txtShadaiNo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.txtShadaiNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtShadaiNo.Width = 170
        '
        'txtShamei
        '
        Me.txtShamei.DataPropertyName = "strShamei"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.txtShamei.DefaultCellStyle = DataGridViewCellStyle53
        Me.txtShamei.Frozen = True
        Me.txtShamei.HeaderText = "車名"
        Me.txtShamei.MaxInputLength = 40
        Me.txtShamei.Name = "txtShamei"
        Me.txtShamei.ReadOnly = True
        Me.txtShamei.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.txtShamei.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtShamei.Width = 273
        '
        'txtKatashiki
        '
        Me.txtKatashiki.DataPropertyName = "strKatashiki"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.txtKatashiki.DefaultCellStyle = DataGridViewCellStyle54
        Me.txtKatashiki.Frozen = True
        Me.txtKatashiki.HeaderText = "型式"
        Me.txtKatashiki.MaxInputLength = 20
        Me.txtKatashiki.Name = "txtKatashiki"
        Me.txtKatashiki.ReadOnly = True
        Me.txtKatashiki.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.txtKatashiki.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtKatashiki.Width = 130
        '
        'btnUpdate
        '
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle55.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle55.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.DefaultCellStyle = DataGridViewCellStyle55
        Me.btnUpdate.Frozen = True
        Me.btnUpdate.HeaderText = "変更"
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.ReadOnly = True
        Me.btnUpdate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.btnUpdate.Text = "変更"
        Me.btnUpdate.UseColumnTextForButtonValue = True
        Me.btnUpdate.Width = 45
        '
        'btnQuotation
        '
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle56.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle56.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.btnQuotation.DefaultCellStyle = DataGridViewCellStyle56
        Me.btnQuotation.Frozen = True
        Me.btnQuotation.HeaderText = "引用"
        Me.btnQuotation.Name = "btnQuotation"
        Me.btnQuotation.ReadOnly = True
        Me.btnQuotation.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.btnQuotation.Text = "引用"
        Me.btnQuotation.UseColumnTextForButtonValue = True
        Me.btnQuotation.Width = 45
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Silver
        Me.btnExit.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Location = New System.Drawing.Point(23, 644)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(150, 50)
        Me.btnExit.TabIndex = 18
        Me.btnExit.Text = "終了"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnInsert
        '
        Me.btnInsert.BackColor = System.Drawing.Color.Silver
        Me.btnInsert.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnInsert.ForeColor = System.Drawing.Color.Black
        Me.btnInsert.Location = New System.Drawing.Point(846, 644)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(150, 50)
        Me.btnInsert.TabIndex = 21
        Me.btnInsert.Text = "新規"
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Silver
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Location = New System.Drawing.Point(690, 644)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(150, 50)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Text = "削除"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'pnlSort
        '
        Me.pnlSort.BackColor = System.Drawing.Color.White
        Me.pnlSort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSort.Controls.Add(Me.rdoSortLastUpdateYmd)
        Me.pnlSort.Controls.Add(Me.rdoSortKanriNo)
        Me.pnlSort.Location = New System.Drawing.Point(37, 5)
        Me.pnlSort.Name = "pnlSort"
        Me.pnlSort.Size = New System.Drawing.Size(176, 45)
        Me.pnlSort.TabIndex = 1
        '
        'rdoSortLastUpdateYmd
        '
        Me.rdoSortLastUpdateYmd.AutoSize = True
        Me.rdoSortLastUpdateYmd.Location = New System.Drawing.Point(16, 24)
        Me.rdoSortLastUpdateYmd.Name = "rdoSortLastUpdateYmd"
        Me.rdoSortLastUpdateYmd.Size = New System.Drawing.Size(131, 16)
        Me.rdoSortLastUpdateYmd.TabIndex = 2
        Me.rdoSortLastUpdateYmd.Text = "最終更新日時順表示"
        Me.rdoSortLastUpdateYmd.UseVisualStyleBackColor = True
        '
        'rdoSortKanriNo
        '
        Me.rdoSortKanriNo.AutoSize = True
        Me.rdoSortKanriNo.Location = New System.Drawing.Point(16, 7)
        Me.rdoSortKanriNo.Name = "rdoSortKanriNo"
        Me.rdoSortKanriNo.Size = New System.Drawing.Size(107, 16)
        Me.rdoSortKanriNo.TabIndex = 1
        Me.rdoSortKanriNo.Text = "管理番号順表示"
        Me.rdoSortKanriNo.UseVisualStyleBackColor = True
        '
        'logoBox
        '
        Me.logoBox.Location = New System.Drawing.Point(774, 3)
        Me.logoBox.Name = "logoBox"
        Me.logoBox.Size = New System.Drawing.Size(232, 47)
        Me.logoBox.TabIndex = 21
        Me.logoBox.TabStop = False
        '
        'btnTractor
        '
        Me.btnTractor.BackColor = System.Drawing.Color.Silver
        Me.btnTractor.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnTractor.ForeColor = System.Drawing.Color.Black
        Me.btnTractor.Location = New System.Drawing.Point(502, 644)
        Me.btnTractor.Name = "btnTractor"
        Me.btnTractor.Size = New System.Drawing.Size(150, 50)
        Me.btnTractor.TabIndex = 19
        Me.btnTractor.Text = "牽引車・　　　被牽引車"
        Me.btnTractor.UseVisualStyleBackColor = True
        '
        'ER120
        '
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(1018, 706)
        Me.Controls.Add(Me.btnTractor)
        Me.Controls.Add(Me.logoBox)
        Me.Controls.Add(Me.pnlSort)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnInsert)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.dgvReport)
        Me.Name = "ER120"
        Me.Controls.SetChildIndex(Me.dgvReport, 0)
        Me.Controls.SetChildIndex(Me.btnExit, 0)
        Me.Controls.SetChildIndex(Me.btnInsert, 0)
        Me.Controls.SetChildIndex(Me.btnDelete, 0)
        Me.Controls.SetChildIndex(Me.pnlSort, 0)
        Me.Controls.SetChildIndex(Me.logoBox, 0)
        Me.Controls.SetChildIndex(Me.btnTractor, 0)
        CType(Me.dgvReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSort.ResumeLayout(False)
        Me.pnlSort.PerformLayout()
        CType(Me.logoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExit As navi_app.common.ShadowButton
    Friend WithEvents btnInsert As navi_app.common.ShadowButton
    Friend WithEvents btnDelete As navi_app.common.ShadowButton
    Private WithEvents dgvReport As DataGridView
    Friend WithEvents txtSeqNo As DataGridViewTextBoxColumn
    Friend WithEvents chkDelete As DataGridViewCheckBoxColumn
    Friend WithEvents txtSortKanriNo As DataGridViewTextBoxColumn
    Friend WithEvents txtKanriNo As DataGridViewTextBoxColumn
    Friend WithEvents txtLastUpdateYmd As DataGridViewTextBoxColumn
    Friend WithEvents txtShadaiNo As DataGridViewTextBoxColumn
    Friend WithEvents txtShamei As DataGridViewTextBoxColumn
    Friend WithEvents txtKatashiki As DataGridViewTextBoxColumn
    Friend WithEvents btnUpdate As DataGridViewButtonColumn
    Friend WithEvents btnQuotation As DataGridViewButtonColumn
    Friend WithEvents pnlSort As Panel
    Friend WithEvents rdoSortLastUpdateYmd As RadioButton
    Friend WithEvents rdoSortKanriNo As RadioButton
    Friend WithEvents logoBox As PictureBox
    Friend WithEvents btnTractor As navi_app.common.ShadowButton

End Class
