Partial Class ER130
    Inherits BaseForm

    Friend WithEvents txtKMaxLoadingR As System.Windows.Forms.TextBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents txtCarAllWeightR As System.Windows.Forms.TextBox
    Friend WithEvents txtKCarAllWeightR As System.Windows.Forms.TextBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lblTireFukaRF As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents txtLoadIndexRF As System.Windows.Forms.TextBox
    Friend WithEvents txtSpeedMarkRF As System.Windows.Forms.TextBox
    Friend WithEvents txtTireSuishoRF As System.Windows.Forms.TextBox
    Friend WithEvents txtTireSuishoRR As System.Windows.Forms.TextBox
    Friend WithEvents txtSpeedMarkRR As System.Windows.Forms.TextBox
    Friend WithEvents txtLoadIndexFF As System.Windows.Forms.TextBox
    Friend WithEvents txtLoadIndexFR As System.Windows.Forms.TextBox
    Friend WithEvents txtSpeedMarkFF As System.Windows.Forms.TextBox
    Friend WithEvents txtSpeedMarkFR As System.Windows.Forms.TextBox
    Friend WithEvents txtTireSuishoFF As System.Windows.Forms.TextBox
    Friend WithEvents txtTireSuishoFR As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents lblTireFukaFF As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents lblTireFukaFR As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel14 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmbTireSizeFF As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel15 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmbTireSizeFR As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel16 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmbTireSizeRF As System.Windows.Forms.ComboBox
    Friend WithEvents TableLayoutPanel17 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmbTireSizeRR As System.Windows.Forms.ComboBox
    Friend WithEvents txtCarAllWeightRF As System.Windows.Forms.TextBox
    Friend WithEvents txtCarAllWeightRR As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtKyoyogendoR As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel18 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtKyoyogendoF As System.Windows.Forms.TextBox
    Friend WithEvents txtKyoyogendoRF As System.Windows.Forms.TextBox
End Class
