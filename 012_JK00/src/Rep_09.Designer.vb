<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rep_09
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblGengou As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblSyougou As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents txtGroup1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents lblAitesakiCD As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtDENPYO_TUKI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtDENPYO_HI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtGroup2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtNYUUKIN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAiteKamokuName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTintaiKei As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblReikinKei As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblHosyouKei As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblHosyouzan As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtNENGOU As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtDENPYO_NEN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtField As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtKisyubi As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Rep_09))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGengou = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSyougou = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNENGOU = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDENPYO_NEN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtAiteKamokuName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDENPYO_TUKI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDENPYO_HI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNYUUKIN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAitesakiCD = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtField = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txtGroup1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTintaiKei = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReikinKei = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHosyouKei = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHosyouzan = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtGroup2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtKisyubi = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGengou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSyougou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNENGOU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDENPYO_NEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAiteKamokuName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDENPYO_TUKI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDENPYO_HI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNYUUKIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAitesakiCD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTintaiKei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReikinKei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHosyouKei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHosyouzan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKisyubi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblGengou, Me.lblPage, Me.Label2, Me.lblSyougou, Me.txtNENGOU, Me.txtDENPYO_NEN, Me.txtKisyubi, Me.Label10})
        Me.PageHeader.Height = 0.7291667!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.25!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitle.Text = "家賃収入一覧"
        Me.lblTitle.Top = 0!
        Me.lblTitle.Width = 6.875!
        '
        'lblGengou
        '
        Me.lblGengou.Height = 0.1875!
        Me.lblGengou.HyperLink = Nothing
        Me.lblGengou.Left = 5.375!
        Me.lblGengou.Name = "lblGengou"
        Me.lblGengou.Style = "font-size: 11.25pt; text-align: right"
        Me.lblGengou.Text = "lblGengou"
        Me.lblGengou.Top = 0.114!
        Me.lblGengou.Visible = False
        Me.lblGengou.Width = 0.875!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.1875!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 6.25!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 11.25pt; text-align: right; vertical-align: bottom"
        Me.lblPage.Text = "lblPage"
        Me.lblPage.Top = 0.375!
        Me.lblPage.Width = 0.5!
        '
        'Label2
        '
        Me.Label2.Height = 0.25!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 11.25pt; vertical-align: bottom"
        Me.Label2.Text = "商号:"
        Me.Label2.Top = 0.375!
        Me.Label2.Width = 0.4375!
        '
        'lblSyougou
        '
        Me.lblSyougou.Height = 0.25!
        Me.lblSyougou.HyperLink = Nothing
        Me.lblSyougou.Left = 0.5625!
        Me.lblSyougou.Name = "lblSyougou"
        Me.lblSyougou.Style = "font-size: 11.25pt; vertical-align: bottom"
        Me.lblSyougou.Text = "Label3"
        Me.lblSyougou.Top = 0.375!
        Me.lblSyougou.Width = 3.625!
        '
        'txtNENGOU
        '
        Me.txtNENGOU.Height = 0.1875!
        Me.txtNENGOU.Left = 5.031!
        Me.txtNENGOU.Name = "txtNENGOU"
        Me.txtNENGOU.Text = "TextBox1"
        Me.txtNENGOU.Top = 0.114!
        Me.txtNENGOU.Visible = False
        Me.txtNENGOU.Width = 0.25!
        '
        'txtDENPYO_NEN
        '
        Me.txtDENPYO_NEN.Height = 0.1875!
        Me.txtDENPYO_NEN.Left = 4.562!
        Me.txtDENPYO_NEN.Name = "txtDENPYO_NEN"
        Me.txtDENPYO_NEN.Text = "TextBox1"
        Me.txtDENPYO_NEN.Top = 0.114!
        Me.txtDENPYO_NEN.Visible = False
        Me.txtDENPYO_NEN.Width = 0.25!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtAiteKamokuName, Me.txtDENPYO_TUKI, Me.txtDENPYO_HI, Me.Label5, Me.txtNYUUKIN, Me.lblAitesakiCD, Me.txtField})
        Me.Detail.Height = 0.2916667!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtAiteKamokuName
        '
        Me.txtAiteKamokuName.Height = 0.1875!
        Me.txtAiteKamokuName.Left = 5.875!
        Me.txtAiteKamokuName.Name = "txtAiteKamokuName"
        Me.txtAiteKamokuName.Style = "text-align: left; vertical-align: bottom"
        Me.txtAiteKamokuName.Text = "ＫＫＫＫＫＫＫＫ"
        Me.txtAiteKamokuName.Top = 0.0625!
        Me.txtAiteKamokuName.Width = 0.9375!
        '
        'txtDENPYO_TUKI
        '
        Me.txtDENPYO_TUKI.Height = 0.1875!
        Me.txtDENPYO_TUKI.Left = 3.5!
        Me.txtDENPYO_TUKI.Name = "txtDENPYO_TUKI"
        Me.txtDENPYO_TUKI.Style = "text-align: right; vertical-align: bottom"
        Me.txtDENPYO_TUKI.Text = "TextBox1"
        Me.txtDENPYO_TUKI.Top = 0.0625!
        Me.txtDENPYO_TUKI.Width = 0.1875!
        '
        'txtDENPYO_HI
        '
        Me.txtDENPYO_HI.Height = 0.1875!
        Me.txtDENPYO_HI.Left = 3.8125!
        Me.txtDENPYO_HI.Name = "txtDENPYO_HI"
        Me.txtDENPYO_HI.Style = "vertical-align: bottom"
        Me.txtDENPYO_HI.Text = "TextBox1"
        Me.txtDENPYO_HI.Top = 0.0625!
        Me.txtDENPYO_HI.Width = 0.1875!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.6875!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "vertical-align: bottom"
        Me.Label5.Text = "/"
        Me.Label5.Top = 0.0625!
        Me.Label5.Width = 0.125!
        '
        'txtNYUUKIN
        '
        Me.txtNYUUKIN.Height = 0.1875!
        Me.txtNYUUKIN.Left = 4.5625!
        Me.txtNYUUKIN.Name = "txtNYUUKIN"
        Me.txtNYUUKIN.OutputFormat = resources.GetString("txtNYUUKIN.OutputFormat")
        Me.txtNYUUKIN.Style = "text-align: right; vertical-align: bottom"
        Me.txtNYUUKIN.Text = "999,999,999"
        Me.txtNYUUKIN.Top = 0.0625!
        Me.txtNYUUKIN.Width = 1.0!
        '
        'lblAitesakiCD
        '
        Me.lblAitesakiCD.Height = 0.1875!
        Me.lblAitesakiCD.HyperLink = Nothing
        Me.lblAitesakiCD.Left = 0.25!
        Me.lblAitesakiCD.Name = "lblAitesakiCD"
        Me.lblAitesakiCD.Style = "vertical-align: bottom"
        Me.lblAitesakiCD.Text = "Label5"
        Me.lblAitesakiCD.Top = 0.0625!
        Me.lblAitesakiCD.Visible = False
        Me.lblAitesakiCD.Width = 0.3125!
        '
        'txtField
        '
        Me.txtField.Height = 0.1875!
        Me.txtField.Left = 1.0!
        Me.txtField.Name = "txtField"
        Me.txtField.Text = "ああああああああああいいいいいい1月分"
        Me.txtField.Top = 0.0625!
        Me.txtField.Width = 2.25!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtGroup1, Me.Line2})
        Me.GroupHeader1.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.All
        Me.GroupHeader1.Height = 0.28125!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtGroup1
        '
        Me.txtGroup1.Height = 0.1875!
        Me.txtGroup1.Left = 0.0625!
        Me.txtGroup1.Name = "txtGroup1"
        Me.txtGroup1.Style = "font-size: 11.25pt"
        Me.txtGroup1.Text = "txtGroup1"
        Me.txtGroup1.Top = 0.0625!
        Me.txtGroup1.Width = 3.3125!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.25!
        Me.Line2.Width = 3.375!
        Me.Line2.X1 = 3.375!
        Me.Line2.X2 = 0!
        Me.Line2.Y1 = 0.25!
        Me.Line2.Y2 = 0.25!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.lblTintaiKei, Me.lblReikinKei, Me.lblHosyouKei, Me.lblHosyouzan, Me.Line3})
        Me.GroupFooter1.Height = 0.96875!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 4.375!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right; vertical-align: bottom"
        Me.Label6.Text = "賃貸料の合計"
        Me.Label6.Top = 0.0625!
        Me.Label6.Width = 1.125!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 4.375!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9pt; text-align: right; vertical-align: bottom"
        Me.Label7.Text = "礼金の合計"
        Me.Label7.Top = 0.3125!
        Me.Label7.Width = 1.125!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 4.375!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9pt; text-align: right; vertical-align: bottom"
        Me.Label8.Text = "保証金の合計"
        Me.Label8.Top = 0.5625!
        Me.Label8.Width = 1.125!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 4.125!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9pt; text-align: right; vertical-align: bottom"
        Me.Label9.Text = "（保証金の期首残高）"
        Me.Label9.Top = 0.75!
        Me.Label9.Width = 1.375!
        '
        'lblTintaiKei
        '
        Me.lblTintaiKei.Height = 0.1875!
        Me.lblTintaiKei.HyperLink = Nothing
        Me.lblTintaiKei.Left = 5.5625!
        Me.lblTintaiKei.Name = "lblTintaiKei"
        Me.lblTintaiKei.Style = "text-align: right; vertical-align: bottom"
        Me.lblTintaiKei.Text = "Label10"
        Me.lblTintaiKei.Top = 0.0625!
        Me.lblTintaiKei.Width = 0.9375!
        '
        'lblReikinKei
        '
        Me.lblReikinKei.Height = 0.1875!
        Me.lblReikinKei.HyperLink = Nothing
        Me.lblReikinKei.Left = 5.5625!
        Me.lblReikinKei.Name = "lblReikinKei"
        Me.lblReikinKei.Style = "font-size: 9pt; text-align: right; vertical-align: bottom"
        Me.lblReikinKei.Text = "Label10"
        Me.lblReikinKei.Top = 0.3125!
        Me.lblReikinKei.Width = 0.9375!
        '
        'lblHosyouKei
        '
        Me.lblHosyouKei.Height = 0.1875!
        Me.lblHosyouKei.HyperLink = Nothing
        Me.lblHosyouKei.Left = 5.5625!
        Me.lblHosyouKei.Name = "lblHosyouKei"
        Me.lblHosyouKei.Style = "font-size: 9pt; text-align: right; vertical-align: bottom"
        Me.lblHosyouKei.Text = "Label10"
        Me.lblHosyouKei.Top = 0.5625!
        Me.lblHosyouKei.Width = 0.9375!
        '
        'lblHosyouzan
        '
        Me.lblHosyouzan.Height = 0.1875!
        Me.lblHosyouzan.HyperLink = Nothing
        Me.lblHosyouzan.Left = 5.5625!
        Me.lblHosyouzan.Name = "lblHosyouzan"
        Me.lblHosyouzan.Style = "font-size: 9pt; text-align: right; vertical-align: bottom"
        Me.lblHosyouzan.Text = "Label10"
        Me.lblHosyouzan.Top = 0.75!
        Me.lblHosyouzan.Width = 0.9375!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.9375!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0!
        Me.Line3.Width = 5.75!
        Me.Line3.X1 = 0.9375!
        Me.Line3.X2 = 6.6875!
        Me.Line3.Y1 = 0!
        Me.Line3.Y2 = 0!
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label3, Me.Label4, Me.txtGroup2, Me.Line1})
        Me.GroupHeader2.Height = 0.28125!
        Me.GroupHeader2.KeepTogether = True
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.4375!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: center; vertical-align: bottom"
        Me.Label1.Text = "[入金日]"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 0.625!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 4.5625!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: center; vertical-align: bottom"
        Me.Label3.Text = "[入金額]"
        Me.Label3.Top = 0.0625!
        Me.Label3.Width = 1.0!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 5.8125!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: center; vertical-align: bottom"
        Me.Label4.Text = "[入金区分]"
        Me.Label4.Top = 0.0625!
        Me.Label4.Width = 0.875!
        '
        'txtGroup2
        '
        Me.txtGroup2.Height = 0.1875!
        Me.txtGroup2.Left = 0.375!
        Me.txtGroup2.Name = "txtGroup2"
        Me.txtGroup2.Style = "vertical-align: bottom"
        Me.txtGroup2.Text = "txtGroup2"
        Me.txtGroup2.Top = 0.0625!
        Me.txtGroup2.Width = 2.1875!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.375!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.25!
        Me.Line1.Width = 6.375!
        Me.Line1.X1 = 0.375!
        Me.Line1.X2 = 6.75!
        Me.Line1.Y1 = 0.25!
        Me.Line1.Y2 = 0.25!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Height = 0.1875!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'txtKisyubi
        '
        Me.txtKisyubi.Height = 0.1875!
        Me.txtKisyubi.Left = 4.958!
        Me.txtKisyubi.Name = "txtKisyubi"
        Me.txtKisyubi.Style = "font-size: 11.25pt; text-align: right; ddo-char-set: 1"
        Me.txtKisyubi.Text = "txtKisyubi"
        Me.txtKisyubi.Top = 0.375!
        Me.txtKisyubi.Width = 0.677!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.635!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 11.25pt; text-align: left; vertical-align: bottom"
        Me.Label10.Text = "年度"
        Me.Label10.Top = 0.375!
        Me.Label10.Width = 0.4369998!
        '
        'Rep_09
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.958333!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGengou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSyougou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNENGOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDENPYO_NEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAiteKamokuName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDENPYO_TUKI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDENPYO_HI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNYUUKIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAitesakiCD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTintaiKei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReikinKei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHosyouKei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHosyouzan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKisyubi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
