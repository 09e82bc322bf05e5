<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormC800
    Inherits System.Windows.Forms.Form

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
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblReason = New System.Windows.Forms.Label()
        Me.lblCondition = New System.Windows.Forms.Label()
        Me.lblKaisu = New System.Windows.Forms.Label()
        Me.lblShinsa = New System.Windows.Forms.Label()
        Me.lblMoshiuke = New System.Windows.Forms.Label()
        Me.dgvKaisu = New System.Windows.Forms.DataGridView()
        Me.colKaisu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOption = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUketsuke = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHantei = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMark1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMark2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMark3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMark4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMark5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMark6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMark7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMark8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMark9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMark10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMark11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvResult = New System.Windows.Forms.DataGridView()
        Me.colNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKomoku = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHantei2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lstMoshiuke = New System.Windows.Forms.ListBox()
        Me.btnPMDS = New navi_app.common.ShadowButton()
        Me.btnA = New navi_app.common.ShadowButton()
        Me.btnB = New navi_app.common.ShadowButton()
        Me.btnS = New navi_app.common.ShadowButton()
        Me.btnH = New navi_app.common.ShadowButton()
        Me.btnX = New navi_app.common.ShadowButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnGaikan = New navi_app.common.ShadowButton()
        Me.btnBack = New navi_app.common.ShadowButton()
        CType(Me.dgvKaisu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(1024, 47)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "照会結果"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblReason
        '
        Me.lblReason.ForeColor = System.Drawing.Color.Red
        Me.lblReason.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblReason.Location = New System.Drawing.Point(12, 52)
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Size = New System.Drawing.Size(1000, 24)
        Me.lblReason.TabIndex = 1
        Me.lblReason.Text = ""
        '
        'lblCondition
        '
        Me.lblCondition.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCondition.Location = New System.Drawing.Point(12, 80)
        Me.lblCondition.Name = "lblCondition"
        Me.lblCondition.Size = New System.Drawing.Size(1000, 24)
        Me.lblCondition.TabIndex = 2
        Me.lblCondition.Text = ""
        '
        'dgvKaisu
        '
        Me.dgvKaisu.AllowUserToAddRows = False
        Me.dgvKaisu.AllowUserToDeleteRows = False
        Me.dgvKaisu.AllowUserToResizeRows = False
        Me.dgvKaisu.BackgroundColor = System.Drawing.Color.White
        Me.dgvKaisu.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.NavajoWhite
        Me.dgvKaisu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvKaisu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colKaisu, Me.colOption, Me.colUketsuke, Me.colHantei, Me.colMark1, Me.colMark2, Me.colMark3, Me.colMark4, Me.colMark5, Me.colMark6, Me.colMark7, Me.colMark8, Me.colMark9, Me.colMark10, Me.colMark11})
        Me.dgvKaisu.EnableHeadersVisualStyles = False
        Me.dgvKaisu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dgvKaisu.Location = New System.Drawing.Point(12, 108)
        Me.dgvKaisu.MultiSelect = False
        Me.dgvKaisu.Name = "dgvKaisu"
        Me.dgvKaisu.ReadOnly = True
        Me.dgvKaisu.RowHeadersVisible = False
        Me.dgvKaisu.RowTemplate.Height = 24
        Me.dgvKaisu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvKaisu.Size = New System.Drawing.Size(1000, 200)
        Me.dgvKaisu.TabIndex = 3
        '
        'colKaisu
        '
        Me.colKaisu.HeaderText = "回"
        Me.colKaisu.Name = "colKaisu"
        Me.colKaisu.ReadOnly = True
        Me.colKaisu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colKaisu.Width = 50
        '
        'colOption
        '
        Me.colOption.HeaderText = "OP"
        Me.colOption.Name = "colOption"
        Me.colOption.ReadOnly = True
        Me.colOption.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOption.Width = 40
        '
        'colUketsuke
        '
        Me.colUketsuke.HeaderText = "受付日時"
        Me.colUketsuke.Name = "colUketsuke"
        Me.colUketsuke.ReadOnly = True
        Me.colUketsuke.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colUketsuke.Width = 150
        '
        'colHantei
        '
        Me.colHantei.HeaderText = "判定"
        Me.colHantei.Name = "colHantei"
        Me.colHantei.ReadOnly = True
        Me.colHantei.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colHantei.Width = 80
        '
        'colMark1
        '
        Me.colMark1.HeaderText = "PM/DS"
        Me.colMark1.Name = "colMark1"
        Me.colMark1.ReadOnly = True
        Me.colMark1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark1.Width = 60
        '
        'colMark2
        '
        Me.colMark2.HeaderText = "Ａ"
        Me.colMark2.Name = "colMark2"
        Me.colMark2.ReadOnly = True
        Me.colMark2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark2.Width = 60
        '
        'colMark3
        '
        Me.colMark3.HeaderText = "Ｂ"
        Me.colMark3.Name = "colMark3"
        Me.colMark3.ReadOnly = True
        Me.colMark3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark3.Width = 60
        '
        'colMark4
        '
        Me.colMark4.HeaderText = "Ｓ"
        Me.colMark4.Name = "colMark4"
        Me.colMark4.ReadOnly = True
        Me.colMark4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark4.Width = 60
        '
        'colMark5
        '
        Me.colMark5.HeaderText = "Ｈ"
        Me.colMark5.Name = "colMark5"
        Me.colMark5.ReadOnly = True
        Me.colMark5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark5.Width = 60
        '
        'colMark6
        '
        Me.colMark6.HeaderText = "Ｘ"
        Me.colMark6.Name = "colMark6"
        Me.colMark6.ReadOnly = True
        Me.colMark6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark6.Width = 60
        '
        'colMark7
        '
        Me.colMark7.HeaderText = "同一性"
        Me.colMark7.Name = "colMark7"
        Me.colMark7.ReadOnly = True
        Me.colMark7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark7.Width = 60
        '
        'colMark8
        '
        Me.colMark8.HeaderText = "外観１"
        Me.colMark8.Name = "colMark8"
        Me.colMark8.ReadOnly = True
        Me.colMark8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark8.Width = 60
        '
        'colMark9
        '
        Me.colMark9.HeaderText = "外観２"
        Me.colMark9.Name = "colMark9"
        Me.colMark9.ReadOnly = True
        Me.colMark9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark9.Width = 60
        '
        'colMark10
        '
        Me.colMark10.HeaderText = "外観３"
        Me.colMark10.Name = "colMark10"
        Me.colMark10.ReadOnly = True
        Me.colMark10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark10.Width = 60
        '
        'colMark11
        '
        Me.colMark11.HeaderText = "下回り"
        Me.colMark11.Name = "colMark11"
        Me.colMark11.ReadOnly = True
        Me.colMark11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMark11.Width = 60
        '
        'lblKaisu
        '
        Me.lblKaisu.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKaisu.Location = New System.Drawing.Point(12, 318)
        Me.lblKaisu.Name = "lblKaisu"
        Me.lblKaisu.Size = New System.Drawing.Size(480, 24)
        Me.lblKaisu.TabIndex = 4
        Me.lblKaisu.Text = ""
        '
        'btnPMDS
        '
        Me.btnPMDS.BackColor = System.Drawing.Color.Silver
        Me.btnPMDS.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnPMDS.Location = New System.Drawing.Point(552, 312)
        Me.btnPMDS.Name = "btnPMDS"
        Me.btnPMDS.Size = New System.Drawing.Size(75, 36)
        Me.btnPMDS.TabIndex = 5
        Me.btnPMDS.TabStop = False
        Me.btnPMDS.Text = "PM/DS"
        Me.btnPMDS.UseVisualStyleBackColor = False
        '
        'btnA
        '
        Me.btnA.BackColor = System.Drawing.Color.Silver
        Me.btnA.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnA.Location = New System.Drawing.Point(629, 312)
        Me.btnA.Name = "btnA"
        Me.btnA.Size = New System.Drawing.Size(75, 36)
        Me.btnA.TabIndex = 6
        Me.btnA.TabStop = False
        Me.btnA.Text = "Ａ"
        Me.btnA.UseVisualStyleBackColor = False
        '
        'btnB
        '
        Me.btnB.BackColor = System.Drawing.Color.Silver
        Me.btnB.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnB.Location = New System.Drawing.Point(706, 312)
        Me.btnB.Name = "btnB"
        Me.btnB.Size = New System.Drawing.Size(75, 36)
        Me.btnB.TabIndex = 7
        Me.btnB.TabStop = False
        Me.btnB.Text = "Ｂ"
        Me.btnB.UseVisualStyleBackColor = False
        '
        'btnS
        '
        Me.btnS.BackColor = System.Drawing.Color.Silver
        Me.btnS.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnS.Location = New System.Drawing.Point(783, 312)
        Me.btnS.Name = "btnS"
        Me.btnS.Size = New System.Drawing.Size(75, 36)
        Me.btnS.TabIndex = 8
        Me.btnS.TabStop = False
        Me.btnS.Text = "Ｓ"
        Me.btnS.UseVisualStyleBackColor = False
        '
        'btnH
        '
        Me.btnH.BackColor = System.Drawing.Color.Silver
        Me.btnH.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnH.Location = New System.Drawing.Point(860, 312)
        Me.btnH.Name = "btnH"
        Me.btnH.Size = New System.Drawing.Size(75, 36)
        Me.btnH.TabIndex = 9
        Me.btnH.TabStop = False
        Me.btnH.Text = "Ｈ"
        Me.btnH.UseVisualStyleBackColor = False
        '
        'btnX
        '
        Me.btnX.BackColor = System.Drawing.Color.Silver
        Me.btnX.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnX.Location = New System.Drawing.Point(937, 312)
        Me.btnX.Name = "btnX"
        Me.btnX.Size = New System.Drawing.Size(75, 36)
        Me.btnX.TabIndex = 10
        Me.btnX.TabStop = False
        Me.btnX.Text = "Ｘ"
        Me.btnX.UseVisualStyleBackColor = False
        '
        'lblShinsa
        '
        Me.lblShinsa.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShinsa.Location = New System.Drawing.Point(12, 352)
        Me.lblShinsa.Name = "lblShinsa"
        Me.lblShinsa.Size = New System.Drawing.Size(480, 24)
        Me.lblShinsa.TabIndex = 11
        Me.lblShinsa.Text = ""
        '
        'lblMoshiuke
        '
        Me.lblMoshiuke.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMoshiuke.Location = New System.Drawing.Point(664, 352)
        Me.lblMoshiuke.Name = "lblMoshiuke"
        Me.lblMoshiuke.Size = New System.Drawing.Size(348, 24)
        Me.lblMoshiuke.TabIndex = 12
        Me.lblMoshiuke.Text = "申し受け"
        '
        'dgvResult
        '
        Me.dgvResult.AllowUserToAddRows = False
        Me.dgvResult.AllowUserToDeleteRows = False
        Me.dgvResult.AllowUserToResizeRows = False
        Me.dgvResult.BackgroundColor = System.Drawing.Color.White
        Me.dgvResult.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.NavajoWhite
        Me.dgvResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNo, Me.colKomoku, Me.colHantei2, Me.colValue})
        Me.dgvResult.EnableHeadersVisualStyles = False
        Me.dgvResult.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dgvResult.Location = New System.Drawing.Point(12, 380)
        Me.dgvResult.MultiSelect = False
        Me.dgvResult.Name = "dgvResult"
        Me.dgvResult.ReadOnly = True
        Me.dgvResult.RowHeadersVisible = False
        Me.dgvResult.RowTemplate.Height = 24
        Me.dgvResult.Size = New System.Drawing.Size(640, 300)
        Me.dgvResult.TabIndex = 13
        '
        'colNo
        '
        Me.colNo.HeaderText = "No"
        Me.colNo.Name = "colNo"
        Me.colNo.ReadOnly = True
        Me.colNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colNo.Width = 45
        '
        'colKomoku
        '
        Me.colKomoku.HeaderText = "項目"
        Me.colKomoku.Name = "colKomoku"
        Me.colKomoku.ReadOnly = True
        Me.colKomoku.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colKomoku.Width = 260
        '
        'colHantei2
        '
        Me.colHantei2.HeaderText = "判定"
        Me.colHantei2.Name = "colHantei2"
        Me.colHantei2.ReadOnly = True
        Me.colHantei2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colHantei2.Width = 90
        '
        'colValue
        '
        Me.colValue.HeaderText = "値"
        Me.colValue.Name = "colValue"
        Me.colValue.ReadOnly = True
        Me.colValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colValue.Width = 220
        '
        'lstMoshiuke
        '
        Me.lstMoshiuke.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstMoshiuke.HorizontalScrollbar = True
        Me.lstMoshiuke.Location = New System.Drawing.Point(664, 380)
        Me.lstMoshiuke.Name = "lstMoshiuke"
        Me.lstMoshiuke.Size = New System.Drawing.Size(348, 292)
        Me.lstMoshiuke.TabIndex = 14
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnGaikan)
        Me.Panel1.Controls.Add(Me.btnBack)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 700)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1024, 60)
        Me.Panel1.TabIndex = 15
        '
        'btnGaikan
        '
        Me.btnGaikan.BackColor = System.Drawing.Color.Silver
        Me.btnGaikan.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnGaikan.Location = New System.Drawing.Point(704, 5)
        Me.btnGaikan.Name = "btnGaikan"
        Me.btnGaikan.Size = New System.Drawing.Size(150, 50)
        Me.btnGaikan.TabIndex = 16
        Me.btnGaikan.TabStop = False
        Me.btnGaikan.Text = "確認項目"
        Me.btnGaikan.UseVisualStyleBackColor = False
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Silver
        Me.btnBack.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBack.Location = New System.Drawing.Point(862, 5)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 50)
        Me.btnBack.TabIndex = 17
        Me.btnBack.TabStop = False
        Me.btnBack.Text = "戻る"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'FormC800
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 760)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lstMoshiuke)
        Me.Controls.Add(Me.dgvResult)
        Me.Controls.Add(Me.lblMoshiuke)
        Me.Controls.Add(Me.lblShinsa)
        Me.Controls.Add(Me.btnX)
        Me.Controls.Add(Me.btnH)
        Me.Controls.Add(Me.btnS)
        Me.Controls.Add(Me.btnB)
        Me.Controls.Add(Me.btnA)
        Me.Controls.Add(Me.btnPMDS)
        Me.Controls.Add(Me.lblKaisu)
        Me.Controls.Add(Me.dgvKaisu)
        Me.Controls.Add(Me.lblCondition)
        Me.Controls.Add(Me.lblReason)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormC800"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "C800"
        CType(Me.dgvKaisu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblReason As System.Windows.Forms.Label
    Friend WithEvents lblCondition As System.Windows.Forms.Label
    Friend WithEvents lblKaisu As System.Windows.Forms.Label
    Friend WithEvents lblShinsa As System.Windows.Forms.Label
    Friend WithEvents lblMoshiuke As System.Windows.Forms.Label
    Friend WithEvents dgvKaisu As System.Windows.Forms.DataGridView
    Friend WithEvents colKaisu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOption As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUketsuke As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHantei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMark1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMark2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMark3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMark4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMark5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMark6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMark7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMark8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMark9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMark10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMark11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvResult As System.Windows.Forms.DataGridView
    Friend WithEvents colNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKomoku As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHantei2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lstMoshiuke As System.Windows.Forms.ListBox
    Friend WithEvents btnPMDS As ShadowButton
    Friend WithEvents btnA As ShadowButton
    Friend WithEvents btnB As ShadowButton
    Friend WithEvents btnS As ShadowButton
    Friend WithEvents btnH As ShadowButton
    Friend WithEvents btnX As ShadowButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnGaikan As ShadowButton
    Friend WithEvents btnBack As ShadowButton
End Class
