<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Rep_092
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Rep_092))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblKaiinnName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNengo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtJYUSYO = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAITESAKI_NAME = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTINTAI_NEN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtREIKIN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHOSYOUKIN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtKFlg = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblKei = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.txtKisyubi = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKaiinnName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNengo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJYUSYO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAITESAKI_NAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTINTAI_NEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtREIKIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHOSYOUKIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKFlg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKei, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKisyubi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.lblKaiinnName, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.TextBox1, Me.lblNengo, Me.Line1, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line11, Me.Line12, Me.Line13, Me.Line15, Me.Line14, Me.txtKisyubi, Me.Label14})
        Me.PageHeader.Height = 1.375!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label1
        '
        Me.Label1.Height = 0.25!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.25!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 14.25pt"
        Me.Label1.Text = "不動産所得の収入の内訳"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 2.4375!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.1875!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 11.25pt; vertical-align: bottom"
        Me.Label2.Text = "氏名:"
        Me.Label2.Top = 0.5625!
        Me.Label2.Width = 0.375!
        '
        'lblKaiinnName
        '
        Me.lblKaiinnName.Height = 0.1875!
        Me.lblKaiinnName.HyperLink = Nothing
        Me.lblKaiinnName.Left = 0.6875!
        Me.lblKaiinnName.Name = "lblKaiinnName"
        Me.lblKaiinnName.Style = "font-size: 11.25pt; vertical-align: bottom"
        Me.lblKaiinnName.Text = "lblKaiinnName"
        Me.lblKaiinnName.Top = 0.5625!
        Me.lblKaiinnName.Width = 4.1875!
        '
        'Label3
        '
        Me.Label3.Height = 0.375!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.125!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: center; vertical-align: bottom"
        Me.Label3.Text = "貸家貸地等 の 別"
        Me.Label3.Top = 0.9375!
        Me.Label3.Width = 0.625!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.8125!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: center; vertical-align: bottom"
        Me.Label4.Text = "不動産の所在地"
        Me.Label4.Top = 1.0!
        Me.Label4.Width = 2.125!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.0625!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: center; vertical-align: bottom"
        Me.Label5.Text = "賃借人の住所・氏名"
        Me.Label5.Top = 1.0!
        Me.Label5.Width = 1.6875!
        '
        'Label6
        '
        Me.Label6.Height = 0.375!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 4.875!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center; vertical-align: bottom"
        Me.Label6.Text = "賃貸契約期　　　間"
        Me.Label6.Top = 0.9375!
        Me.Label6.Width = 0.6875!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 7.125!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: center; vertical-align: bottom"
        Me.Label7.Text = "年額"
        Me.Label7.Top = 1.1875!
        Me.Label7.Width = 0.875!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 6.75!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: center; vertical-align: bottom"
        Me.Label8.Text = "賃　貸　料"
        Me.Label8.Top = 1.0!
        Me.Label8.Width = 0.9375!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.6875!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: center; vertical-align: bottom"
        Me.Label9.Text = "貸付面積"
        Me.Label9.Top = 1.0!
        Me.Label9.Width = 0.625!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 6.75!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: center; vertical-align: bottom"
        Me.Label10.Text = "本　　年　　中　　の　　収　　入　　金　　額"
        Me.Label10.Top = 0.8125!
        Me.Label10.Width = 2.5!
        '
        'Label11
        '
        Me.Label11.Height = 0.1875!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 6.375!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: center; vertical-align: bottom"
        Me.Label11.Text = "月額"
        Me.Label11.Top = 1.1875!
        Me.Label11.Width = 0.6875!
        '
        'Label12
        '
        Me.Label12.Height = 0.3125!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 8.0625!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: center; vertical-align: bottom"
        Me.Label12.Text = "礼金権利金更新料"
        Me.Label12.Top = 1.0625!
        Me.Label12.Width = 0.75!
        '
        'Label13
        '
        Me.Label13.Height = 0.3125!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 9.0!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center; vertical-align: bottom"
        Me.Label13.Text = "名義書換料そ 　の   他"
        Me.Label13.Top = 1.0625!
        Me.Label13.Width = 0.75!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.3125!
        Me.TextBox1.Left = 9.8125!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "text-align: center; vertical-align: bottom"
        Me.TextBox1.Text = "保証金敷金（期末残高）"
        Me.TextBox1.Top = 0.9375!
        Me.TextBox1.Width = 0.8125!
        '
        'lblNengo
        '
        Me.lblNengo.Height = 0.1875!
        Me.lblNengo.HyperLink = Nothing
        Me.lblNengo.Left = 9.375!
        Me.lblNengo.Name = "lblNengo"
        Me.lblNengo.Style = "font-size: 11.25pt"
        Me.lblNengo.Text = "lblNengo"
        Me.lblNengo.Top = 0.06200001!
        Me.lblNengo.Visible = False
        Me.lblNengo.Width = 1.125!
        '
        'Line1
        '
        Me.Line1.Height = 0.5625!
        Me.Line1.Left = 3.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.8125!
        Me.Line1.Width = 0.0!
        Me.Line1.X1 = 3.0!
        Me.Line1.X2 = 3.0!
        Me.Line1.Y1 = 0.8125!
        Me.Line1.Y2 = 1.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.5625!
        Me.Line2.Left = 4.8125!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.8125!
        Me.Line2.Width = 0.0!
        Me.Line2.X1 = 4.8125!
        Me.Line2.X2 = 4.8125!
        Me.Line2.Y1 = 0.8125!
        Me.Line2.Y2 = 1.375!
        '
        'Line3
        '
        Me.Line3.Height = 0.5625!
        Me.Line3.Left = 5.6875!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.8125!
        Me.Line3.Width = 0.0!
        Me.Line3.X1 = 5.6875!
        Me.Line3.X2 = 5.6875!
        Me.Line3.Y1 = 0.8125!
        Me.Line3.Y2 = 1.375!
        '
        'Line4
        '
        Me.Line4.Height = 0.5625!
        Me.Line4.Left = 0.8125!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.8125!
        Me.Line4.Width = 0.0!
        Me.Line4.X1 = 0.8125!
        Me.Line4.X2 = 0.8125!
        Me.Line4.Y1 = 0.8125!
        Me.Line4.Y2 = 1.375!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.8125!
        Me.Line5.Width = 10.625!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 10.6875!
        Me.Line5.Y1 = 0.8125!
        Me.Line5.Y2 = 0.8125!
        '
        'Line6
        '
        Me.Line6.Height = 0.5625!
        Me.Line6.Left = 6.3125!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.8125!
        Me.Line6.Width = 0.0!
        Me.Line6.X1 = 6.3125!
        Me.Line6.X2 = 6.3125!
        Me.Line6.Y1 = 0.8125!
        Me.Line6.Y2 = 1.375!
        '
        'Line7
        '
        Me.Line7.Height = 0.5625!
        Me.Line7.Left = 9.8125!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.8125!
        Me.Line7.Width = 0.0!
        Me.Line7.X1 = 9.8125!
        Me.Line7.X2 = 9.8125!
        Me.Line7.Y1 = 0.8125!
        Me.Line7.Y2 = 1.375!
        '
        'Line8
        '
        Me.Line8.Height = 0.5625!
        Me.Line8.Left = 10.6875!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.8125!
        Me.Line8.Width = 0.0!
        Me.Line8.X1 = 10.6875!
        Me.Line8.X2 = 10.6875!
        Me.Line8.Y1 = 0.8125!
        Me.Line8.Y2 = 1.375!
        '
        'Line9
        '
        Me.Line9.Height = 0.0!
        Me.Line9.Left = 6.3125!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 1.0!
        Me.Line9.Width = 3.5!
        Me.Line9.X1 = 6.3125!
        Me.Line9.X2 = 9.8125!
        Me.Line9.Y1 = 1.0!
        Me.Line9.Y2 = 1.0!
        '
        'Line10
        '
        Me.Line10.Height = 0.0!
        Me.Line10.Left = 6.3125!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 1.1875!
        Me.Line10.Width = 1.6875!
        Me.Line10.X1 = 6.3125!
        Me.Line10.X2 = 8.0!
        Me.Line10.Y1 = 1.1875!
        Me.Line10.Y2 = 1.1875!
        '
        'Line11
        '
        Me.Line11.Height = 0.375!
        Me.Line11.Left = 8.0!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 1.0!
        Me.Line11.Width = 0.0!
        Me.Line11.X1 = 8.0!
        Me.Line11.X2 = 8.0!
        Me.Line11.Y1 = 1.375!
        Me.Line11.Y2 = 1.0!
        '
        'Line12
        '
        Me.Line12.Height = 0.375!
        Me.Line12.Left = 8.9375!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 1.0!
        Me.Line12.Width = 0.0!
        Me.Line12.X1 = 8.9375!
        Me.Line12.X2 = 8.9375!
        Me.Line12.Y1 = 1.375!
        Me.Line12.Y2 = 1.0!
        '
        'Line13
        '
        Me.Line13.Height = 0.1875!
        Me.Line13.Left = 7.125!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 1.1875!
        Me.Line13.Width = 0.0!
        Me.Line13.X1 = 7.125!
        Me.Line13.X2 = 7.125!
        Me.Line13.Y1 = 1.375!
        Me.Line13.Y2 = 1.1875!
        '
        'Line15
        '
        Me.Line15.Height = 0.5625!
        Me.Line15.Left = 0.0625!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 0.8125!
        Me.Line15.Width = 0.0!
        Me.Line15.X1 = 0.0625!
        Me.Line15.X2 = 0.0625!
        Me.Line15.Y1 = 0.8125!
        Me.Line15.Y2 = 1.375!
        '
        'Line14
        '
        Me.Line14.Height = 0.0!
        Me.Line14.Left = 0.0625!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 1.375!
        Me.Line14.Width = 10.625!
        Me.Line14.X1 = 10.6875!
        Me.Line14.X2 = 0.0625!
        Me.Line14.Y1 = 1.375!
        Me.Line14.Y2 = 1.375!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtJYUSYO, Me.txtAITESAKI_NAME, Me.txtTINTAI_NEN, Me.txtREIKIN, Me.txtHOSYOUKIN, Me.txtKFlg, Me.lblKei, Me.Line16, Me.Line17, Me.Line18, Me.Line19, Me.Line20, Me.Line21, Me.Line22, Me.Line23, Me.Line24, Me.Line25, Me.Line26, Me.Line27})
        Me.Detail.Height = 0.3125!
        Me.Detail.Name = "Detail"
        '
        'txtJYUSYO
        '
        Me.txtJYUSYO.CanGrow = False
        Me.txtJYUSYO.Height = 0.3125!
        Me.txtJYUSYO.Left = 0.8125!
        Me.txtJYUSYO.Name = "txtJYUSYO"
        Me.txtJYUSYO.Style = "vertical-align: middle"
        Me.txtJYUSYO.Text = "あいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえお"
        Me.txtJYUSYO.Top = 0.0!
        Me.txtJYUSYO.Width = 2.125!
        '
        'txtAITESAKI_NAME
        '
        Me.txtAITESAKI_NAME.CanGrow = False
        Me.txtAITESAKI_NAME.Height = 0.3125!
        Me.txtAITESAKI_NAME.Left = 3.0625!
        Me.txtAITESAKI_NAME.Name = "txtAITESAKI_NAME"
        Me.txtAITESAKI_NAME.Style = "vertical-align: middle"
        Me.txtAITESAKI_NAME.Text = "あいうえおあいうえおあいうえおあいうえお"
        Me.txtAITESAKI_NAME.Top = 0.0!
        Me.txtAITESAKI_NAME.Width = 1.75!
        '
        'txtTINTAI_NEN
        '
        Me.txtTINTAI_NEN.Height = 0.1875!
        Me.txtTINTAI_NEN.Left = 7.125!
        Me.txtTINTAI_NEN.Name = "txtTINTAI_NEN"
        Me.txtTINTAI_NEN.OutputFormat = resources.GetString("txtTINTAI_NEN.OutputFormat")
        Me.txtTINTAI_NEN.Style = "text-align: right"
        Me.txtTINTAI_NEN.Text = "999,999,999"
        Me.txtTINTAI_NEN.Top = 0.0625!
        Me.txtTINTAI_NEN.Width = 0.875!
        '
        'txtREIKIN
        '
        Me.txtREIKIN.Height = 0.1875!
        Me.txtREIKIN.Left = 8.0!
        Me.txtREIKIN.Name = "txtREIKIN"
        Me.txtREIKIN.OutputFormat = resources.GetString("txtREIKIN.OutputFormat")
        Me.txtREIKIN.Style = "text-align: right"
        Me.txtREIKIN.Text = "TextBox4"
        Me.txtREIKIN.Top = 0.0625!
        Me.txtREIKIN.Width = 0.875!
        '
        'txtHOSYOUKIN
        '
        Me.txtHOSYOUKIN.Height = 0.1875!
        Me.txtHOSYOUKIN.Left = 9.8125!
        Me.txtHOSYOUKIN.Name = "txtHOSYOUKIN"
        Me.txtHOSYOUKIN.OutputFormat = resources.GetString("txtHOSYOUKIN.OutputFormat")
        Me.txtHOSYOUKIN.Style = "text-align: right"
        Me.txtHOSYOUKIN.Text = "TextBox4"
        Me.txtHOSYOUKIN.Top = 0.0625!
        Me.txtHOSYOUKIN.Width = 0.875!
        '
        'txtKFlg
        '
        Me.txtKFlg.Height = 0.1875!
        Me.txtKFlg.Left = 5.125!
        Me.txtKFlg.Name = "txtKFlg"
        Me.txtKFlg.Text = "TextBox2"
        Me.txtKFlg.Top = 0.0!
        Me.txtKFlg.Visible = False
        Me.txtKFlg.Width = 0.25!
        '
        'lblKei
        '
        Me.lblKei.Height = 0.1875!
        Me.lblKei.HyperLink = Nothing
        Me.lblKei.Left = 0.3125!
        Me.lblKei.Name = "lblKei"
        Me.lblKei.Style = ""
        Me.lblKei.Text = "計"
        Me.lblKei.Top = 0.0625!
        Me.lblKei.Width = 0.1875!
        '
        'Line16
        '
        Me.Line16.Height = 0.313!
        Me.Line16.Left = 10.6875!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 0.0!
        Me.Line16.Width = 0.0!
        Me.Line16.X1 = 10.6875!
        Me.Line16.X2 = 10.6875!
        Me.Line16.Y1 = 0.0!
        Me.Line16.Y2 = 0.313!
        '
        'Line17
        '
        Me.Line17.Height = 0.3125!
        Me.Line17.Left = 9.8125!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 0.0!
        Me.Line17.Width = 0.0!
        Me.Line17.X1 = 9.8125!
        Me.Line17.X2 = 9.8125!
        Me.Line17.Y1 = 0.0!
        Me.Line17.Y2 = 0.3125!
        '
        'Line18
        '
        Me.Line18.Height = 0.3125!
        Me.Line18.Left = 8.9375!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0.0!
        Me.Line18.Width = 0.0!
        Me.Line18.X1 = 8.9375!
        Me.Line18.X2 = 8.9375!
        Me.Line18.Y1 = 0.0!
        Me.Line18.Y2 = 0.3125!
        '
        'Line19
        '
        Me.Line19.Height = 0.3125!
        Me.Line19.Left = 8.0!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 0.0!
        Me.Line19.Width = 0.0!
        Me.Line19.X1 = 8.0!
        Me.Line19.X2 = 8.0!
        Me.Line19.Y1 = 0.0!
        Me.Line19.Y2 = 0.3125!
        '
        'Line20
        '
        Me.Line20.Height = 0.3125!
        Me.Line20.Left = 7.125!
        Me.Line20.LineWeight = 1.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 0.0!
        Me.Line20.Width = 0.0!
        Me.Line20.X1 = 7.125!
        Me.Line20.X2 = 7.125!
        Me.Line20.Y1 = 0.0!
        Me.Line20.Y2 = 0.3125!
        '
        'Line21
        '
        Me.Line21.Height = 0.3125!
        Me.Line21.Left = 6.3125!
        Me.Line21.LineWeight = 1.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 0.0!
        Me.Line21.Width = 0.0!
        Me.Line21.X1 = 6.3125!
        Me.Line21.X2 = 6.3125!
        Me.Line21.Y1 = 0.0!
        Me.Line21.Y2 = 0.3125!
        '
        'Line22
        '
        Me.Line22.Height = 0.3125!
        Me.Line22.Left = 5.6875!
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 0.0!
        Me.Line22.Width = 0.0!
        Me.Line22.X1 = 5.6875!
        Me.Line22.X2 = 5.6875!
        Me.Line22.Y1 = 0.0!
        Me.Line22.Y2 = 0.3125!
        '
        'Line23
        '
        Me.Line23.Height = 0.3125!
        Me.Line23.Left = 4.8125!
        Me.Line23.LineWeight = 1.0!
        Me.Line23.Name = "Line23"
        Me.Line23.Top = 0.0!
        Me.Line23.Width = 0.0!
        Me.Line23.X1 = 4.8125!
        Me.Line23.X2 = 4.8125!
        Me.Line23.Y1 = 0.0!
        Me.Line23.Y2 = 0.3125!
        '
        'Line24
        '
        Me.Line24.Height = 0.0!
        Me.Line24.Left = 0.0625!
        Me.Line24.LineWeight = 1.0!
        Me.Line24.Name = "Line24"
        Me.Line24.Top = 0.3125!
        Me.Line24.Width = 10.625!
        Me.Line24.X1 = 0.0625!
        Me.Line24.X2 = 10.6875!
        Me.Line24.Y1 = 0.3125!
        Me.Line24.Y2 = 0.3125!
        '
        'Line25
        '
        Me.Line25.Height = 0.3125!
        Me.Line25.Left = 3.0!
        Me.Line25.LineWeight = 1.0!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 0.0!
        Me.Line25.Width = 0.0!
        Me.Line25.X1 = 3.0!
        Me.Line25.X2 = 3.0!
        Me.Line25.Y1 = 0.0!
        Me.Line25.Y2 = 0.3125!
        '
        'Line26
        '
        Me.Line26.Height = 0.3125!
        Me.Line26.Left = 0.8125!
        Me.Line26.LineWeight = 1.0!
        Me.Line26.Name = "Line26"
        Me.Line26.Top = 0.0!
        Me.Line26.Width = 0.0!
        Me.Line26.X1 = 0.8125!
        Me.Line26.X2 = 0.8125!
        Me.Line26.Y1 = 0.0!
        Me.Line26.Y2 = 0.3125!
        '
        'Line27
        '
        Me.Line27.Height = 0.3125!
        Me.Line27.Left = 0.0625!
        Me.Line27.LineWeight = 1.0!
        Me.Line27.Name = "Line27"
        Me.Line27.Top = 0.0!
        Me.Line27.Width = 0.0!
        Me.Line27.X1 = 0.0625!
        Me.Line27.X2 = 0.0625!
        Me.Line27.Y1 = 0.0!
        Me.Line27.Y2 = 0.3125!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtKisyubi
        '
        Me.txtKisyubi.Height = 0.1875!
        Me.txtKisyubi.Left = 9.521001!
        Me.txtKisyubi.Name = "txtKisyubi"
        Me.txtKisyubi.Style = "font-size: 11.25pt; text-align: right; ddo-char-set: 1"
        Me.txtKisyubi.Text = "txtKisyubi"
        Me.txtKisyubi.Top = 0.312!
        Me.txtKisyubi.Width = 0.6770001!
        '
        'Label14
        '
        Me.Label14.Height = 0.1875!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 10.198!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 11.25pt"
        Me.Label14.Text = "年度"
        Me.Label14.Top = 0.312!
        Me.Label14.Width = 0.427!
        '
        'Rep_092
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.78125!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color" &
            ": Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKaiinnName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNengo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJYUSYO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAITESAKI_NAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTINTAI_NEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtREIKIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHOSYOUKIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKFlg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKei, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKisyubi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblKaiinnName As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtJYUSYO As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAITESAKI_NAME As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtTINTAI_NEN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtREIKIN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHOSYOUKIN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblNengo As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtKFlg As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblKei As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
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
    Friend WithEvents Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line27 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtKisyubi As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
