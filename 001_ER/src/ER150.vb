' Declares part of a Windows Forms screen class built on BaseForm, holding its designer controls,
' constants and working state. Controls with numeric suffixes form repeated rows of text boxes,
' combo boxes and labels. The page constants and intPage track which of two pages is shown. The
' constructor builds the controls, and Dispose releases the designer's component container before
' the base class cleans up.
Imports System.Data.OleDb
Imports navi.navi_common.ClsEnum
Imports navi.navi_common.ClsCommonConst
Imports navi.navi_common.COM001
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export
Imports System.Drawing.Printing
Imports navi.navi_common.ValueControl
Imports GrapeCity.ActiveReports.Export.Pdf

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ER150
    Inherits BaseForm

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls sharing a numeric suffix belong to one row. Rows 8 to 10 each have a name, name
    ''' code, serial, shokken combo, katashiki combo, NR combo and shokken label; row 11 shows only
    ''' the first four kinds.
    ''' </summary>
    Friend WithEvents txtShamei11 As System.Windows.Forms.TextBox
    Friend WithEvents txtShameiCd11 As System.Windows.Forms.TextBox
    Friend WithEvents cmbShokken11 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKatashiki11 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShokken10 As System.Windows.Forms.Label
    Friend WithEvents cmbNR10 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSerial10 As System.Windows.Forms.TextBox
    Friend WithEvents txtShamei10 As System.Windows.Forms.TextBox
    Friend WithEvents txtShameiCd10 As System.Windows.Forms.TextBox
    Friend WithEvents cmbShokken10 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKatashiki10 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShokken9 As System.Windows.Forms.Label
    Friend WithEvents cmbNR9 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSerial9 As System.Windows.Forms.TextBox
    Friend WithEvents txtShamei9 As System.Windows.Forms.TextBox
    Friend WithEvents txtShameiCd9 As System.Windows.Forms.TextBox
    Friend WithEvents cmbShokken9 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKatashiki9 As System.Windows.Forms.ComboBox
    Friend WithEvents lblShokken8 As System.Windows.Forms.Label
    Friend WithEvents cmbNR8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSerial8 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtShamei8 As System.Windows.Forms.TextBox
    Friend WithEvents txtShameiCd8 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbShokken8 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKatashiki8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents pnlPage2Bottom As System.Windows.Forms.Panel
    Friend WithEvents txtMoushiokuri As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbShadaiNoCd As System.Windows.Forms.ComboBox
    Friend WithEvents lblShadaiNoCd As System.Windows.Forms.Label

#Region "定数定義"

    ''' <summary>
    ''' minPage and maxPage bound the page number, so intPage should stay within 1 to 2.
    ''' </summary>
    Private Const minPage As Integer = 1
    Private Const maxPage As Integer = 2
    ''' <summary>
    ''' This pattern yields a 14-digit timestamp running from year to seconds, with no separators.
    ''' </summary>
    Private Const dateFormat As String = "yyyyMMddHHmmss"
    Private Const fileNavi As String = "ERT_"
    Private Const serialByteValue As Integer = 15
#End Region

#Region "変数定義"
    ''' <summary>
    ''' Starts equal to minPage, so the screen begins on its first page.
    ''' </summary>
    Private intPage As Integer = 1                              'ページ数量
    Private kodokaNumCheckError As Boolean = False              '古長報告書データへエラーフラグ
    ''' <summary>
    ''' Created when the form is constructed, so it is never Nothing when later code reads it.
    ''' </summary>
    Private htbDropDownCmbDts As New Hashtable
    ''' <summary>
    ''' These arrays are only declared here; they stay Nothing until assigned elsewhere.
    ''' </summary>
    Private shameiTexts() As TextBox
    Private dakokuLabels() As Label
    Private dakokuCombos() As ComboBox
    Private serialTexts() As TextBox

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, since every WithEvents control field is Nothing until it
    ''' does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit disposal; components can be Nothing if
        ' the designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base class is disposed on both paths, whatever the disposing flag.
        MyBase.Dispose(disposing)
    End Sub

End Class
