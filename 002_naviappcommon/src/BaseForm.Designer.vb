<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BaseForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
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
        Me.components = New System.ComponentModel.Container
        Me.gpanFooter = New System.Windows.Forms.Panel
        Me.plHeader = New System.Windows.Forms.Panel
        Me.lblOffice = New System.Windows.Forms.Label
        Me.lblDateTime_ = New System.Windows.Forms.Label
        Me.lblTraceArrow_2 = New System.Windows.Forms.Label
        Me.lblDateTime = New System.Windows.Forms.Label
        Me.lblTraceArrow_0 = New System.Windows.Forms.Label
        Me.lblTraceArrow_1 = New System.Windows.Forms.Label
        Me.timerBaseForm = New System.Windows.Forms.Timer(Me.components)
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rdBtnTrace_3 = New navi_app.common.ShadowRadioButton
        Me.rdBtnTrace_2 = New navi_app.common.ShadowRadioButton
        Me.rdBtnTrace_1 = New navi_app.common.ShadowRadioButton
        Me.rdBtnTrace_0 = New navi_app.common.ShadowRadioButton
        Me.plHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'gpanFooter
        '
        Me.gpanFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gpanFooter.BackColor = System.Drawing.SystemColors.Control
        Me.gpanFooter.Location = New System.Drawing.Point(0, 1246)
        Me.gpanFooter.Name = "gpanFooter"
        Me.gpanFooter.Size = New System.Drawing.Size(1618, 60)
        Me.gpanFooter.TabIndex = 100
        '
        'plHeader
        '
        Me.plHeader.BackColor = System.Drawing.Color.Blue
        Me.plHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plHeader.Controls.Add(Me.rdBtnTrace_3)
        Me.plHeader.Controls.Add(Me.rdBtnTrace_2)
        Me.plHeader.Controls.Add(Me.lblOffice)
        Me.plHeader.Controls.Add(Me.rdBtnTrace_1)
        Me.plHeader.Controls.Add(Me.lblDateTime_)
        Me.plHeader.Controls.Add(Me.rdBtnTrace_0)
        Me.plHeader.Controls.Add(Me.lblTraceArrow_2)
        Me.plHeader.Controls.Add(Me.lblDateTime)
        Me.plHeader.Controls.Add(Me.lblTraceArrow_0)
        Me.plHeader.Controls.Add(Me.lblTraceArrow_1)
        Me.plHeader.Location = New System.Drawing.Point(0, 0)
        Me.plHeader.Name = "plHeader"
        Me.plHeader.Size = New System.Drawing.Size(1280, 60)
        Me.plHeader.TabIndex = 200
        '
        'lblOffice
        '
        Me.lblOffice.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOffice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOffice.Location = New System.Drawing.Point(1010, 3)
        Me.lblOffice.Name = "lblOffice"
        Me.lblOffice.Size = New System.Drawing.Size(207, 27)
        Me.lblOffice.TabIndex = 14
        Me.lblOffice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateTime_
        '
        Me.lblDateTime_.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateTime_.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateTime_.Location = New System.Drawing.Point(1010, 29)
        Me.lblDateTime_.Name = "lblDateTime_"
        Me.lblDateTime_.Size = New System.Drawing.Size(59, 27)
        Me.lblDateTime_.TabIndex = 13
        Me.lblDateTime_.Text = "日時"
        Me.lblDateTime_.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDateTime_.Visible = False
        '
        'lblTraceArrow_2
        '
        Me.lblTraceArrow_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTraceArrow_2.Location = New System.Drawing.Point(500, 18)
        Me.lblTraceArrow_2.Name = "lblTraceArrow_2"
        Me.lblTraceArrow_2.Size = New System.Drawing.Size(22, 24)
        Me.lblTraceArrow_2.TabIndex = 8
        Me.lblTraceArrow_2.Text = ">"
        Me.lblTraceArrow_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDateTime
        '
        Me.lblDateTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDateTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDateTime.Location = New System.Drawing.Point(1010, 29)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.Size(183, 27)
        Me.lblDateTime.TabIndex = 10
        Me.lblDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTraceArrow_0
        '
        Me.lblTraceArrow_0.AutoSize = True
        Me.lblTraceArrow_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTraceArrow_0.Location = New System.Drawing.Point(162, 21)
        Me.lblTraceArrow_0.Name = "lblTraceArrow_0"
        Me.lblTraceArrow_0.Size = New System.Drawing.Size(22, 21)
        Me.lblTraceArrow_0.TabIndex = 5
        Me.lblTraceArrow_0.Text = ">"
        Me.lblTraceArrow_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTraceArrow_1
        '
        Me.lblTraceArrow_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTraceArrow_1.Location = New System.Drawing.Point(330, 18)
        Me.lblTraceArrow_1.Name = "lblTraceArrow_1"
        Me.lblTraceArrow_1.Size = New System.Drawing.Size(22, 24)
        Me.lblTraceArrow_1.TabIndex = 6
        Me.lblTraceArrow_1.Text = ">"
        Me.lblTraceArrow_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timerBaseForm
        '
        Me.timerBaseForm.Enabled = True
        Me.timerBaseForm.Interval = 1000
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(0, 63)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(1280, 38)
        Me.lblTitle.TabIndex = 14
        Me.lblTitle.Text = "画面タイトル"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Blue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 932)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1274, 60)
        Me.Panel1.TabIndex = 201
        '
        'rdBtnTrace_3
        '
        Me.rdBtnTrace_3.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdBtnTrace_3.BackColor = System.Drawing.Color.Silver
        Me.rdBtnTrace_3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdBtnTrace_3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.rdBtnTrace_3.Location = New System.Drawing.Point(517, 4)
        Me.rdBtnTrace_3.Name = "rdBtnTrace_3"
        Me.rdBtnTrace_3.Size = New System.Drawing.Size(150, 50)
        Me.rdBtnTrace_3.TabIndex = 205
        Me.rdBtnTrace_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdBtnTrace_3.UseVisualStyleBackColor = True
        '
        'rdBtnTrace_2
        '
        Me.rdBtnTrace_2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdBtnTrace_2.BackColor = System.Drawing.Color.Silver
        Me.rdBtnTrace_2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdBtnTrace_2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.rdBtnTrace_2.Location = New System.Drawing.Point(348, 4)
        Me.rdBtnTrace_2.Name = "rdBtnTrace_2"
        Me.rdBtnTrace_2.Size = New System.Drawing.Size(150, 50)
        Me.rdBtnTrace_2.TabIndex = 204
        Me.rdBtnTrace_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdBtnTrace_2.UseVisualStyleBackColor = True
        '
        'rdBtnTrace_1
        '
        Me.rdBtnTrace_1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdBtnTrace_1.BackColor = System.Drawing.Color.Silver
        Me.rdBtnTrace_1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdBtnTrace_1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.rdBtnTrace_1.Location = New System.Drawing.Point(181, 4)
        Me.rdBtnTrace_1.Name = "rdBtnTrace_1"
        Me.rdBtnTrace_1.Size = New System.Drawing.Size(150, 50)
        Me.rdBtnTrace_1.TabIndex = 203
        Me.rdBtnTrace_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdBtnTrace_1.UseVisualStyleBackColor = True
        '
        'rdBtnTrace_0
        '
        Me.rdBtnTrace_0.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdBtnTrace_0.BackColor = System.Drawing.Color.Silver
        Me.rdBtnTrace_0.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdBtnTrace_0.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold)
        Me.rdBtnTrace_0.Location = New System.Drawing.Point(10, 4)
        Me.rdBtnTrace_0.Name = "rdBtnTrace_0"
        Me.rdBtnTrace_0.Size = New System.Drawing.Size(150, 50)
        Me.rdBtnTrace_0.TabIndex = 202
        Me.rdBtnTrace_0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdBtnTrace_0.UseVisualStyleBackColor = True
        '
        'BaseForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1274, 992)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.plHeader)
        Me.Controls.Add(Me.gpanFooter)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BaseForm"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "    "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.plHeader.ResumeLayout(False)
        Me.plHeader.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Protected WithEvents lblTraceArrow_2 As System.Windows.Forms.Label
    Protected WithEvents lblTraceArrow_1 As System.Windows.Forms.Label
    Protected WithEvents lblTraceArrow_0 As System.Windows.Forms.Label
    Protected WithEvents timerBaseForm As System.Windows.Forms.Timer
    Protected WithEvents lblDateTime As System.Windows.Forms.Label
    Protected WithEvents lblDateTime_ As System.Windows.Forms.Label
    Protected WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents gpanFooter As System.Windows.Forms.Panel
    Public WithEvents plHeader As System.Windows.Forms.Panel
    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Protected WithEvents lblOffice As System.Windows.Forms.Label
    Protected WithEvents rdBtnTrace_0 As navi_app.common.ShadowRadioButton
    Protected WithEvents rdBtnTrace_1 As navi_app.common.ShadowRadioButton
    Protected WithEvents rdBtnTrace_3 As navi_app.common.ShadowRadioButton
    Protected WithEvents rdBtnTrace_2 As navi_app.common.ShadowRadioButton
End Class
