Partial Class ER150
    Inherits BaseForm

    Friend WithEvents btnBack As navi_app.common.ShadowButton
    Friend WithEvents pnlPage1 As System.Windows.Forms.Panel
    Friend WithEvents btnRegistration As navi_app.common.ShadowButton
    Friend WithEvents btnOutput As navi_app.common.ShadowButton
    Friend WithEvents btnPrevious As navi_app.common.ShadowButton
    Friend WithEvents btnNext As navi_app.common.ShadowButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbShokken1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKatashiki1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtKanriNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdoKeninShu2 As navi_app.common.ShadowRadioButton
    Friend WithEvents rdoKeninShu1 As navi_app.common.ShadowRadioButton
    Friend WithEvents lblShokken7 As System.Windows.Forms.Label
    Friend WithEvents cmbNR7 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSerial7 As System.Windows.Forms.TextBox
    Friend WithEvents txtShamei7 As System.Windows.Forms.TextBox
    Friend WithEvents txtShameiCd7 As System.Windows.Forms.TextBox
    Friend WithEvents cmbShokken7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKatashiki7 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShokken6 As System.Windows.Forms.Label
    Friend WithEvents cmbNR6 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSerial6 As System.Windows.Forms.TextBox
    Friend WithEvents txtShamei6 As System.Windows.Forms.TextBox
    Friend WithEvents txtShameiCd6 As System.Windows.Forms.TextBox
    Friend WithEvents cmbShokken6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKatashiki6 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShokken5 As System.Windows.Forms.Label
    Friend WithEvents cmbNR5 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSerial5 As System.Windows.Forms.TextBox
    Friend WithEvents txtShamei5 As System.Windows.Forms.TextBox
    Friend WithEvents txtShameiCd5 As System.Windows.Forms.TextBox
    Friend WithEvents cmbShokken5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKatashiki5 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShokken4 As System.Windows.Forms.Label
    Friend WithEvents cmbNR4 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSerial4 As System.Windows.Forms.TextBox
    Friend WithEvents txtShamei4 As System.Windows.Forms.TextBox
    Friend WithEvents txtShameiCd4 As System.Windows.Forms.TextBox
    Friend WithEvents cmbShokken4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKatashiki4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShokken3 As System.Windows.Forms.Label
    Friend WithEvents cmbNR3 As System.Windows.Forms.ComboBox

End Class
