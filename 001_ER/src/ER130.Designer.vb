Partial Class ER130
    Inherits BaseForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnBack = New navi_app.common.ShadowButton()
        Me.pnlPage1Top = New System.Windows.Forms.Panel()
        Me.rdoShubetsu3 = New navi_app.common.ShadowRadioButton()
        Me.rdoShubetsu2 = New navi_app.common.ShadowRadioButton()
        Me.rdoShubetsu1 = New navi_app.common.ShadowRadioButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbKojikusu = New System.Windows.Forms.ComboBox()
        Me.cmbZenjikusu = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtKanriNo = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmbShubetsu = New System.Windows.Forms.ComboBox()
        Me.btnRegistration = New navi_app.common.ShadowButton()
        Me.btnOutput = New navi_app.common.ShadowButton()
        Me.btnPrevious = New navi_app.common.ShadowButton()
        Me.btnNext = New navi_app.common.ShadowButton()
        Me.txtKatashiki = New System.Windows.Forms.TextBox()
        Me.txtShadaiNo = New System.Windows.Forms.TextBox()
        Me.pnlPage1Bottom = New System.Windows.Forms.Panel()
        Me.cmbGendokiKatashikiCd = New System.Windows.Forms.ComboBox()
        Me.txtGendokiKatashiki = New System.Windows.Forms.TextBox()
        Me.btnDakokuGenkata = New navi_app.common.ShadowButton()
        Me.lblGendokiKatashikiCd = New System.Windows.Forms.Label()
        Me.lblShadaiNoCd = New System.Windows.Forms.Label()
        Me.cmbNenryoShurui = New System.Windows.Forms.ComboBox()
        Me.cmbKatashikiCd = New System.Windows.Forms.ComboBox()
        Me.cmbShadaiNoCd = New System.Windows.Forms.ComboBox()
        Me.cmbTani = New System.Windows.Forms.ComboBox()
        Me.cmbYoto = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtShataiKeijo = New System.Windows.Forms.TextBox()
        Me.txtShamei = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtSohaikiryo = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtShataiKeijoCd = New System.Windows.Forms.TextBox()
        Me.txtShameiCd = New System.Windows.Forms.TextBox()
        Me.lblPage = New System.Windows.Forms.Label()
        Me.pnlPage2 = New System.Windows.Forms.Panel()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtNenryoTank4 = New System.Windows.Forms.TextBox()
        Me.txtNenryoTank3 = New System.Windows.Forms.TextBox()
        Me.txtNenryoTank2 = New System.Windows.Forms.TextBox()
        Me.txtNenryoTank1 = New System.Windows.Forms.TextBox()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.txtNenryoTanksu = New System.Windows.Forms.TextBox()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.pnlWheelbase = New System.Windows.Forms.Panel()
        Me.lblWheelbaseCal = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtWheelbase_R2_3 = New System.Windows.Forms.TextBox()
        Me.txtWheelbase_R1_2 = New System.Windows.Forms.TextBox()
        Me.txtWheelbase = New System.Windows.Forms.TextBox()
        Me.txtWheelbase_F1_2 = New System.Windows.Forms.TextBox()
        Me.lblLimit = New System.Windows.Forms.Label()
        Me.cmbShoonki = New System.Windows.Forms.ComboBox()
        Me.cmbOverHangJudg = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtKnidaiH = New System.Windows.Forms.TextBox()
        Me.txtKnidaiW = New System.Windows.Forms.TextBox()
        Me.txtKCalOffset = New System.Windows.Forms.TextBox()
        Me.txtKoffset = New System.Windows.Forms.TextBox()
        Me.txtKnidaiL = New System.Windows.Forms.TextBox()
        Me.txtTrailerZencho = New System.Windows.Forms.TextBox()
        Me.txtZenko = New System.Windows.Forms.TextBox()
        Me.txtZempuku = New System.Windows.Forms.TextBox()
        Me.txtCalWheelbase = New System.Windows.Forms.TextBox()
        Me.txtNidaiH = New System.Windows.Forms.TextBox()
        Me.txtNidaiW = New System.Windows.Forms.TextBox()
        Me.txtRiyaOverHang_Nidai = New System.Windows.Forms.TextBox()
        Me.txtRiyaOverHang = New System.Windows.Forms.TextBox()
        Me.txtCalOffset = New System.Windows.Forms.TextBox()
        Me.txtOffset = New System.Windows.Forms.TextBox()
        Me.txtNidaiL = New System.Windows.Forms.TextBox()
        Me.txtZencho = New System.Windows.Forms.TextBox()
        Me.pnlPage3 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtCarWeightRR = New System.Windows.Forms.TextBox()
        Me.txtCarWeightRF = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtF2HoseiF = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.txtCapacityChild = New System.Windows.Forms.TextBox()
        Me.txtCapacity = New System.Windows.Forms.TextBox()
        Me.txtKCapacity = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.txtCapacityF = New System.Windows.Forms.TextBox()
        Me.txtKCapacityF = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtCarWeightTotal = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.lblF2HoseiTotal = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.txtCapacityTotal = New System.Windows.Forms.TextBox()
        Me.txtKCapacityTotal = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel22 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel23 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtCarWeightR = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lblF2HoseiR = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.txtCapacityR = New System.Windows.Forms.TextBox()
        Me.txtKCapacityR = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel24 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtCarWeightF = New System.Windows.Forms.TextBox()
        Me.txtCarWeightFF = New System.Windows.Forms.TextBox()
        Me.txtCarWeightFR = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtKyoyogendoTotal = New System.Windows.Forms.TextBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.lblTireFukaRR = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.txtLoadIndexRR = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.txtMaxLoadingF = New System.Windows.Forms.TextBox()
        Me.txtKMaxLoadingF = New System.Windows.Forms.TextBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.txtCarAllWeightF = New System.Windows.Forms.TextBox()
        Me.txtKCarAllWeightF = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.txtMaxLoadingTotal = New System.Windows.Forms.TextBox()
        Me.txtKMaxLoadingTotal = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtCarAllWeightTotal = New System.Windows.Forms.TextBox()
        Me.txtKCarAllWeightTotal = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.lblFKajuwariai = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.cmbFKajuwariaikijun = New System.Windows.Forms.ComboBox()
        Me.cmbMaxAnteikeishakakuKijun = New System.Windows.Forms.ComboBox()
        Me.cmbCarColor = New System.Windows.Forms.ComboBox()
        Me.txtMaxAnteikeishakakuRight = New System.Windows.Forms.TextBox()
        Me.txtMaxAnteikeishakakuLeft = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.txtMaxLoadingR = New System.Windows.Forms.TextBox()
        Me.txtKMaxLoadingR = New System.Windows.Forms.TextBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.txtCarAllWeightR = New System.Windows.Forms.TextBox()
        Me.txtKCarAllWeightR = New System.Windows.Forms.TextBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lblTireFukaRF = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.txtLoadIndexRF = New System.Windows.Forms.TextBox()
        Me.txtSpeedMarkRF = New System.Windows.Forms.TextBox()
        Me.txtTireSuishoRF = New System.Windows.Forms.TextBox()
        Me.txtTireSuishoRR = New System.Windows.Forms.TextBox()
        Me.txtSpeedMarkRR = New System.Windows.Forms.TextBox()
        Me.txtLoadIndexFF = New System.Windows.Forms.TextBox()
        Me.txtLoadIndexFR = New System.Windows.Forms.TextBox()
        Me.txtSpeedMarkFF = New System.Windows.Forms.TextBox()
        Me.txtSpeedMarkFR = New System.Windows.Forms.TextBox()
        Me.txtTireSuishoFF = New System.Windows.Forms.TextBox()
        Me.txtTireSuishoFR = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.lblTireFukaFF = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.lblTireFukaFR = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel14 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmbTireSizeFF = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmbTireSizeFR = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmbTireSizeRF = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel17 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmbTireSizeRR = New System.Windows.Forms.ComboBox()
        Me.txtCarAllWeightRF = New System.Windows.Forms.TextBox()
        Me.txtCarAllWeightRR = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtKyoyogendoR = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel18 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtKyoyogendoF = New System.Windows.Forms.TextBox()
        Me.txtKyoyogendoRF = New System.Windows.Forms.TextBox()
        Me.txtKyoyogendoRR = New System.Windows.Forms.TextBox()
        Me.txtKyoyogendoFF = New System.Windows.Forms.TextBox()
        Me.txtKyoyogendoFR = New System.Windows.Forms.TextBox()
        Me.txtCarAllWeightFF = New System.Windows.Forms.TextBox()
        Me.txtCarAllWeightFR = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.cmbYukokigen = New System.Windows.Forms.ComboBox()
        Me.btnCsv = New navi_app.common.ShadowButton()
        Me.lblShubetsu = New System.Windows.Forms.Label()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.logoBox = New System.Windows.Forms.PictureBox()
        Me.pnlPage4 = New System.Windows.Forms.Panel()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.txtJiyuNyuryoku = New System.Windows.Forms.TextBox()
        Me.pnlPage1Top.SuspendLayout()
        Me.pnlPage1Bottom.SuspendLayout()
        Me.pnlPage2.SuspendLayout()
        Me.pnlWheelbase.SuspendLayout()
        Me.pnlPage3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.TableLayoutPanel22.SuspendLayout()
        Me.TableLayoutPanel23.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel24.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TableLayoutPanel14.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.TableLayoutPanel16.SuspendLayout()
        Me.TableLayoutPanel17.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.TableLayoutPanel18.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        CType(Me.logoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Silver
        Me.btnBack.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnBack.ForeColor = System.Drawing.Color.Black
        Me.btnBack.Location = New System.Drawing.Point(22, 644)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(150, 50)
        Me.btnBack.TabIndex = 300
        Me.btnBack.Text = "戻る"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'pnlPage1Top
        '
        Me.pnlPage1Top.BackColor = System.Drawing.Color.White
        Me.pnlPage1Top.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPage1Top.Controls.Add(Me.rdoShubetsu3)
        Me.pnlPage1Top.Controls.Add(Me.rdoShubetsu2)
        Me.pnlPage1Top.Controls.Add(Me.rdoShubetsu1)
        Me.pnlPage1Top.Controls.Add(Me.Label29)
        Me.pnlPage1Top.Controls.Add(Me.cmbKojikusu)
        Me.pnlPage1Top.Controls.Add(Me.cmbZenjikusu)
        Me.pnlPage1Top.Controls.Add(Me.Label30)
        Me.pnlPage1Top.Controls.Add(Me.txtKanriNo)
        Me.pnlPage1Top.Controls.Add(Me.txtAddress)
        Me.pnlPage1Top.Controls.Add(Me.txtTel)
        Me.pnlPage1Top.Controls.Add(Me.txtName)
        Me.pnlPage1Top.Controls.Add(Me.Label7)
        Me.pnlPage1Top.Controls.Add(Me.Label2)
        Me.pnlPage1Top.Controls.Add(Me.Label1)
        Me.pnlPage1Top.Controls.Add(Me.Label6)
        Me.pnlPage1Top.Location = New System.Drawing.Point(22, 53)
        Me.pnlPage1Top.Name = "pnlPage1Top"
        Me.pnlPage1Top.Size = New System.Drawing.Size(971, 248)
        Me.pnlPage1Top.TabIndex = 1
        '
        'rdoShubetsu3
        '
        Me.rdoShubetsu3.BackColor = System.Drawing.Color.Silver
        Me.rdoShubetsu3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoShubetsu3.Location = New System.Drawing.Point(333, 21)
        Me.rdoShubetsu3.Name = "rdoShubetsu3"
        Me.rdoShubetsu3.Size = New System.Drawing.Size(150, 50)
        Me.rdoShubetsu3.TabIndex = 4
        Me.rdoShubetsu3.Tag = "5"
        Me.rdoShubetsu3.Text = "セミトレーラ"
        Me.rdoShubetsu3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoShubetsu3.UseVisualStyleBackColor = False
        '
        'rdoShubetsu2
        '
        Me.rdoShubetsu2.BackColor = System.Drawing.Color.Silver
        Me.rdoShubetsu2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoShubetsu2.Location = New System.Drawing.Point(177, 21)
        Me.rdoShubetsu2.Name = "rdoShubetsu2"
        Me.rdoShubetsu2.Size = New System.Drawing.Size(150, 50)
        Me.rdoShubetsu2.TabIndex = 3
        Me.rdoShubetsu2.Tag = "5"
        Me.rdoShubetsu2.Text = "括弧書き有り"
        Me.rdoShubetsu2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoShubetsu2.UseVisualStyleBackColor = False
        '
        'rdoShubetsu1
        '
        Me.rdoShubetsu1.BackColor = System.Drawing.Color.Silver
        Me.rdoShubetsu1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rdoShubetsu1.Location = New System.Drawing.Point(21, 21)
        Me.rdoShubetsu1.Name = "rdoShubetsu1"
        Me.rdoShubetsu1.Size = New System.Drawing.Size(150, 50)
        Me.rdoShubetsu1.TabIndex = 2
        Me.rdoShubetsu1.Tag = "5"
        Me.rdoShubetsu1.Text = "括弧書き無し"
        Me.rdoShubetsu1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rdoShubetsu1.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label29.Location = New System.Drawing.Point(507, 28)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(56, 16)
        Me.Label29.TabIndex = 73
        Me.Label29.Text = "前軸数"
        '
        'cmbKojikusu
        '
        Me.cmbKojikusu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKojikusu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKojikusu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKojikusu.FormattingEnabled = True
        Me.cmbKojikusu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKojikusu.Location = New System.Drawing.Point(599, 47)
        Me.cmbKojikusu.MaxLength = 1
        Me.cmbKojikusu.Name = "cmbKojikusu"
        Me.cmbKojikusu.Size = New System.Drawing.Size(77, 24)
        Me.cmbKojikusu.TabIndex = 6
        Me.cmbKojikusu.Tag = "7"
        '
        'cmbZenjikusu
        '
        Me.cmbZenjikusu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbZenjikusu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZenjikusu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbZenjikusu.FormattingEnabled = True
        Me.cmbZenjikusu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbZenjikusu.Location = New System.Drawing.Point(508, 47)
        Me.cmbZenjikusu.MaxLength = 1
        Me.cmbZenjikusu.Name = "cmbZenjikusu"
        Me.cmbZenjikusu.Size = New System.Drawing.Size(75, 24)
        Me.cmbZenjikusu.TabIndex = 5
        Me.cmbZenjikusu.Tag = "6"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label30.Location = New System.Drawing.Point(596, 28)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(56, 16)
        Me.Label30.TabIndex = 72
        Me.Label30.Text = "後軸数"
        '
        'txtKanriNo
        '
        Me.txtKanriNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKanriNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKanriNo.Location = New System.Drawing.Point(803, 49)
        Me.txtKanriNo.MaxLength = 12
        Me.txtKanriNo.Name = "txtKanriNo"
        Me.txtKanriNo.Size = New System.Drawing.Size(132, 23)
        Me.txtKanriNo.TabIndex = 7
        Me.txtKanriNo.Tag = "8"
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtAddress.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAddress.Location = New System.Drawing.Point(392, 119)
        Me.txtAddress.MaxLength = addressByteValue
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(540, 23)
        Me.txtAddress.TabIndex = 9
        Me.txtAddress.Tag = "10"
        '
        'txtTel
        '
        Me.txtTel.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtTel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel.Location = New System.Drawing.Point(21, 174)
        Me.txtTel.MaxLength = 14
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(306, 23)
        Me.txtTel.TabIndex = 10
        Me.txtTel.Tag = "11"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtName.Location = New System.Drawing.Point(21, 119)
        Me.txtName.MaxLength = 40
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(365, 23)
        Me.txtName.TabIndex = 8
        Me.txtName.Tag = "9"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label7.Location = New System.Drawing.Point(18, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "電話番号"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label2.Location = New System.Drawing.Point(390, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "所在地"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label1.Location = New System.Drawing.Point(800, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "管理番号"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label6.Location = New System.Drawing.Point(18, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "諸元確認者の氏名又は名称"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label34.Location = New System.Drawing.Point(18, 155)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 16)
        Me.Label34.TabIndex = 78
        Me.Label34.Text = "種別"
        '
        'cmbShubetsu
        '
        Me.cmbShubetsu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShubetsu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShubetsu.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShubetsu.FormattingEnabled = True
        Me.cmbShubetsu.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShubetsu.Location = New System.Drawing.Point(21, 174)
        Me.cmbShubetsu.MaxLength = 4
        Me.cmbShubetsu.Name = "cmbShubetsu"
        Me.cmbShubetsu.Size = New System.Drawing.Size(98, 24)
        Me.cmbShubetsu.TabIndex = 27
        Me.cmbShubetsu.Tag = "19"
        '
        'btnRegistration
        '
        Me.btnRegistration.BackColor = System.Drawing.Color.LightCoral
        Me.btnRegistration.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnRegistration.ForeColor = System.Drawing.Color.Black
        Me.btnRegistration.Location = New System.Drawing.Point(843, 644)
        Me.btnRegistration.Name = "btnRegistration"
        Me.btnRegistration.Size = New System.Drawing.Size(150, 50)
        Me.btnRegistration.TabIndex = 305
        Me.btnRegistration.Text = "登録"
        Me.btnRegistration.UseVisualStyleBackColor = True
        '
        'btnOutput
        '
        Me.btnOutput.BackColor = System.Drawing.Color.Silver
        Me.btnOutput.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnOutput.ForeColor = System.Drawing.Color.Black
        Me.btnOutput.Location = New System.Drawing.Point(687, 644)
        Me.btnOutput.Name = "btnOutput"
        Me.btnOutput.Size = New System.Drawing.Size(150, 50)
        Me.btnOutput.TabIndex = 304
        Me.btnOutput.Text = "届出書出力"
        Me.btnOutput.UseVisualStyleBackColor = True
        '
        'btnPrevious
        '
        Me.btnPrevious.BackColor = System.Drawing.Color.Silver
        Me.btnPrevious.Enabled = False
        Me.btnPrevious.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnPrevious.ForeColor = System.Drawing.Color.Black
        Me.btnPrevious.Location = New System.Drawing.Point(178, 644)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(150, 50)
        Me.btnPrevious.TabIndex = 301
        Me.btnPrevious.Text = "前へ"
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Silver
        Me.btnNext.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Location = New System.Drawing.Point(334, 644)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(150, 50)
        Me.btnNext.TabIndex = 302
        Me.btnNext.Text = "次へ"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'txtKatashiki
        '
        Me.txtKatashiki.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKatashiki.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKatashiki.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtKatashiki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKatashiki.Location = New System.Drawing.Point(21, 109)
        Me.txtKatashiki.MaxLength = 16
        Me.txtKatashiki.Name = "txtKatashiki"
        Me.txtKatashiki.Size = New System.Drawing.Size(170, 23)
        Me.txtKatashiki.TabIndex = 26
        Me.txtKatashiki.Tag = "18"
        '
        'txtShadaiNo
        '
        Me.txtShadaiNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShadaiNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShadaiNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShadaiNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShadaiNo.Location = New System.Drawing.Point(522, 45)
        Me.txtShadaiNo.MaxLength = 23
        Me.txtShadaiNo.Name = "txtShadaiNo"
        Me.txtShadaiNo.Size = New System.Drawing.Size(197, 23)
        Me.txtShadaiNo.TabIndex = 24
        Me.txtShadaiNo.Tag = "15"
        '
        'pnlPage1Bottom
        '
        Me.pnlPage1Bottom.BackColor = System.Drawing.Color.White
        Me.pnlPage1Bottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPage1Bottom.Controls.Add(Me.cmbGendokiKatashikiCd)
        Me.pnlPage1Bottom.Controls.Add(Me.txtGendokiKatashiki)
        Me.pnlPage1Bottom.Controls.Add(Me.btnDakokuGenkata)
        Me.pnlPage1Bottom.Controls.Add(Me.Label34)
        Me.pnlPage1Bottom.Controls.Add(Me.lblGendokiKatashikiCd)
        Me.pnlPage1Bottom.Controls.Add(Me.cmbShubetsu)
        Me.pnlPage1Bottom.Controls.Add(Me.lblShadaiNoCd)
        Me.pnlPage1Bottom.Controls.Add(Me.cmbNenryoShurui)
        Me.pnlPage1Bottom.Controls.Add(Me.cmbKatashikiCd)
        Me.pnlPage1Bottom.Controls.Add(Me.cmbShadaiNoCd)
        Me.pnlPage1Bottom.Controls.Add(Me.cmbTani)
        Me.pnlPage1Bottom.Controls.Add(Me.cmbYoto)
        Me.pnlPage1Bottom.Controls.Add(Me.Label21)
        Me.pnlPage1Bottom.Controls.Add(Me.Label27)
        Me.pnlPage1Bottom.Controls.Add(Me.Label22)
        Me.pnlPage1Bottom.Controls.Add(Me.Label8)
        Me.pnlPage1Bottom.Controls.Add(Me.Label23)
        Me.pnlPage1Bottom.Controls.Add(Me.Label15)
        Me.pnlPage1Bottom.Controls.Add(Me.txtShataiKeijo)
        Me.pnlPage1Bottom.Controls.Add(Me.txtShamei)
        Me.pnlPage1Bottom.Controls.Add(Me.txtShadaiNo)
        Me.pnlPage1Bottom.Controls.Add(Me.Label25)
        Me.pnlPage1Bottom.Controls.Add(Me.Label17)
        Me.pnlPage1Bottom.Controls.Add(Me.txtSohaikiryo)
        Me.pnlPage1Bottom.Controls.Add(Me.Label16)
        Me.pnlPage1Bottom.Controls.Add(Me.txtShataiKeijoCd)
        Me.pnlPage1Bottom.Controls.Add(Me.txtShameiCd)
        Me.pnlPage1Bottom.Controls.Add(Me.txtKatashiki)
        Me.pnlPage1Bottom.Location = New System.Drawing.Point(22, 314)
        Me.pnlPage1Bottom.Name = "pnlPage1Bottom"
        Me.pnlPage1Bottom.Size = New System.Drawing.Size(971, 324)
        Me.pnlPage1Bottom.TabIndex = 20
        '
        'cmbGendokiKatashikiCd
        '
        Me.cmbGendokiKatashikiCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbGendokiKatashikiCd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGendokiKatashikiCd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbGendokiKatashikiCd.FormattingEnabled = True
        Me.cmbGendokiKatashikiCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbGendokiKatashikiCd.Location = New System.Drawing.Point(21, 240)
        Me.cmbGendokiKatashikiCd.MaxLength = 1
        Me.cmbGendokiKatashikiCd.Name = "cmbGendokiKatashikiCd"
        Me.cmbGendokiKatashikiCd.Size = New System.Drawing.Size(60, 24)
        Me.cmbGendokiKatashikiCd.TabIndex = 31
        Me.cmbGendokiKatashikiCd.Tag = "23"
        Me.cmbGendokiKatashikiCd.Visible = False
        '
        'txtGendokiKatashiki
        '
        Me.txtGendokiKatashiki.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtGendokiKatashiki.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGendokiKatashiki.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtGendokiKatashiki.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtGendokiKatashiki.Location = New System.Drawing.Point(21, 241)
        Me.txtGendokiKatashiki.MaxLength = 24
        Me.txtGendokiKatashiki.Name = "txtGendokiKatashiki"
        Me.txtGendokiKatashiki.Size = New System.Drawing.Size(311, 23)
        Me.txtGendokiKatashiki.TabIndex = 32
        Me.txtGendokiKatashiki.Tag = "24"
        '
        'btnDakokuGenkata
        '
        Me.btnDakokuGenkata.BackColor = System.Drawing.Color.Silver
        Me.btnDakokuGenkata.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDakokuGenkata.ForeColor = System.Drawing.Color.Black
        Me.btnDakokuGenkata.Location = New System.Drawing.Point(335, 236)
        Me.btnDakokuGenkata.Name = "btnDakokuGenkata"
        Me.btnDakokuGenkata.Size = New System.Drawing.Size(75, 31)
        Me.btnDakokuGenkata.TabIndex = 33
        Me.btnDakokuGenkata.Text = "職権打刻"
        Me.btnDakokuGenkata.UseVisualStyleBackColor = True
        '
        'lblGendokiKatashikiCd
        '
        Me.lblGendokiKatashikiCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblGendokiKatashikiCd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGendokiKatashikiCd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGendokiKatashikiCd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGendokiKatashikiCd.Location = New System.Drawing.Point(290, 241)
        Me.lblGendokiKatashikiCd.Margin = New System.Windows.Forms.Padding(3)
        Me.lblGendokiKatashikiCd.Name = "lblGendokiKatashikiCd"
        Me.lblGendokiKatashikiCd.Size = New System.Drawing.Size(60, 23)
        Me.lblGendokiKatashikiCd.TabIndex = 29
        Me.lblGendokiKatashikiCd.Tag = "25"
        Me.lblGendokiKatashikiCd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGendokiKatashikiCd.Visible = False
        '
        'lblShadaiNoCd
        '
        Me.lblShadaiNoCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblShadaiNoCd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShadaiNoCd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShadaiNoCd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblShadaiNoCd.Location = New System.Drawing.Point(724, 45)
        Me.lblShadaiNoCd.Margin = New System.Windows.Forms.Padding(3)
        Me.lblShadaiNoCd.Name = "lblShadaiNoCd"
        Me.lblShadaiNoCd.Size = New System.Drawing.Size(60, 23)
        Me.lblShadaiNoCd.TabIndex = 500
        Me.lblShadaiNoCd.Tag = "16"
        Me.lblShadaiNoCd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNenryoShurui
        '
        Me.cmbNenryoShurui.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbNenryoShurui.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbNenryoShurui.FormattingEnabled = True
        Me.cmbNenryoShurui.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbNenryoShurui.Location = New System.Drawing.Point(704, 241)
        Me.cmbNenryoShurui.MaxLength = nenryoShuruiByteValue
        Me.cmbNenryoShurui.Name = "cmbNenryoShurui"
        Me.cmbNenryoShurui.Size = New System.Drawing.Size(240, 24)
        Me.cmbNenryoShurui.TabIndex = 37
        Me.cmbNenryoShurui.Tag = "29"
        '
        'cmbKatashikiCd
        '
        Me.cmbKatashikiCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbKatashikiCd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKatashikiCd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbKatashikiCd.FormattingEnabled = True
        Me.cmbKatashikiCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbKatashikiCd.Location = New System.Drawing.Point(21, 108)
        Me.cmbKatashikiCd.MaxLength = 2
        Me.cmbKatashikiCd.Name = "cmbKatashikiCd"
        Me.cmbKatashikiCd.Size = New System.Drawing.Size(69, 24)
        Me.cmbKatashikiCd.TabIndex = 25
        Me.cmbKatashikiCd.Tag = "17"
        Me.cmbKatashikiCd.Visible = False
        '
        'cmbShadaiNoCd
        '
        Me.cmbShadaiNoCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbShadaiNoCd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShadaiNoCd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbShadaiNoCd.FormattingEnabled = True
        Me.cmbShadaiNoCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbShadaiNoCd.Location = New System.Drawing.Point(457, 44)
        Me.cmbShadaiNoCd.MaxLength = 1
        Me.cmbShadaiNoCd.Name = "cmbShadaiNoCd"
        Me.cmbShadaiNoCd.Size = New System.Drawing.Size(60, 24)
        Me.cmbShadaiNoCd.TabIndex = 23
        Me.cmbShadaiNoCd.Tag = "14"
        '
        'cmbTani
        '
        Me.cmbTani.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTani.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTani.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbTani.FormattingEnabled = True
        Me.cmbTani.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbTani.Location = New System.Drawing.Point(635, 241)
        Me.cmbTani.MaxLength = 2
        Me.cmbTani.Name = "cmbTani"
        Me.cmbTani.Size = New System.Drawing.Size(53, 24)
        Me.cmbTani.TabIndex = 35
        Me.cmbTani.Tag = "27"
        '
        'cmbYoto
        '
        Me.cmbYoto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbYoto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYoto.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.cmbYoto.FormattingEnabled = True
        Me.cmbYoto.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbYoto.Location = New System.Drawing.Point(135, 174)
        Me.cmbYoto.MaxLength = 10
        Me.cmbYoto.Name = "cmbYoto"
        Me.cmbYoto.Size = New System.Drawing.Size(197, 24)
        Me.cmbYoto.TabIndex = 28
        Me.cmbYoto.Tag = "20"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label21.Location = New System.Drawing.Point(134, 155)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 16)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "用途"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label27.Location = New System.Drawing.Point(454, 156)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 16)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "車体の形状"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label22.Location = New System.Drawing.Point(18, 90)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 16)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "型式"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label8.Location = New System.Drawing.Point(18, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "車名"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label23.Location = New System.Drawing.Point(454, 25)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 16)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "車台番号"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label15.Location = New System.Drawing.Point(703, 222)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 16)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "燃料の種類"
        '
        'txtShataiKeijo
        '
        Me.txtShataiKeijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShataiKeijo.Enabled = False
        Me.txtShataiKeijo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShataiKeijo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShataiKeijo.Location = New System.Drawing.Point(499, 175)
        Me.txtShataiKeijo.MaxLength = 40
        Me.txtShataiKeijo.Name = "txtShataiKeijo"
        Me.txtShataiKeijo.Size = New System.Drawing.Size(347, 23)
        Me.txtShataiKeijo.TabIndex = 30
        Me.txtShataiKeijo.Tag = "22"
        '
        'txtShamei
        '
        Me.txtShamei.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShamei.Enabled = False
        Me.txtShamei.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShamei.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShamei.Location = New System.Drawing.Point(66, 44)
        Me.txtShamei.MaxLength = 40
        Me.txtShamei.Name = "txtShamei"
        Me.txtShamei.Size = New System.Drawing.Size(347, 23)
        Me.txtShamei.TabIndex = 22
        Me.txtShamei.Tag = "13"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label25.Location = New System.Drawing.Point(632, 223)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 16)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "単位"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label17.Location = New System.Drawing.Point(454, 221)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(168, 16)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "総排気量又は定格出力"
        '
        'txtSohaikiryo
        '
        Me.txtSohaikiryo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSohaikiryo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtSohaikiryo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSohaikiryo.Location = New System.Drawing.Point(457, 240)
        Me.txtSohaikiryo.MaxLength = 6
        Me.txtSohaikiryo.Name = "txtSohaikiryo"
        Me.txtSohaikiryo.Size = New System.Drawing.Size(135, 23)
        Me.txtSohaikiryo.TabIndex = 34
        Me.txtSohaikiryo.Tag = "26"
        Me.txtSohaikiryo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label16.Location = New System.Drawing.Point(18, 221)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 16)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "原動機型式"
        '
        'txtShataiKeijoCd
        '
        Me.txtShataiKeijoCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShataiKeijoCd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShataiKeijoCd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShataiKeijoCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShataiKeijoCd.Location = New System.Drawing.Point(457, 175)
        Me.txtShataiKeijoCd.MaxLength = 3
        Me.txtShataiKeijoCd.Name = "txtShataiKeijoCd"
        Me.txtShataiKeijoCd.Size = New System.Drawing.Size(36, 23)
        Me.txtShataiKeijoCd.TabIndex = 29
        Me.txtShataiKeijoCd.Tag = "21"
        '
        'txtShameiCd
        '
        Me.txtShameiCd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtShameiCd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShameiCd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtShameiCd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShameiCd.Location = New System.Drawing.Point(21, 44)
        Me.txtShameiCd.MaxLength = 3
        Me.txtShameiCd.Name = "txtShameiCd"
        Me.txtShameiCd.Size = New System.Drawing.Size(39, 23)
        Me.txtShameiCd.TabIndex = 21
        Me.txtShameiCd.Tag = "12"
        '
        'lblPage
        '
        Me.lblPage.AutoSize = True
        Me.lblPage.Font = New System.Drawing.Font("ＭＳ ゴシック", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPage.Location = New System.Drawing.Point(943, 16)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(71, 27)
        Me.lblPage.TabIndex = 500
        Me.lblPage.Text = "1／3"
        '
        'pnlPage2
        '
        Me.pnlPage2.BackColor = System.Drawing.Color.White
        Me.pnlPage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPage2.Controls.Add(Me.Label59)
        Me.pnlPage2.Controls.Add(Me.txtNenryoTank4)
        Me.pnlPage2.Controls.Add(Me.txtNenryoTank3)
        Me.pnlPage2.Controls.Add(Me.txtNenryoTank2)
        Me.pnlPage2.Controls.Add(Me.txtNenryoTank1)
        Me.pnlPage2.Controls.Add(Me.Label140)
        Me.pnlPage2.Controls.Add(Me.txtNenryoTanksu)
        Me.pnlPage2.Controls.Add(Me.Label139)
        Me.pnlPage2.Controls.Add(Me.Label138)
        Me.pnlPage2.Controls.Add(Me.Label62)
        Me.pnlPage2.Controls.Add(Me.Label64)
        Me.pnlPage2.Controls.Add(Me.pnlWheelbase)
        Me.pnlPage2.Controls.Add(Me.lblLimit)
        Me.pnlPage2.Controls.Add(Me.cmbShoonki)
        Me.pnlPage2.Controls.Add(Me.cmbOverHangJudg)
        Me.pnlPage2.Controls.Add(Me.Label13)
        Me.pnlPage2.Controls.Add(Me.Label24)
        Me.pnlPage2.Controls.Add(Me.Label18)
        Me.pnlPage2.Controls.Add(Me.Label87)
        Me.pnlPage2.Controls.Add(Me.Label51)
        Me.pnlPage2.Controls.Add(Me.Label38)
        Me.pnlPage2.Controls.Add(Me.Label92)
        Me.pnlPage2.Controls.Add(Me.Label132)
        Me.pnlPage2.Controls.Add(Me.Label97)
        Me.pnlPage2.Controls.Add(Me.Label89)
        Me.pnlPage2.Controls.Add(Me.Label102)
        Me.pnlPage2.Controls.Add(Me.Label95)
        Me.pnlPage2.Controls.Add(Me.Label33)
        Me.pnlPage2.Controls.Add(Me.Label9)
        Me.pnlPage2.Controls.Add(Me.Label20)
        Me.pnlPage2.Controls.Add(Me.Label19)
        Me.pnlPage2.Controls.Add(Me.Label48)
        Me.pnlPage2.Controls.Add(Me.Label104)
        Me.pnlPage2.Controls.Add(Me.Label103)
        Me.pnlPage2.Controls.Add(Me.Label88)
        Me.pnlPage2.Controls.Add(Me.Label99)
        Me.pnlPage2.Controls.Add(Me.Label98)
        Me.pnlPage2.Controls.Add(Me.Label91)
        Me.pnlPage2.Controls.Add(Me.Label96)
        Me.pnlPage2.Controls.Add(Me.Label90)
        Me.pnlPage2.Controls.Add(Me.Label37)
        Me.pnlPage2.Controls.Add(Me.Label46)
        Me.pnlPage2.Controls.Add(Me.Label12)
        Me.pnlPage2.Controls.Add(Me.Label40)
        Me.pnlPage2.Controls.Add(Me.Label36)
        Me.pnlPage2.Controls.Add(Me.Label101)
        Me.pnlPage2.Controls.Add(Me.Label94)
        Me.pnlPage2.Controls.Add(Me.Label31)
        Me.pnlPage2.Controls.Add(Me.Label11)
        Me.pnlPage2.Controls.Add(Me.Label39)
        Me.pnlPage2.Controls.Add(Me.Label35)
        Me.pnlPage2.Controls.Add(Me.Label100)
        Me.pnlPage2.Controls.Add(Me.Label93)
        Me.pnlPage2.Controls.Add(Me.Label26)
        Me.pnlPage2.Controls.Add(Me.Label10)
        Me.pnlPage2.Controls.Add(Me.txtKnidaiH)
        Me.pnlPage2.Controls.Add(Me.txtKnidaiW)
        Me.pnlPage2.Controls.Add(Me.txtKCalOffset)
        Me.pnlPage2.Controls.Add(Me.txtKoffset)
        Me.pnlPage2.Controls.Add(Me.txtKnidaiL)
        Me.pnlPage2.Controls.Add(Me.txtTrailerZencho)
        Me.pnlPage2.Controls.Add(Me.txtZenko)
        Me.pnlPage2.Controls.Add(Me.txtZempuku)
        Me.pnlPage2.Controls.Add(Me.txtCalWheelbase)
        Me.pnlPage2.Controls.Add(Me.txtNidaiH)
        Me.pnlPage2.Controls.Add(Me.txtNidaiW)
        Me.pnlPage2.Controls.Add(Me.txtRiyaOverHang_Nidai)
        Me.pnlPage2.Controls.Add(Me.txtRiyaOverHang)
        Me.pnlPage2.Controls.Add(Me.txtCalOffset)
        Me.pnlPage2.Controls.Add(Me.txtOffset)
        Me.pnlPage2.Controls.Add(Me.txtNidaiL)
        Me.pnlPage2.Controls.Add(Me.txtZencho)
        Me.pnlPage2.Location = New System.Drawing.Point(22, 53)
        Me.pnlPage2.Name = "pnlPage2"
        Me.pnlPage2.Size = New System.Drawing.Size(971, 585)
        Me.pnlPage2.TabIndex = 100
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.Label59.Location = New System.Drawing.Point(31, 127)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(88, 16)
        Me.Label59.TabIndex = 256
        Me.Label59.Text = "燃料タンク"
        '
        'txtNenryoTank4
        '
        Me.txtNenryoTank4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.txtNenryoTank4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()

    End Sub

End Class
