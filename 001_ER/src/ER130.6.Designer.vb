Partial Class ER130
    Inherits BaseForm

    Friend WithEvents txtWheelbase_R1_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRiyaOverHang_Nidai As System.Windows.Forms.TextBox
    Friend WithEvents txtWheelbase As System.Windows.Forms.TextBox
    Friend WithEvents txtRiyaOverHang As System.Windows.Forms.TextBox
    Friend WithEvents txtWheelbase_F1_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCalOffset As System.Windows.Forms.TextBox
    Friend WithEvents txtOffset As System.Windows.Forms.TextBox
    Friend WithEvents txtNidaiL As System.Windows.Forms.TextBox
    Friend WithEvents txtZencho As System.Windows.Forms.TextBox
    Friend WithEvents cmbYukokigen As System.Windows.Forms.ComboBox
    Friend WithEvents rdoShubetsu3 As navi_app.common.ShadowRadioButton
    Friend WithEvents rdoShubetsu2 As navi_app.common.ShadowRadioButton
    Friend WithEvents rdoShubetsu1 As navi_app.common.ShadowRadioButton
    Friend WithEvents txtShamei As System.Windows.Forms.TextBox
    Friend WithEvents lblShubetsu As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents txtShataiKeijo As System.Windows.Forms.TextBox
    Friend WithEvents pnlWheelbase As System.Windows.Forms.Panel
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents logoBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtNenryoTank4 As System.Windows.Forms.TextBox
    Friend WithEvents txtNenryoTank3 As System.Windows.Forms.TextBox
    Friend WithEvents txtNenryoTank2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNenryoTank1 As System.Windows.Forms.TextBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents txtNenryoTanksu As System.Windows.Forms.TextBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtCarWeightRR As System.Windows.Forms.TextBox
    Friend WithEvents txtCarWeightRF As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtF2HoseiF As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
End Class
