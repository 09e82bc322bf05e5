<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormC300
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblRiyu = New System.Windows.Forms.Label()
        Me.lblRiyuD = New System.Windows.Forms.Label()
        Me.lblCourse = New System.Windows.Forms.Label()
        Me.lblCourseD = New System.Windows.Forms.Label()
        Me.lblUketukeDateD = New System.Windows.Forms.Label()
        Me.lblUketukeDate = New System.Windows.Forms.Label()
        Me.lblOfficeNameD = New System.Windows.Forms.Label()
        Me.lblOfficeName = New System.Windows.Forms.Label()
        Me.lblTorokuNoD = New System.Windows.Forms.Label()
        Me.lblTorokuNo = New System.Windows.Forms.Label()
        Me.lblGendoukiD = New System.Windows.Forms.Label()
        Me.lblGendouki = New System.Windows.Forms.Label()
        Me.lblSelialD = New System.Windows.Forms.Label()
        Me.lblSelial = New System.Windows.Forms.Label()
        Me.lblSyadaiNo = New System.Windows.Forms.Label()
        Me.lblSyadaiNoD = New System.Windows.Forms.Label()
        Me.lblGuide = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnShokai = New navi_app.common.ShadowButton()
        Me.btnNext = New navi_app.common.ShadowButton()
        Me.LabelTitle = New System.Windows.Forms.Label()
        Me.lblHoanGuide = New System.Windows.Forms.Label()
        Me.rdoHoan = New navi_app.common.ShadowRadioButton()
        Me.rdoKeisoku = New navi_app.common.ShadowRadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 183.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 376.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblRiyu, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.lblRiyuD, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCourse, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCourseD, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblUketukeDateD, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblUketukeDate, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.lblOfficeNameD, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblOfficeName, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTorokuNoD, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblTorokuNo, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGendoukiD, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblGendouki, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSelialD, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSelial, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSyadaiNo, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSyadaiNoD, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(27, 112)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(541, 300)
        Me.TableLayoutPanel1.TabIndex = 241
        '
        'lblRiyu
        '
        Me.lblRiyu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblRiyu.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRiyu.Location = New System.Drawing.Point(4, 232)
        Me.lblRiyu.Name = "lblRiyu"
        Me.lblRiyu.Size = New System.Drawing.Size(177, 67)
        Me.lblRiyu.TabIndex = 17
        Me.lblRiyu.Text = "警告理由"
        Me.lblRiyu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRiyuD
        '
        Me.lblRiyuD.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRiyuD.Location = New System.Drawing.Point(188, 232)
        Me.lblRiyuD.Name = "lblRiyuD"
        Me.lblRiyuD.Size = New System.Drawing.Size(349, 64)
        Me.lblRiyuD.TabIndex = 16
        Me.lblRiyuD.Text = "総合判定が保留または不適合"
        Me.lblRiyuD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourse
        '
        Me.lblCourse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCourse.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCourse.Location = New System.Drawing.Point(4, 199)
        Me.lblCourse.Name = "lblCourse"
        Me.lblCourse.Size = New System.Drawing.Size(177, 32)
        Me.lblCourse.TabIndex = 15
        Me.lblCourse.Text = "審査コース"
        Me.lblCourse.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCourseD
        '
        Me.lblCourseD.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblCourseD.Location = New System.Drawing.Point(188, 199)
        Me.lblCourseD.Name = "lblCourseD"
        Me.lblCourseD.Size = New System.Drawing.Size(349, 32)
        Me.lblCourseD.TabIndex = 14
        Me.lblCourseD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUketukeDateD
        '
        Me.lblUketukeDateD.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUketukeDateD.Location = New System.Drawing.Point(188, 166)
        Me.lblUketukeDateD.Name = "lblUketukeDateD"
        Me.lblUketukeDateD.Size = New System.Drawing.Size(349, 32)
        Me.lblUketukeDateD.TabIndex = 11
        Me.lblUketukeDateD.Text = "9999/99/99 99:99"
        Me.lblUketukeDateD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUketukeDate
        '
        Me.lblUketukeDate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUketukeDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUketukeDate.Location = New System.Drawing.Point(4, 166)
        Me.lblUketukeDate.Name = "lblUketukeDate"
        Me.lblUketukeDate.Size = New System.Drawing.Size(177, 32)
        Me.lblUketukeDate.TabIndex = 10
        Me.lblUketukeDate.Text = "受付日時"
        Me.lblUketukeDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOfficeNameD
        '
        Me.lblOfficeNameD.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOfficeNameD.Location = New System.Drawing.Point(188, 133)
        Me.lblOfficeNameD.Name = "lblOfficeNameD"
        Me.lblOfficeNameD.Size = New System.Drawing.Size(349, 32)
        Me.lblOfficeNameD.TabIndex = 9
        Me.lblOfficeNameD.Text = "関東検査部"
        Me.lblOfficeNameD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOfficeName
        '
        Me.lblOfficeName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOfficeName.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOfficeName.Location = New System.Drawing.Point(4, 133)
        Me.lblOfficeName.Name = "lblOfficeName"
        Me.lblOfficeName.Size = New System.Drawing.Size(177, 32)
        Me.lblOfficeName.TabIndex = 8
        Me.lblOfficeName.Text = "事務所名"
        Me.lblOfficeName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTorokuNoD
        '
        Me.lblTorokuNoD.Font = New System.Drawing.Font("M+2VM+IPAG circle", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTorokuNoD.Location = New System.Drawing.Point(188, 100)
        Me.lblTorokuNoD.Name = "lblTorokuNoD"
        Me.lblTorokuNoD.Size = New System.Drawing.Size(349, 32)
        Me.lblTorokuNoD.TabIndex = 7
        Me.lblTorokuNoD.Text = "尾張小牧 999 あ 9999"
        Me.lblTorokuNoD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTorokuNo
        '
        Me.lblTorokuNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTorokuNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTorokuNo.Location = New System.Drawing.Point(4, 100)
        Me.lblTorokuNo.Name = "lblTorokuNo"
        Me.lblTorokuNo.Size = New System.Drawing.Size(177, 32)
        Me.lblTorokuNo.TabIndex = 6
        Me.lblTorokuNo.Text = "登録番号"
        Me.lblTorokuNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGendoukiD
        '
        Me.lblGendoukiD.Font = New System.Drawing.Font("M+2VM+IPAG circle", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGendoukiD.Location = New System.Drawing.Point(188, 67)
        Me.lblGendoukiD.Name = "lblGendoukiD"
        Me.lblGendoukiD.Size = New System.Drawing.Size(349, 32)
        Me.lblGendoukiD.TabIndex = 5
        Me.lblGendoukiD.Text = "123456789901234567890"
        Me.lblGendoukiD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGendouki
        '
        Me.lblGendouki.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGendouki.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGendouki.Location = New System.Drawing.Point(4, 67)
        Me.lblGendouki.Name = "lblGendouki"
        Me.lblGendouki.Size = New System.Drawing.Size(177, 32)
        Me.lblGendouki.TabIndex = 4
        Me.lblGendouki.Text = "原動機型式"
        Me.lblGendouki.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSelialD
        '
        Me.lblSelialD.Font = New System.Drawing.Font("M+2VM+IPAG circle", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelialD.Location = New System.Drawing.Point(188, 34)
        Me.lblSelialD.Name = "lblSelialD"
        Me.lblSelialD.Size = New System.Drawing.Size(349, 32)
        Me.lblSelialD.TabIndex = 3
        Me.lblSelialD.Text = "123456789901234567890www"
        Me.lblSelialD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSelial
        '
        Me.lblSelial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSelial.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSelial.Location = New System.Drawing.Point(4, 34)
        Me.lblSelial.Name = "lblSelial"
        Me.lblSelial.Size = New System.Drawing.Size(177, 32)
        Me.lblSelial.TabIndex = 2
        Me.lblSelial.Text = "シリアル番号"
        Me.lblSelial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSyadaiNo
        '
        Me.lblSyadaiNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSyadaiNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSyadaiNo.Location = New System.Drawing.Point(4, 1)
        Me.lblSyadaiNo.Name = "lblSyadaiNo"
        Me.lblSyadaiNo.Size = New System.Drawing.Size(177, 32)
        Me.lblSyadaiNo.TabIndex = 1
        Me.lblSyadaiNo.Text = "車台番号"
        Me.lblSyadaiNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSyadaiNoD
        '
        Me.lblSyadaiNoD.Font = New System.Drawing.Font("M+2VM+IPAG circle", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSyadaiNoD.Location = New System.Drawing.Point(188, 1)
        Me.lblSyadaiNoD.Name = "lblSyadaiNoD"
        Me.lblSyadaiNoD.Size = New System.Drawing.Size(349, 32)
        Me.lblSyadaiNoD.TabIndex = 0
        Me.lblSyadaiNoD.Text = "123456789901234567890www"
        Me.lblSyadaiNoD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGuide
        '
        Me.lblGuide.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGuide.Location = New System.Drawing.Point(12, 63)
        Me.lblGuide.Name = "lblGuide"
        Me.lblGuide.Size = New System.Drawing.Size(568, 45)
        Me.lblGuide.TabIndex = 240
        Me.lblGuide.Text = "受検車両は、不審車両・不適合車両です。"
        Me.lblGuide.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnShokai)
        Me.Panel1.Controls.Add(Me.btnNext)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 502)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(592, 60)
        Me.Panel1.TabIndex = 239
        '
        'btnShokai
        '
        Me.btnShokai.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnShokai.BackColor = System.Drawing.Color.Silver
        Me.btnShokai.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnShokai.Location = New System.Drawing.Point(10, 5)
        Me.btnShokai.Name = "btnShokai"
        Me.btnShokai.Size = New System.Drawing.Size(150, 50)
        Me.btnShokai.TabIndex = 17
        Me.btnShokai.Tag = "2"
        Me.btnShokai.Text = "照会"
        Me.btnShokai.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.LightCoral
        Me.btnNext.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNext.Location = New System.Drawing.Point(430, 5)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(150, 50)
        Me.btnNext.TabIndex = 7
        Me.btnNext.TabStop = False
        Me.btnNext.Tag = "2"
        Me.btnNext.Text = "確認"
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'LabelTitle
        '
        Me.LabelTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelTitle.Location = New System.Drawing.Point(0, 0)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.LabelTitle.Size = New System.Drawing.Size(592, 47)
        Me.LabelTitle.TabIndex = 238
        Me.LabelTitle.Text = "不審車両・不適合車両警告"
        Me.LabelTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHoanGuide
        '
        Me.lblHoanGuide.AutoSize = True
        Me.lblHoanGuide.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHoanGuide.Location = New System.Drawing.Point(38, 476)
        Me.lblHoanGuide.Name = "lblHoanGuide"
        Me.lblHoanGuide.Size = New System.Drawing.Size(516, 21)
        Me.lblHoanGuide.TabIndex = 244
        Me.lblHoanGuide.Text = "保安端末では、計測審査結果を照会できません。"
        '
        'rdoHoan
        '
        Me.rdoHoan.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoHoan.BackColor = System.Drawing.Color.DarkGray
        Me.rdoHoan.Cursor = System.Windows.Forms.Cursors.Default
        Me.rdoHoan.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.rdoHoan.FlatAppearance.BorderSize = 3
        Me.rdoHoan.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoHoan.Location = New System.Drawing.Point(306, 425)
        Me.rdoHoan.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rdoHoan.Name = "rdoHoan"
        Me.rdoHoan.Size = New System.Drawing.Size(126, 38)
        Me.rdoHoan.TabIndex = 242
        Me.rdoHoan.TabStop = True
        Me.rdoHoan.Text = "保安審査結果"
        Me.rdoHoan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoHoan.UseVisualStyleBackColor = False
        '
        'rdoKeisoku
        '
        Me.rdoKeisoku.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoKeisoku.BackColor = System.Drawing.Color.DarkGray
        Me.rdoKeisoku.Cursor = System.Windows.Forms.Cursors.Default
        Me.rdoKeisoku.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.rdoKeisoku.FlatAppearance.BorderSize = 3
        Me.rdoKeisoku.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoKeisoku.Location = New System.Drawing.Point(442, 425)
        Me.rdoKeisoku.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.rdoKeisoku.Name = "rdoKeisoku"
        Me.rdoKeisoku.Size = New System.Drawing.Size(126, 38)
        Me.rdoKeisoku.TabIndex = 243
        Me.rdoKeisoku.TabStop = True
        Me.rdoKeisoku.Text = "計測審査結果"
        Me.rdoKeisoku.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoKeisoku.UseVisualStyleBackColor = False
        '
        'FormC300
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(592, 562)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblHoanGuide)
        Me.Controls.Add(Me.rdoKeisoku)
        Me.Controls.Add(Me.rdoHoan)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lblGuide)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LabelTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormC300"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "C300：不審車両・不適合車両警告"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblUketukeDateD As System.Windows.Forms.Label
    Friend WithEvents lblUketukeDate As System.Windows.Forms.Label
    Friend WithEvents lblOfficeNameD As System.Windows.Forms.Label
    Friend WithEvents lblOfficeName As System.Windows.Forms.Label
    Friend WithEvents lblTorokuNoD As System.Windows.Forms.Label
    Friend WithEvents lblTorokuNo As System.Windows.Forms.Label
    Friend WithEvents lblGendoukiD As System.Windows.Forms.Label
    Friend WithEvents lblGendouki As System.Windows.Forms.Label
    Friend WithEvents lblSelialD As System.Windows.Forms.Label
    Friend WithEvents lblSelial As System.Windows.Forms.Label
    Friend WithEvents lblSyadaiNo As System.Windows.Forms.Label
    Friend WithEvents lblSyadaiNoD As System.Windows.Forms.Label
    Friend WithEvents btnShokai As navi_app.common.ShadowButton
    Friend WithEvents lblGuide As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNext As navi_app.common.ShadowButton
    Friend WithEvents LabelTitle As System.Windows.Forms.Label
    Friend WithEvents lblRiyu As System.Windows.Forms.Label
    Friend WithEvents lblRiyuD As System.Windows.Forms.Label
    Friend WithEvents lblCourse As System.Windows.Forms.Label
    Friend WithEvents lblCourseD As System.Windows.Forms.Label
    Friend WithEvents rdoHoan As navi_app.common.ShadowRadioButton
    Friend WithEvents rdoKeisoku As navi_app.common.ShadowRadioButton
    Friend WithEvents lblHoanGuide As System.Windows.Forms.Label
End Class
