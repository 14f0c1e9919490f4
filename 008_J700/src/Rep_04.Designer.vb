<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rep_04
    Inherits GrapeCity.ActiveReports.SectionReport

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    'NOTE: The following procedure is required by the ActiveReport Designer
    'It can be modified using the ActiveReport Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Rep_04))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSYOGO = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblZenZan2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblZan2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblZan1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblZenZan1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDENPYO_HI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDENPYO_TUKI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDENPYO_NEN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHiduke = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDENPYO_NENGO = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtNAME_01 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtZENZAN_01 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtKARI_01 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtKASI_01 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNAME_02 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtZENZAN_02 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtKARI_02 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtKASI_02 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtZAN_01 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtZAN_02 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSYOGO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblZenZan2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblZan2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblZan1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblZenZan1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDENPYO_HI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDENPYO_TUKI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDENPYO_NEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHiduke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDENPYO_NENGO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNAME_01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZENZAN_01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKARI_01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKASI_01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNAME_02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZENZAN_02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKARI_02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKASI_02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZAN_01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZAN_02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.txtSYOGO, Me.Label2, Me.Label8, Me.lblZenZan2, Me.Label10, Me.Label11, Me.lblZan2, Me.lblZan1, Me.lblZenZan1, Me.Label5, Me.Label6, Me.Label3, Me.txtDENPYO_HI, Me.txtDENPYO_TUKI, Me.txtDENPYO_NEN, Me.txtHiduke, Me.txtDENPYO_NENGO, Me.Line2, Me.Line3, Me.Line6, Me.Line8, Me.Line7, Me.Line18, Me.Line19, Me.Line20, Me.Line21, Me.Line22, Me.Line23, Me.Line24, Me.Line25, Me.txtDate})
        Me.PageHeader.Height = 1.0625!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label1
        '
        Me.Label1.Height = 0.25!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 4.5!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 12pt; text-align: center; vertical-align: bottom"
        Me.Label1.Text = "貸借対照表"
        Me.Label1.Top = 0!
        Me.Label1.Width = 1.1875!
        '
        'txtSYOGO
        '
        Me.txtSYOGO.Height = 0.25!
        Me.txtSYOGO.Left = 0.9375!
        Me.txtSYOGO.Name = "txtSYOGO"
        Me.txtSYOGO.Style = "font-size: 9.75pt; vertical-align: bottom"
        Me.txtSYOGO.Text = "TextBox1"
        Me.txtSYOGO.Top = 0.5!
        Me.txtSYOGO.Width = 3.8125!
        '
        'Label2
        '
        Me.Label2.Height = 0.25!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.4375!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; vertical-align: bottom"
        Me.Label2.Text = "商号:"
        Me.Label2.Top = 0.5!
        Me.Label2.Width = 0.4375!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 5.5625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: center; vertical-align: bottom"
        Me.Label8.Text = "科目"
        Me.Label8.Top = 0.875!
        Me.Label8.Width = 1.0!
        '
        'lblZenZan2
        '
        Me.lblZenZan2.Height = 0.1875!
        Me.lblZenZan2.HyperLink = Nothing
        Me.lblZenZan2.Left = 6.6875!
        Me.lblZenZan2.Name = "lblZenZan2"
        Me.lblZenZan2.Style = "text-align: center; vertical-align: bottom"
        Me.lblZenZan2.Text = "前残高"
        Me.lblZenZan2.Top = 0.875!
        Me.lblZenZan2.Width = 0.8125!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 7.5625!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: center; vertical-align: bottom"
        Me.Label10.Text = "借方"
        Me.Label10.Top = 0.875!
        Me.Label10.Width = 0.875!
        '
        'Label11
        '
        Me.Label11.Height = 0.1875!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 8.5625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: center; vertical-align: bottom"
        Me.Label11.Text = "貸方"
        Me.Label11.Top = 0.875!
        Me.Label11.Width = 0.8125!
        '
        'lblZan2
        '
        Me.lblZan2.Height = 0.1875!
        Me.lblZan2.HyperLink = Nothing
        Me.lblZan2.Left = 9.5!
        Me.lblZan2.Name = "lblZan2"
        Me.lblZan2.Style = "text-align: center; vertical-align: bottom"
        Me.lblZan2.Text = "残高"
        Me.lblZan2.Top = 0.875!
        Me.lblZan2.Width = 0.8125!
        '
        'lblZan1
        '
        Me.lblZan1.Height = 0.1875!
        Me.lblZan1.HyperLink = Nothing
        Me.lblZan1.Left = 4.4375!
        Me.lblZan1.Name = "lblZan1"
        Me.lblZan1.Style = "text-align: center; vertical-align: bottom"
        Me.lblZan1.Text = "残高"
        Me.lblZan1.Top = 0.875!
        Me.lblZan1.Width = 0.8125!
        '
        'lblZenZan1
        '
        Me.lblZenZan1.Height = 0.1875!
        Me.lblZenZan1.HyperLink = Nothing
        Me.lblZenZan1.Left = 1.625!
        Me.lblZenZan1.Name = "lblZenZan1"
        Me.lblZenZan1.Style = "text-align: center; vertical-align: bottom"
        Me.lblZenZan1.Text = "前残高"
        Me.lblZenZan1.Top = 0.875!
        Me.lblZenZan1.Width = 0.8125!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 2.5625!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: center; vertical-align: bottom"
        Me.Label5.Text = "借方"
        Me.Label5.Top = 0.875!
        Me.Label5.Width = 0.8125!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 3.5!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center; vertical-align: bottom"
        Me.Label6.Text = "貸方"
        Me.Label6.Top = 0.875!
        Me.Label6.Width = 0.8125!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.5!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: center; vertical-align: bottom"
        Me.Label3.Text = "科目"
        Me.Label3.Top = 0.875!
        Me.Label3.Width = 1.0!
        '
        'txtDENPYO_HI
        '
        Me.txtDENPYO_HI.Height = 0.1875!
        Me.txtDENPYO_HI.Left = 7.8125!
        Me.txtDENPYO_HI.Name = "txtDENPYO_HI"
        Me.txtDENPYO_HI.Text = "TextBox1"
        Me.txtDENPYO_HI.Top = 0.0625!
        Me.txtDENPYO_HI.Visible = False
        Me.txtDENPYO_HI.Width = 0.1875!
        '
        'txtDENPYO_TUKI
        '
        Me.txtDENPYO_TUKI.Height = 0.1875!
        Me.txtDENPYO_TUKI.Left = 7.625!
        Me.txtDENPYO_TUKI.Name = "txtDENPYO_TUKI"
        Me.txtDENPYO_TUKI.Text = "TextBox1"
        Me.txtDENPYO_TUKI.Top = 0.0625!
        Me.txtDENPYO_TUKI.Visible = False
        Me.txtDENPYO_TUKI.Width = 0.1875!
        '
        'txtDENPYO_NEN
        '
        Me.txtDENPYO_NEN.Height = 0.1875!
        Me.txtDENPYO_NEN.Left = 7.4375!
        Me.txtDENPYO_NEN.Name = "txtDENPYO_NEN"
        Me.txtDENPYO_NEN.Text = "TextBox1"
        Me.txtDENPYO_NEN.Top = 0.0625!
        Me.txtDENPYO_NEN.Visible = False
        Me.txtDENPYO_NEN.Width = 0.1875!
        '
        'txtHiduke
        '
        Me.txtHiduke.Height = 0.125!
        Me.txtHiduke.Left = 7.875!
        Me.txtHiduke.Name = "txtHiduke"
        Me.txtHiduke.Style = "text-align: right"
        Me.txtHiduke.Text = "TextBox1"
        Me.txtHiduke.Top = 0.375!
        Me.txtHiduke.Width = 2.625!
        '
        'txtDENPYO_NENGO
        '
        Me.txtDENPYO_NENGO.Height = 0.1875!
        Me.txtDENPYO_NENGO.Left = 7.1875!
        Me.txtDENPYO_NENGO.Name = "txtDENPYO_NENGO"
        Me.txtDENPYO_NENGO.Text = "TextBox1"
        Me.txtDENPYO_NENGO.Top = 0.0625!
        Me.txtDENPYO_NENGO.Visible = False
        Me.txtDENPYO_NENGO.Width = 0.1875!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.4375!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.0625!
        Me.Line2.Width = 10.0!
        Me.Line2.X1 = 0.4375!
        Me.Line2.X2 = 10.4375!
        Me.Line2.Y1 = 1.0625!
        Me.Line2.Y2 = 1.0625!
        '
        'Line3
        '
        Me.Line3.Height = 0.25!
        Me.Line3.Left = 0.4375!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.8125!
        Me.Line3.Width = 0.0!
        Me.Line3.X1 = 0.4375!
        Me.Line3.X2 = 0.4375!
        Me.Line3.Y1 = 0.8125!
        Me.Line3.Y2 = 1.0625!
        '
        'Line6
        '
        Me.Line6.Height = 0.25!
        Me.Line6.Left = 10.4375!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.8125!
        Me.Line6.Width = 0.0!
        Me.Line6.X1 = 10.4375!
        Me.Line6.X2 = 10.4375!
        Me.Line6.Y1 = 0.8125!
        Me.Line6.Y2 = 1.0625!
        '
        'Line8
        '
        Me.Line8.Height = 0.25!
        Me.Line8.Left = 5.4375!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.8125!
        Me.Line8.Width = 0.0!
        Me.Line8.X1 = 5.4375!
        Me.Line8.X2 = 5.4375!
        Me.Line8.Y1 = 0.8125!
        Me.Line8.Y2 = 1.0625!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.4375!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.8125!
        Me.Line7.Width = 10.0!
        Me.Line7.X1 = 0.4375!
        Me.Line7.X2 = 10.4375!
        Me.Line7.Y1 = 0.8125!
        Me.Line7.Y2 = 0.8125!
        '
        'Line18
        '
        Me.Line18.Height = 0.25!
        Me.Line18.Left = 1.5625!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0.8125!
        Me.Line18.Width = 0.0!
        Me.Line18.X1 = 1.5625!
        Me.Line18.X2 = 1.5625!
        Me.Line18.Y1 = 0.8125!
        Me.Line18.Y2 = 1.0625!
        '
        'Line19
        '
        Me.Line19.Height = 0.25!
        Me.Line19.Left = 2.5!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 0.8125!
        Me.Line19.Width = 0.0!
        Me.Line19.X1 = 2.5!
        Me.Line19.X2 = 2.5!
        Me.Line19.Y1 = 0.8125!
        Me.Line19.Y2 = 1.0625!
        '
        'Line20
        '
        Me.Line20.Height = 0.25!
        Me.Line20.Left = 3.4375!
        Me.Line20.LineWeight = 1.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 0.8125!
        Me.Line20.Width = 0.0!
        Me.Line20.X1 = 3.4375!
        Me.Line20.X2 = 3.4375!
        Me.Line20.Y1 = 0.8125!
        Me.Line20.Y2 = 1.0625!
        '
        'Line21
        '
        Me.Line21.Height = 0.25!
        Me.Line21.Left = 4.375!
        Me.Line21.LineWeight = 1.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 0.8125!
        Me.Line21.Width = 0.0!
        Me.Line21.X1 = 4.375!
        Me.Line21.X2 = 4.375!
        Me.Line21.Y1 = 0.8125!
        Me.Line21.Y2 = 1.0625!
        '
        'Line22
        '
        Me.Line22.Height = 0.25!
        Me.Line22.Left = 6.625!
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 0.8125!
        Me.Line22.Width = 0.0!
        Me.Line22.X1 = 6.625!
        Me.Line22.X2 = 6.625!
        Me.Line22.Y1 = 0.8125!
        Me.Line22.Y2 = 1.0625!
        '
        'Line23
        '
        Me.Line23.Height = 0.25!
        Me.Line23.Left = 7.5625!
        Me.Line23.LineWeight = 1.0!
        Me.Line23.Name = "Line23"
        Me.Line23.Top = 0.8125!
        Me.Line23.Width = 0.0!
        Me.Line23.X1 = 7.5625!
        Me.Line23.X2 = 7.5625!
        Me.Line23.Y1 = 0.8125!
        Me.Line23.Y2 = 1.0625!
        '
        'Line24
        '
        Me.Line24.Height = 0.25!
        Me.Line24.Left = 8.5!
        Me.Line24.LineWeight = 1.0!
        Me.Line24.Name = "Line24"
        Me.Line24.Top = 0.8125!
        Me.Line24.Width = 0.0!
        Me.Line24.X1 = 8.5!
        Me.Line24.X2 = 8.5!
        Me.Line24.Y1 = 0.8125!
        Me.Line24.Y2 = 1.0625!
        '
        'Line25
        '
        Me.Line25.Height = 0.25!
        Me.Line25.Left = 9.4375!
        Me.Line25.LineWeight = 1.0!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 0.8125!
        Me.Line25.Width = 0.0!
        Me.Line25.X1 = 9.4375!
        Me.Line25.X2 = 9.4375!
        Me.Line25.Y1 = 0.8125!
        Me.Line25.Y2 = 1.0625!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtNAME_01, Me.txtZENZAN_01, Me.txtKARI_01, Me.txtKASI_01, Me.txtNAME_02, Me.txtZENZAN_02, Me.txtKARI_02, Me.txtKASI_02, Me.txtZAN_01, Me.txtZAN_02, Me.Line1, Me.Line4, Me.Line5, Me.Line9, Me.Line10, Me.Line11, Me.Line12, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Line17})
        Me.Detail.Height = 0.2604167!
        Me.Detail.Name = "Detail"
        '
        'txtNAME_01
        '
        Me.txtNAME_01.Height = 0.1875!
        Me.txtNAME_01.Left = 0.5!
        Me.txtNAME_01.Name = "txtNAME_01"
        Me.txtNAME_01.Style = "vertical-align: bottom"
        Me.txtNAME_01.Text = "KKKKKKKKKKK"
        Me.txtNAME_01.Top = 0!
        Me.txtNAME_01.Width = 1.0!
        '
        'txtZENZAN_01
        '
        Me.txtZENZAN_01.Height = 0.1875!
        Me.txtZENZAN_01.Left = 1.625!
        Me.txtZENZAN_01.Name = "txtZENZAN_01"
        Me.txtZENZAN_01.OutputFormat = resources.GetString("txtZENZAN_01.OutputFormat")
        Me.txtZENZAN_01.Style = "text-align: right; vertical-align: bottom"
        Me.txtZENZAN_01.Text = "-999,999,999"
        Me.txtZENZAN_01.Top = 0!
        Me.txtZENZAN_01.Width = 0.8125!
        '
        'txtKARI_01
        '
        Me.txtKARI_01.Height = 0.1875!
        Me.txtKARI_01.Left = 2.5625!
        Me.txtKARI_01.Name = "txtKARI_01"
        Me.txtKARI_01.OutputFormat = resources.GetString("txtKARI_01.OutputFormat")
        Me.txtKARI_01.Style = "text-align: right; vertical-align: bottom"
        Me.txtKARI_01.Text = "-999,999,999"
        Me.txtKARI_01.Top = 0!
        Me.txtKARI_01.Width = 0.8125!
        '
        'txtKASI_01
        '
        Me.txtKASI_01.Height = 0.1875!
        Me.txtKASI_01.Left = 3.5!
        Me.txtKASI_01.Name = "txtKASI_01"
        Me.txtKASI_01.OutputFormat = resources.GetString("txtKASI_01.OutputFormat")
        Me.txtKASI_01.Style = "text-align: right; vertical-align: bottom"
        Me.txtKASI_01.Text = "-999,999,999"
        Me.txtKASI_01.Top = 0!
        Me.txtKASI_01.Width = 0.8125!
        '
        'txtNAME_02
        '
        Me.txtNAME_02.Height = 0.1875!
        Me.txtNAME_02.Left = 5.5625!
        Me.txtNAME_02.Name = "txtNAME_02"
        Me.txtNAME_02.Style = "vertical-align: bottom"
        Me.txtNAME_02.Text = "KKKKKKKKKKK"
        Me.txtNAME_02.Top = 0!
        Me.txtNAME_02.Width = 1.0!
        '
        'txtZENZAN_02
        '
        Me.txtZENZAN_02.Height = 0.1875!
        Me.txtZENZAN_02.Left = 6.6875!
        Me.txtZENZAN_02.Name = "txtZENZAN_02"
        Me.txtZENZAN_02.OutputFormat = resources.GetString("txtZENZAN_02.OutputFormat")
        Me.txtZENZAN_02.Style = "text-align: right; vertical-align: bottom"
        Me.txtZENZAN_02.Text = "-999,999,999"
        Me.txtZENZAN_02.Top = 0!
        Me.txtZENZAN_02.Width = 0.8125!
        '
        'txtKARI_02
        '
        Me.txtKARI_02.Height = 0.1875!
        Me.txtKARI_02.Left = 7.625!
        Me.txtKARI_02.Name = "txtKARI_02"
        Me.txtKARI_02.OutputFormat = resources.GetString("txtKARI_02.OutputFormat")
        Me.txtKARI_02.Style = "text-align: right; vertical-align: bottom"
        Me.txtKARI_02.Text = "-999,999,999"
        Me.txtKARI_02.Top = 0!
        Me.txtKARI_02.Width = 0.8125!
        '
        'txtKASI_02
        '
        Me.txtKASI_02.Height = 0.1875!
        Me.txtKASI_02.Left = 8.5625!
        Me.txtKASI_02.Name = "txtKASI_02"
        Me.txtKASI_02.OutputFormat = resources.GetString("txtKASI_02.OutputFormat")
        Me.txtKASI_02.Style = "text-align: right; vertical-align: bottom"
        Me.txtKASI_02.Text = "-999,999,999"
        Me.txtKASI_02.Top = 0!
        Me.txtKASI_02.Width = 0.8125!
        '
        'txtZAN_01
        '
        Me.txtZAN_01.Height = 0.1875!
        Me.txtZAN_01.Left = 4.4375!
        Me.txtZAN_01.Name = "txtZAN_01"
        Me.txtZAN_01.OutputFormat = resources.GetString("txtZAN_01.OutputFormat")
        Me.txtZAN_01.Style = "text-align: right; vertical-align: bottom"
        Me.txtZAN_01.Text = "-999,999,999"
        Me.txtZAN_01.Top = 0!
        Me.txtZAN_01.Width = 0.8125!
        '
        'txtZAN_02
        '
        Me.txtZAN_02.Height = 0.1875!
        Me.txtZAN_02.Left = 9.5!
        Me.txtZAN_02.Name = "txtZAN_02"
        Me.txtZAN_02.OutputFormat = resources.GetString("txtZAN_02.OutputFormat")
        Me.txtZAN_02.Style = "text-align: right; vertical-align: bottom"
        Me.txtZAN_02.Text = "-999,999,999"
        Me.txtZAN_02.Top = 0!
        Me.txtZAN_02.Width = 0.8125!
        '
        'Line1
        '
        Me.Line1.Height = 0.25!
        Me.Line1.Left = 0.4375!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 0.0!
        Me.Line1.X1 = 0.4375!
        Me.Line1.X2 = 0.4375!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0.25!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.4375!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.25!
        Me.Line4.Width = 10.0!
        Me.Line4.X1 = 0.4375!
        Me.Line4.X2 = 10.4375!
        Me.Line4.Y1 = 0.25!
        Me.Line4.Y2 = 0.25!
        '
        'Line5
        '
        Me.Line5.Height = 0.25!
        Me.Line5.Left = 10.4375!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0!
        Me.Line5.Width = 0.0!
        Me.Line5.X1 = 10.4375!
        Me.Line5.X2 = 10.4375!
        Me.Line5.Y1 = 0!
        Me.Line5.Y2 = 0.25!
        '
        'Line9
        '
        Me.Line9.Height = 0.25!
        Me.Line9.Left = 5.4375!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 0!
        Me.Line9.Width = 0.0!
        Me.Line9.X1 = 5.4375!
        Me.Line9.X2 = 5.4375!
        Me.Line9.Y1 = 0!
        Me.Line9.Y2 = 0.25!
        '
        'Line10
        '
        Me.Line10.Height = 0.25!
        Me.Line10.Left = 1.5625!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 0!
        Me.Line10.Width = 0.0!
        Me.Line10.X1 = 1.5625!
        Me.Line10.X2 = 1.5625!
        Me.Line10.Y1 = 0!
        Me.Line10.Y2 = 0.25!
        '
        'Line11
        '
        Me.Line11.Height = 0.25!
        Me.Line11.Left = 2.5!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 0!
        Me.Line11.Width = 0.0!
        Me.Line11.X1 = 2.5!
        Me.Line11.X2 = 2.5!
        Me.Line11.Y1 = 0!
        Me.Line11.Y2 = 0.25!
        '
        'Line12
        '
        Me.Line12.Height = 0.25!
        Me.Line12.Left = 3.4375!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0!
        Me.Line12.Width = 0.0!
        Me.Line12.X1 = 3.4375!
        Me.Line12.X2 = 3.4375!
        Me.Line12.Y1 = 0!
        Me.Line12.Y2 = 0.25!
        '
        'Line13
        '
        Me.Line13.Height = 0.25!
        Me.Line13.Left = 4.375!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 0!
        Me.Line13.Width = 0.0!
        Me.Line13.X1 = 4.375!
        Me.Line13.X2 = 4.375!
        Me.Line13.Y1 = 0!
        Me.Line13.Y2 = 0.25!
        '
        'Line14
        '
        Me.Line14.Height = 0.25!
        Me.Line14.Left = 7.5625!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 0!
        Me.Line14.Width = 0.0!
        Me.Line14.X1 = 7.5625!
        Me.Line14.X2 = 7.5625!
        Me.Line14.Y1 = 0!
        Me.Line14.Y2 = 0.25!
        '
        'Line15
        '
        Me.Line15.Height = 0.25!
        Me.Line15.Left = 6.625!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 0!
        Me.Line15.Width = 0.0!
        Me.Line15.X1 = 6.625!
        Me.Line15.X2 = 6.625!
        Me.Line15.Y1 = 0!
        Me.Line15.Y2 = 0.25!
        '
        'Line16
        '
        Me.Line16.Height = 0.25!
        Me.Line16.Left = 8.5!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 0!
        Me.Line16.Width = 0.0!
        Me.Line16.X1 = 8.5!
        Me.Line16.X2 = 8.5!
        Me.Line16.Y1 = 0!
        Me.Line16.Y2 = 0.25!
        '
        'Line17
        '
        Me.Line17.Height = 0.25!
        Me.Line17.Left = 9.4375!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 0!
        Me.Line17.Width = 0.0!
        Me.Line17.X1 = 9.4375!
        Me.Line17.X2 = 9.4375!
        Me.Line17.Y1 = 0!
        Me.Line17.Y2 = 0.25!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtDate
        '
        Me.txtDate.Height = 0.1875!
        Me.txtDate.Left = 6.073!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Text = "txtDate"
        Me.txtDate.Top = 0.375!
        Me.txtDate.Visible = False
        Me.txtDate.Width = 0.6770001!
        '
        'Rep_04
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.82292!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; " &
                    "color: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSYOGO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblZenZan2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblZan2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblZan1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblZenZan1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDENPYO_HI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDENPYO_TUKI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDENPYO_NEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHiduke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDENPYO_NENGO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNAME_01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZENZAN_01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKARI_01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKASI_01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNAME_02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZENZAN_02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKARI_02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKASI_02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZAN_01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZAN_02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtSYOGO As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblZenZan2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblZan2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtNAME_01 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtZENZAN_01 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtKARI_01 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtKASI_01 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtNAME_02 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtZENZAN_02 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtKARI_02 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtKASI_02 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtZAN_01 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtZAN_02 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblZan1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblZenZan1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtDENPYO_HI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtDENPYO_TUKI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtDENPYO_NEN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHiduke As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtDENPYO_NENGO As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line23 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
