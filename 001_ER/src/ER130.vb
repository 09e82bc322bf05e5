' Declares the fields of the ER130 form, which inherits BaseForm: labels, text boxes, a combo box,
' a table layout panel, a panel and a custom button. Each control field is Friend WithEvents, so
' Handles clauses in the class can attach event handlers to it. The class also holds fixed
' settings: a page range of 1 to 4, a 14-digit timestamp pattern, byte limits for text fields, a
' correction value of -1 and digit counts of 3. Its mutable state is the current page number,
' which starts at 1, an error flag, and a Hashtable of drop-down data. The Imports make shared
' tool modules, ActiveReports PDF export, the ER130 business logic and the GrapeCity editors
' usable here without qualification.
Imports common.Tools
Imports common.ToolsER
Imports GrapeCity.ActiveReports.Export.Pdf
Imports blogic.ER130_Business
Imports GrapeCity.Win.Editors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ER130
    Inherits BaseForm

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a different control to one moves its
    ''' Handles-clause handlers from the old instance to the new one. Setting a field to Nothing
    ''' leaves those handlers attached to no control.
    ''' </summary>
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are plain TextBox controls, so their Text is always a String. Any numeric use of their
    ''' contents needs parsing and validation before arithmetic.
    ''' </summary>
    Friend WithEvents txtKnidaiH As System.Windows.Forms.TextBox
    Friend WithEvents txtKnidaiW As System.Windows.Forms.TextBox
    Friend WithEvents txtKCalOffset As System.Windows.Forms.TextBox
    Friend WithEvents txtKoffset As System.Windows.Forms.TextBox
    Friend WithEvents txtKnidaiL As System.Windows.Forms.TextBox
    Friend WithEvents txtTrailerZencho As System.Windows.Forms.TextBox
    Friend WithEvents txtZenko As System.Windows.Forms.TextBox
    Friend WithEvents txtZempuku As System.Windows.Forms.TextBox
    Friend WithEvents txtCalWheelbase As System.Windows.Forms.TextBox
    Friend WithEvents txtNidaiH As System.Windows.Forms.TextBox
    Friend WithEvents txtNidaiW As System.Windows.Forms.TextBox
    Friend WithEvents txtWheelbase_R2_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtKyoyogendoRR As System.Windows.Forms.TextBox
    Friend WithEvents txtKyoyogendoFF As System.Windows.Forms.TextBox
    Friend WithEvents txtKyoyogendoFR As System.Windows.Forms.TextBox
    Friend WithEvents txtCarAllWeightFF As System.Windows.Forms.TextBox
    Friend WithEvents txtCarAllWeightFR As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label58 As System.Windows.Forms.Label
    ''' <summary>
    ''' Typed as navi_app.common.ShadowButton rather than a standard Button, so its members and
    ''' events come from that type.
    ''' </summary>
    Friend WithEvents btnDakokuGenkata As navi_app.common.ShadowButton
    Friend WithEvents pnlPage4 As System.Windows.Forms.Panel
    Friend WithEvents txtJiyuNyuryoku As System.Windows.Forms.TextBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    ''' <summary>
    ''' When nothing is selected, a standard ComboBox reports SelectedIndex -1 and SelectedItem
    ''' Nothing, so code reading it must handle that case.
    ''' </summary>
    Friend WithEvents cmbShoonki As System.Windows.Forms.ComboBox
    Friend WithEvents Label132 As System.Windows.Forms.Label

#Region "定数宣言"
    ''' <summary>
    ''' HMI現在ページ
    ''' </summary>
    ''' <remarks></remarks>
    Private intPage As Integer = 1

    ''' <summary>
    ''' 最小ページ
    ''' </summary>
    ''' <remarks></remarks>
    Private Const minPage As Integer = 1

    ''' <summary>
    ''' 最大ページ
    ''' </summary>
    ''' <remarks></remarks>
    Private Const maxPage As Integer = 4

    ''' <summary>
    ''' フォーマット
    ''' </summary>
    ''' <remarks></remarks>
    Private Const dateFormat As String = "yyyyMMddHHmmss"
    ''' <summary>
    ''' A fixed three-character text kept next to dateFormat. That pattern yields 14 digits: a
    ''' four-digit year, then two digits each for month, day, 24-hour hour, minute and second.
    ''' </summary>
    Private Const fileNavi As String = "ER_"

    ''' <summary>
    ''' 補正Rの値　-1
    ''' </summary>
    ''' <remarks></remarks>
    Private Const hoseiRValue As Integer = -1

    ''' <summary>
    ''' 輪荷重の桁数　3
    ''' </summary>
    ''' <remarks></remarks>
    Private Const tireFukaDigit As Integer = 3

    ''' <summary>
    ''' Fの加重配合基準の桁数　3
    ''' </summary>
    ''' <remarks></remarks>
    Private Const fKajuwariaiDigit As Integer = 3

    ''' <summary>
    ''' ゼロの文字　0
    ''' </summary>
    ''' <remarks></remarks>
    Private Const zero As String = "0"

    ''' <summary>
    ''' By their names, these limits count bytes rather than characters. Under a double-byte
    ''' encoding such as Shift_JIS, a full-width character can take two bytes, so the 40-byte name
    ''' limit admits only 20 such characters and the 60-byte address limit 30.
    ''' </summary>
    Private Const nameByteValue As Integer = 40      '名称
    Private Const addressByteValue As Integer = 60      '住所
    Private Const shameiByteValue As Integer = 40    '車名
    Private Const shataiKeijoByteValue As Integer = 40   '車体形状
    Private Const nenryoShuruiByteValue As Integer = 20   '燃料種類

#End Region

#Region "変数定義"
    ''' <summary>
    ''' Visual Basic initialises a Boolean field to False, so no error is recorded until code sets
    ''' the flag. It keeps its value between checks unless it is reset.
    ''' </summary>
    Private kodokaNumCheckError As Boolean

    ''' <summary>
    ''' Hashtable is untyped, so every value read back must be cast to its real type. A missing key
    ''' returns Nothing rather than throwing.
    ''' </summary>
    Private htbDropDownCmbDts As New Hashtable

#End Region
End Class
