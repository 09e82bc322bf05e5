<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ER140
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvReport = New System.Windows.Forms.DataGridView()
        Me.btnBack = New navi_app.common.ShadowButton()
        Me.btnInsert = New navi_app.common.ShadowButton()
        Me.btnDelete = New navi_app.common.ShadowButton()
        Me.pnlSort = New System.Windows.Forms.Panel()
        Me.rdoSortLastUpdateYmd = New System.Windows.Forms.RadioButton()
        Me.rdoSortKanriNo = New System.Windows.Forms.RadioButton()
        Me.txtSeqNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkDelete = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.txtSortKanriNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtKanriNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtLastUpdateYmd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtShadaiNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtKeninType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtMoushiokuriUmu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnUpdate = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btnQuotation = New System.Windows.Forms.DataGridViewButtonColumn()
        CType(Me.dgvReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSort.SuspendLayout()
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.NavajoWhite
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvReport.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvReport.ColumnHeadersHeight = 25
        Me.dgvReport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvReport.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.txtSeqNo, Me.chkDelete, Me.txtSortKanriNo, Me.txtKanriNo, Me.txtLastUpdateYmd, Me.txtShadaiNo, Me.txtKeninType, Me.txtMoushiokuriUmu, Me.btnUpdate, Me.btnQuotation})
        Me.dgvReport.Cursor = System.Windows.Forms.Cursors.Arrow
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReport.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvReport.EnableHeadersVisualStyles = False
        Me.dgvReport.Location = New System.Drawing.Point(23, 53)
        Me.dgvReport.MultiSelect = False
        Me.dgvReport.Name = "dgvReport"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReport.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvReport.RowHeadersVisible = False
        Me.dgvReport.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvReport.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvReport.RowTemplate.Height = 26
        Me.dgvReport.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvReport.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReport.Size = New System.Drawing.Size(973, 572)
        Me.dgvReport.TabIndex = 3
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Silver
        Me.btnBack.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnBack.ForeColor = System.Drawing.Color.Black
        Me.btnBack.Location = New System.Drawing.Point(23, 644)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 50)
        Me.btnBack.TabIndex = 18
        Me.btnBack.Text = "戻る"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnInsert
        '
        Me.btnInsert.BackColor = System.Drawing.Color.Silver
        Me.btnInsert.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnInsert.ForeColor = System.Drawing.Color.Black
        Me.btnInsert.Location = New System.Drawing.Point(846, 644)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(150, 50)
        Me.btnInsert.TabIndex = 20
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
        Me.btnDelete.TabIndex = 19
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
        'txtSeqNo
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.txtSeqNo.DefaultCellStyle = DataGridViewCellStyle14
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
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.txtKanriNo.DefaultCellStyle = DataGridViewCellStyle15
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.NullValue = Nothing
        Me.txtLastUpdateYmd.DefaultCellStyle = DataGridViewCellStyle16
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
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.txtShadaiNo.DefaultCellStyle = DataGridViewCellStyle17
        Me.txtShadaiNo.Frozen = True
        Me.txtShadaiNo.HeaderText = "車台番号"
        Me.txtShadaiNo.MaxInputLength = 10
        Me.txtShadaiNo.Name = "txtShadaiNo"
        Me.txtShadaiNo.ReadOnly = True
        Me.txtShadaiNo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.txtShadaiNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtShadaiNo.Width = 170
        '
        'txtKeninType
        '
        Me.txtKeninType.DataPropertyName = "strKeninType"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.txtKeninType.DefaultCellStyle = DataGridViewCellStyle18
        Me.txtKeninType.Frozen = True
        Me.txtKeninType.HeaderText = "牽引車・被牽引車の別"
        Me.txtKeninType.MaxInputLength = 40
        Me.txtKeninType.Name = "txtKeninType"
        Me.txtKeninType.ReadOnly = True
        Me.txtKeninType.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.txtKeninType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtKeninType.Width = 273
        '
        'txtMoushiokuriUmu
        '
        Me.txtMoushiokuriUmu.DataPropertyName = "strMoushiokuriUmu"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.txtMoushiokuriUmu.DefaultCellStyle = DataGridViewCellStyle19
        Me.txtMoushiokuriUmu.Frozen = True
        Me.txtMoushiokuriUmu.HeaderText = "申し送り有無"
        Me.txtMoushiokuriUmu.MaxInputLength = 20
        Me.txtMoushiokuriUmu.Name = "txtMoushiokuriUmu"
        Me.txtMoushiokuriUmu.ReadOnly = True
        Me.txtMoushiokuriUmu.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.txtMoushiokuriUmu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.txtMoushiokuriUmu.Width = 130
        '
        'btnUpdate
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle30.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.DefaultCellStyle = DataGridViewCellStyle30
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
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle31.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.ControlText
        Me.btnQuotation.DefaultCellStyle = DataGridViewCellStyle31
        Me.btnQuotation.Frozen = True
        Me.btnQuotation.HeaderText = "引用"
        Me.btnQuotation.Name = "btnQuotation"
        Me.btnQuotation.ReadOnly = True
        Me.btnQuotation.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.btnQuotation.Text = "引用"
        Me.btnQuotation.UseColumnTextForButtonValue = True
        Me.btnQuotation.Width = 45
        '
        'ER140
        '
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(1018, 706)
        Me.Controls.Add(Me.pnlSort)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnInsert)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.dgvReport)
        Me.Name = "ER140"
        Me.Controls.SetChildIndex(Me.dgvReport, 0)
        Me.Controls.SetChildIndex(Me.btnBack, 0)
        Me.Controls.SetChildIndex(Me.btnInsert, 0)
        Me.Controls.SetChildIndex(Me.btnDelete, 0)
        Me.Controls.SetChildIndex(Me.pnlSort, 0)
        CType(Me.dgvReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSort.ResumeLayout(False)
        Me.pnlSort.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBack As navi_app.common.ShadowButton
    Friend WithEvents btnInsert As navi_app.common.ShadowButton
    Friend WithEvents btnDelete As navi_app.common.ShadowButton
    Private WithEvents dgvReport As System.Windows.Forms.DataGridView
    Friend WithEvents pnlSort As System.Windows.Forms.Panel
    Friend WithEvents rdoSortLastUpdateYmd As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSortKanriNo As System.Windows.Forms.RadioButton
    Friend WithEvents txtSeqNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkDelete As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents txtSortKanriNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtKanriNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtLastUpdateYmd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtShadaiNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtKeninType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtMoushiokuriUmu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnUpdate As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents btnQuotation As System.Windows.Forms.DataGridViewButtonColumn
End Class
