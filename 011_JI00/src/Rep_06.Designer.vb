<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rep_06
    Inherits GrapeCity.ActiveReports.SectionReport

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Rep_06))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNyuukin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSyukkin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtKURIKOSI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDENPYO_NEN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblGengou = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNENGOU = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTopZANDAKA = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAitesaki = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtSYUKKINN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtZANDAKA = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNYUUKIN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAITE_NAME = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAITESAKI_NAME_WORK = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblHi = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtFLG = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTuki = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDENPYO_TUKI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDENPYO_HI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.grpAitesakiHeader = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.grpAitesakiFooter = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtKisyuBi = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNEN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNyuukin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSyukkin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKURIKOSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDENPYO_NEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGengou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNENGOU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTopZANDAKA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAitesaki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSYUKKINN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZANDAKA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNYUUKIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAITE_NAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAITESAKI_NAME_WORK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFLG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDENPYO_TUKI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDENPYO_HI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKisyuBi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblTitle2, Me.Label1, Me.Label3, Me.lblNyuukin, Me.lblSyukkin, Me.Label6, Me.Label7, Me.txtKURIKOSI, Me.txtDENPYO_NEN, Me.lblGengou, Me.txtNENGOU, Me.lblTopZANDAKA, Me.lblPage, Me.lblAitesaki, Me.txtKisyuBi, Me.lblNEN})
        Me.PageHeader.Height = 1.291667!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.25!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.0625!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitle.Text = "売掛帳"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 6.875!
        '
        'lblTitle2
        '
        Me.lblTitle2.Height = 0.25!
        Me.lblTitle2.HyperLink = Nothing
        Me.lblTitle2.Left = 0.0625!
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Style = "font-size: 11.25pt; vertical-align: bottom"
        Me.lblTitle2.Text = "得意先:"
        Me.lblTitle2.Top = 0.4375!
        Me.lblTitle2.Width = 0.5625!
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.375!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "vertical-align: bottom"
        Me.Label1.Text = "〔日  付〕"
        Me.Label1.Top = 0.75!
        Me.Label1.Width = 0.625!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.5!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: center; vertical-align: bottom"
        Me.Label3.Text = "〔相  手  科  目〕"
        Me.Label3.Top = 0.75!
        Me.Label3.Width = 1.0625!
        '
        'lblNyuukin
        '
        Me.lblNyuukin.Height = 0.1875!
        Me.lblNyuukin.HyperLink = Nothing
        Me.lblNyuukin.Left = 2.8125!
        Me.lblNyuukin.Name = "lblNyuukin"
        Me.lblNyuukin.Style = "text-align: center; vertical-align: bottom"
        Me.lblNyuukin.Text = "〔売上金額〕"
        Me.lblNyuukin.Top = 0.75!
        Me.lblNyuukin.Width = 1.125!
        '
        'lblSyukkin
        '
        Me.lblSyukkin.Height = 0.1875!
        Me.lblSyukkin.HyperLink = Nothing
        Me.lblSyukkin.Left = 4.125!
        Me.lblSyukkin.Name = "lblSyukkin"
        Me.lblSyukkin.Style = "text-align: center; vertical-align: bottom"
        Me.lblSyukkin.Text = "〔受入金額〕"
        Me.lblSyukkin.Top = 0.75!
        Me.lblSyukkin.Width = 1.125!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 5.375!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center; vertical-align: bottom"
        Me.Label6.Text = "〔残          高〕"
        Me.Label6.Top = 0.75!
        Me.Label6.Width = 1.125!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 1.6875!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = ""
        Me.Label7.Text = "繰        越"
        Me.Label7.Top = 1.0!
        Me.Label7.Width = 0.6875!
        '
        'txtKURIKOSI
        '
        Me.txtKURIKOSI.Height = 0.1875!
        Me.txtKURIKOSI.Left = 5.375!
        Me.txtKURIKOSI.Name = "txtKURIKOSI"
        Me.txtKURIKOSI.OutputFormat = resources.GetString("txtKURIKOSI.OutputFormat")
        Me.txtKURIKOSI.Style = "text-align: right; vertical-align: bottom"
        Me.txtKURIKOSI.Text = "999,999,999"
        Me.txtKURIKOSI.Top = 1.0!
        Me.txtKURIKOSI.Width = 1.125!
        '
        'txtDENPYO_NEN
        '
        Me.txtDENPYO_NEN.Height = 0.1875!
        Me.txtDENPYO_NEN.Left = 5.0!
        Me.txtDENPYO_NEN.Name = "txtDENPYO_NEN"
        Me.txtDENPYO_NEN.Text = "TextBox1"
        Me.txtDENPYO_NEN.Top = 0.1875!
        Me.txtDENPYO_NEN.Visible = False
        Me.txtDENPYO_NEN.Width = 0.25!
        '
        'lblGengou
        '
        Me.lblGengou.Height = 0.1875!
        Me.lblGengou.HyperLink = Nothing
        Me.lblGengou.Left = 5.75!
        Me.lblGengou.Name = "lblGengou"
        Me.lblGengou.Style = "text-align: right"
        Me.lblGengou.Text = "lblGengou"
        Me.lblGengou.Top = 0.188!
        Me.lblGengou.Visible = False
        Me.lblGengou.Width = 0.875!
        '
        'txtNENGOU
        '
        Me.txtNENGOU.Height = 0.1875!
        Me.txtNENGOU.Left = 5.4375!
        Me.txtNENGOU.Name = "txtNENGOU"
        Me.txtNENGOU.Text = "TextBox1"
        Me.txtNENGOU.Top = 0.1875!
        Me.txtNENGOU.Visible = False
        Me.txtNENGOU.Width = 0.25!
        '
        'lblTopZANDAKA
        '
        Me.lblTopZANDAKA.Height = 0.1875!
        Me.lblTopZANDAKA.HyperLink = Nothing
        Me.lblTopZANDAKA.Left = 4.0625!
        Me.lblTopZANDAKA.Name = "lblTopZANDAKA"
        Me.lblTopZANDAKA.Style = "text-align: right; vertical-align: bottom"
        Me.lblTopZANDAKA.Text = "lblTopZANDAKA"
        Me.lblTopZANDAKA.Top = 1.0!
        Me.lblTopZANDAKA.Width = 1.125!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.1875!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 6.0!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "text-align: right; vertical-align: bottom"
        Me.lblPage.Text = "lblPage"
        Me.lblPage.Top = 0.4375!
        Me.lblPage.Width = 0.5!
        '
        'lblAitesaki
        '
        Me.lblAitesaki.Height = 0.25!
        Me.lblAitesaki.HyperLink = Nothing
        Me.lblAitesaki.Left = 0.6875!
        Me.lblAitesaki.Name = "lblAitesaki"
        Me.lblAitesaki.Style = "font-size: 11.25pt; vertical-align: bottom"
        Me.lblAitesaki.Text = "Label2"
        Me.lblAitesaki.Top = 0.4375!
        Me.lblAitesaki.Width = 2.9375!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSYUKKINN, Me.txtZANDAKA, Me.txtNYUUKIN, Me.txtAITE_NAME, Me.txtAITESAKI_NAME_WORK, Me.lblHi, Me.txtFLG, Me.lblTuki, Me.txtDENPYO_TUKI, Me.txtDENPYO_HI, Me.Line1, Me.Line2})
        Me.Detail.Height = 0.2083333!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtSYUKKINN
        '
        Me.txtSYUKKINN.Height = 0.1875!
        Me.txtSYUKKINN.Left = 4.0625!
        Me.txtSYUKKINN.Name = "txtSYUKKINN"
        Me.txtSYUKKINN.OutputFormat = resources.GetString("txtSYUKKINN.OutputFormat")
        Me.txtSYUKKINN.Style = "font-size: 9.75pt; text-align: right; vertical-align: top"
        Me.txtSYUKKINN.Text = "999,999,999"
        Me.txtSYUKKINN.Top = 0.0!
        Me.txtSYUKKINN.Width = 1.125!
        '
        'txtZANDAKA
        '
        Me.txtZANDAKA.Height = 0.1875!
        Me.txtZANDAKA.Left = 5.375!
        Me.txtZANDAKA.Name = "txtZANDAKA"
        Me.txtZANDAKA.OutputFormat = resources.GetString("txtZANDAKA.OutputFormat")
        Me.txtZANDAKA.Style = "font-size: 9.75pt; text-align: right; vertical-align: top"
        Me.txtZANDAKA.Text = "999,999,999"
        Me.txtZANDAKA.Top = 0.0!
        Me.txtZANDAKA.Width = 1.125!
        '
        'txtNYUUKIN
        '
        Me.txtNYUUKIN.Height = 0.1875!
        Me.txtNYUUKIN.Left = 2.75!
        Me.txtNYUUKIN.Name = "txtNYUUKIN"
        Me.txtNYUUKIN.OutputFormat = resources.GetString("txtNYUUKIN.OutputFormat")
        Me.txtNYUUKIN.Style = "font-size: 9.75pt; text-align: right; vertical-align: top"
        Me.txtNYUUKIN.Text = "999,999,999"
        Me.txtNYUUKIN.Top = 0.0!
        Me.txtNYUUKIN.Width = 1.125!
        '
        'txtAITE_NAME
        '
        Me.txtAITE_NAME.Height = 0.1875!
        Me.txtAITE_NAME.Left = 1.5!
        Me.txtAITE_NAME.Name = "txtAITE_NAME"
        Me.txtAITE_NAME.Style = "font-size: 9.75pt; text-align: left; vertical-align: top"
        Me.txtAITE_NAME.Text = "あいうあいうあいうえ"
        Me.txtAITE_NAME.Top = 0.0!
        Me.txtAITE_NAME.Width = 1.125!
        '
        'txtAITESAKI_NAME_WORK
        '
        Me.txtAITESAKI_NAME_WORK.CanGrow = False
        Me.txtAITESAKI_NAME_WORK.Height = 0.1875!
        Me.txtAITESAKI_NAME_WORK.Left = 6.625!
        Me.txtAITESAKI_NAME_WORK.Name = "txtAITESAKI_NAME_WORK"
        Me.txtAITESAKI_NAME_WORK.Style = "vertical-align: top"
        Me.txtAITESAKI_NAME_WORK.Text = "TextBox1"
        Me.txtAITESAKI_NAME_WORK.Top = 0.0!
        Me.txtAITESAKI_NAME_WORK.Visible = False
        Me.txtAITESAKI_NAME_WORK.Width = 0.25!
        '
        'lblHi
        '
        Me.lblHi.Height = 0.1875!
        Me.lblHi.HyperLink = Nothing
        Me.lblHi.Left = 0.875!
        Me.lblHi.Name = "lblHi"
        Me.lblHi.Style = "vertical-align: top"
        Me.lblHi.Text = "日"
        Me.lblHi.Top = 0.0!
        Me.lblHi.Width = 0.1875!
        '
        'txtFLG
        '
        Me.txtFLG.Height = 0.125!
        Me.txtFLG.Left = 3.875!
        Me.txtFLG.Name = "txtFLG"
        Me.txtFLG.Style = "vertical-align: top"
        Me.txtFLG.Text = "TextBox2"
        Me.txtFLG.Top = 0.0!
        Me.txtFLG.Visible = False
        Me.txtFLG.Width = 0.1875!
        '
        'lblTuki
        '
        Me.lblTuki.Height = 0.1875!
        Me.lblTuki.HyperLink = Nothing
        Me.lblTuki.Left = 0.5!
        Me.lblTuki.Name = "lblTuki"
        Me.lblTuki.Style = "vertical-align: top"
        Me.lblTuki.Text = "月"
        Me.lblTuki.Top = 0.0!
        Me.lblTuki.Width = 0.1875!
        '
        'txtDENPYO_TUKI
        '
        Me.txtDENPYO_TUKI.Height = 0.1875!
        Me.txtDENPYO_TUKI.Left = 0.3125!
        Me.txtDENPYO_TUKI.Name = "txtDENPYO_TUKI"
        Me.txtDENPYO_TUKI.Style = "text-align: right; vertical-align: top"
        Me.txtDENPYO_TUKI.Text = "99"
        Me.txtDENPYO_TUKI.Top = 0.0!
        Me.txtDENPYO_TUKI.Width = 0.1875!
        '
        'txtDENPYO_HI
        '
        Me.txtDENPYO_HI.Height = 0.1875!
        Me.txtDENPYO_HI.Left = 0.6875!
        Me.txtDENPYO_HI.Name = "txtDENPYO_HI"
        Me.txtDENPYO_HI.Style = "text-align: right; vertical-align: top"
        Me.txtDENPYO_HI.Text = "99"
        Me.txtDENPYO_HI.Top = 0.0!
        Me.txtDENPYO_HI.Width = 0.1875!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.18!
        Me.Line1.Width = 6.875!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.9375!
        Me.Line1.Y1 = 0.18!
        Me.Line1.Y2 = 0.18!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.209!
        Me.Line2.Width = 6.875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.9375!
        Me.Line2.Y1 = 0.209!
        Me.Line2.Y2 = 0.209!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'grpAitesakiHeader
        '
        Me.grpAitesakiHeader.Height = 0.0!
        Me.grpAitesakiHeader.Name = "grpAitesakiHeader"
        '
        'grpAitesakiFooter
        '
        Me.grpAitesakiFooter.Height = 0.02083333!
        Me.grpAitesakiFooter.Name = "grpAitesakiFooter"
        Me.grpAitesakiFooter.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'txtKisyuBi
        '
        Me.txtKisyuBi.Height = 0.188!
        Me.txtKisyuBi.Left = 4.562!
        Me.txtKisyuBi.Name = "txtKisyuBi"
        Me.txtKisyuBi.Style = "font-family: MS UI Gothic; font-size: 10pt; text-align: right; vertical-align: bo" &
    "ttom; ddo-char-set: 1"
        Me.txtKisyuBi.Text = "txtKisyuBi"
        Me.txtKisyuBi.Top = 0.448!
        Me.txtKisyuBi.Width = 1.12!
        '
        'lblNEN
        '
        Me.lblNEN.Height = 0.1875!
        Me.lblNEN.HyperLink = Nothing
        Me.lblNEN.Left = 5.68!
        Me.lblNEN.Name = "lblNEN"
        Me.lblNEN.Style = "font-family: MS UI Gothic; font-size: 10pt; vertical-align: bottom; ddo-char-set" &
    ": 1"
        Me.lblNEN.Text = "年度"
        Me.lblNEN.Top = 0.448!
        Me.lblNEN.Width = 0.3199997!
        '
        'Rep_06
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.96875!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.grpAitesakiHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.grpAitesakiFooter)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Bl" &
            "ack; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNyuukin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSyukkin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKURIKOSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDENPYO_NEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGengou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNENGOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTopZANDAKA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAitesaki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSYUKKINN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZANDAKA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNYUUKIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAITE_NAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAITESAKI_NAME_WORK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFLG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDENPYO_TUKI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDENPYO_HI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKisyuBi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTitle2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents grpAitesakiHeader As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents grpAitesakiFooter As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblNyuukin As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblSyukkin As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtSYUKKINN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtZANDAKA As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtNYUUKIN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAITE_NAME As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAITESAKI_NAME_WORK As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtKURIKOSI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtFLG As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtDENPYO_NEN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblGengou As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtNENGOU As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblTopZANDAKA As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblAitesaki As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblHi As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTuki As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtDENPYO_TUKI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtDENPYO_HI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtKisyuBi As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblNEN As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
