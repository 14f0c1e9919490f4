<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Rep_05
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    '以下のプロシージャは ActiveReports デザイナで必要です。
    'ActiveReports デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Rep_05))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTuki1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTuki2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTuki3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTuki4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTuki5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTuki6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTuki7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTuki8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNengou = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSyougou = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.KAMOKU = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.KIN3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.KIN2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.KIN4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.KIN1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.KIN5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.KIN6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.KIN7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.KIN8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.LineTate1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.LineTate2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.LineYoko = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuki1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuki2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuki3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuki4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuki5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuki6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuki7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuki8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNengou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSyougou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KAMOKU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KIN3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KIN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KIN4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KIN1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KIN5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KIN6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KIN7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KIN8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.lblTuki1, Me.lblTuki2, Me.lblTuki3, Me.lblTuki4, Me.lblTuki5, Me.lblTuki6, Me.lblTuki7, Me.lblTuki8, Me.lblNengou, Me.Line12, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Line17, Me.Line18, Me.Line19, Me.Line20, Me.Line21, Me.Line22, Me.Line23, Me.lblSyougou})
        Me.PageHeader.Height = 0.8229167!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label1
        '
        Me.Label1.Height = 0.25!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 4.125!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 12pt"
        Me.Label1.Text = "月別収支集計表"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 1.4375!
        '
        'Label2
        '
        Me.Label2.Height = 0.25!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.3125!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; vertical-align: bottom"
        Me.Label2.Text = "商号:"
        Me.Label2.Top = 0.3125!
        Me.Label2.Width = 0.4375!
        '
        'lblTuki1
        '
        Me.lblTuki1.Height = 0.16!
        Me.lblTuki1.HyperLink = Nothing
        Me.lblTuki1.Left = 2.875!
        Me.lblTuki1.Name = "lblTuki1"
        Me.lblTuki1.Style = "text-align: center; vertical-align: top"
        Me.lblTuki1.Text = "Label3"
        Me.lblTuki1.Top = 0.625!
        Me.lblTuki1.Width = 0.8125!
        '
        'lblTuki2
        '
        Me.lblTuki2.Height = 0.16!
        Me.lblTuki2.HyperLink = Nothing
        Me.lblTuki2.Left = 3.8125!
        Me.lblTuki2.Name = "lblTuki2"
        Me.lblTuki2.Style = "text-align: center; vertical-align: top"
        Me.lblTuki2.Text = "Label3"
        Me.lblTuki2.Top = 0.625!
        Me.lblTuki2.Width = 0.8125!
        '
        'lblTuki3
        '
        Me.lblTuki3.Height = 0.16!
        Me.lblTuki3.HyperLink = Nothing
        Me.lblTuki3.Left = 4.75!
        Me.lblTuki3.Name = "lblTuki3"
        Me.lblTuki3.Style = "text-align: center; vertical-align: top"
        Me.lblTuki3.Text = "Label3"
        Me.lblTuki3.Top = 0.625!
        Me.lblTuki3.Width = 0.8125!
        '
        'lblTuki4
        '
        Me.lblTuki4.Height = 0.16!
        Me.lblTuki4.HyperLink = Nothing
        Me.lblTuki4.Left = 5.6875!
        Me.lblTuki4.Name = "lblTuki4"
        Me.lblTuki4.Style = "text-align: center; vertical-align: top"
        Me.lblTuki4.Text = "Label3"
        Me.lblTuki4.Top = 0.625!
        Me.lblTuki4.Width = 0.8125!
        '
        'lblTuki5
        '
        Me.lblTuki5.Height = 0.16!
        Me.lblTuki5.HyperLink = Nothing
        Me.lblTuki5.Left = 6.625!
        Me.lblTuki5.Name = "lblTuki5"
        Me.lblTuki5.Style = "text-align: center; vertical-align: top"
        Me.lblTuki5.Text = "Label3"
        Me.lblTuki5.Top = 0.625!
        Me.lblTuki5.Width = 0.8125!
        '
        'lblTuki6
        '
        Me.lblTuki6.Height = 0.16!
        Me.lblTuki6.HyperLink = Nothing
        Me.lblTuki6.Left = 7.5625!
        Me.lblTuki6.Name = "lblTuki6"
        Me.lblTuki6.Style = "text-align: center; vertical-align: middle"
        Me.lblTuki6.Text = "Label3"
        Me.lblTuki6.Top = 0.625!
        Me.lblTuki6.Width = 0.8125!
        '
        'lblTuki7
        '
        Me.lblTuki7.Height = 0.16!
        Me.lblTuki7.HyperLink = Nothing
        Me.lblTuki7.Left = 8.5!
        Me.lblTuki7.Name = "lblTuki7"
        Me.lblTuki7.Style = "text-align: center; vertical-align: top"
        Me.lblTuki7.Text = "中間計"
        Me.lblTuki7.Top = 0.625!
        Me.lblTuki7.Width = 0.8125!
        '
        'lblTuki8
        '
        Me.lblTuki8.Height = 0.16!
        Me.lblTuki8.HyperLink = Nothing
        Me.lblTuki8.Left = 9.4375!
        Me.lblTuki8.Name = "lblTuki8"
        Me.lblTuki8.Style = "text-align: center; vertical-align: top"
        Me.lblTuki8.Text = "合計"
        Me.lblTuki8.Top = 0.625!
        Me.lblTuki8.Width = 0.8125!
        '
        'lblNengou
        '
        Me.lblNengou.Height = 0.1875!
        Me.lblNengou.HyperLink = Nothing
        Me.lblNengou.Left = 9.375!
        Me.lblNengou.Name = "lblNengou"
        Me.lblNengou.Style = "text-align: right"
        Me.lblNengou.Text = "lblNengou"
        Me.lblNengou.Top = 0.375!
        Me.lblNengou.Width = 1.0!
        '
        'Line12
        '
        Me.Line12.Height = 0!
        Me.Line12.Left = 0.3125!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0.625!
        Me.Line12.Width = 10.0625!
        Me.Line12.X1 = 0.3125!
        Me.Line12.X2 = 10.375!
        Me.Line12.Y1 = 0.625!
        Me.Line12.Y2 = 0.625!
        '
        'Line13
        '
        Me.Line13.Height = 0.1875!
        Me.Line13.Left = 10.375!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 0.625!
        Me.Line13.Width = 0!
        Me.Line13.X1 = 10.375!
        Me.Line13.X2 = 10.375!
        Me.Line13.Y1 = 0.625!
        Me.Line13.Y2 = 0.8125!
        '
        'Line14
        '
        Me.Line14.Height = 0.1875!
        Me.Line14.Left = 9.375!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 0.625!
        Me.Line14.Width = 0!
        Me.Line14.X1 = 9.375!
        Me.Line14.X2 = 9.375!
        Me.Line14.Y1 = 0.625!
        Me.Line14.Y2 = 0.8125!
        '
        'Line15
        '
        Me.Line15.Height = 0!
        Me.Line15.Left = 0.3125!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 0.8125!
        Me.Line15.Width = 10.0625!
        Me.Line15.X1 = 0.3125!
        Me.Line15.X2 = 10.375!
        Me.Line15.Y1 = 0.8125!
        Me.Line15.Y2 = 0.8125!
        '
        'Line16
        '
        Me.Line16.Height = 0.1875!
        Me.Line16.Left = 0.3125!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 0.625!
        Me.Line16.Width = 0!
        Me.Line16.X1 = 0.3125!
        Me.Line16.X2 = 0.3125!
        Me.Line16.Y1 = 0.625!
        Me.Line16.Y2 = 0.8125!
        '
        'Line17
        '
        Me.Line17.Height = 0.1875!
        Me.Line17.Left = 8.4375!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 0.625!
        Me.Line17.Width = 0!
        Me.Line17.X1 = 8.4375!
        Me.Line17.X2 = 8.4375!
        Me.Line17.Y1 = 0.625!
        Me.Line17.Y2 = 0.8125!
        '
        'Line18
        '
        Me.Line18.Height = 0.1875!
        Me.Line18.Left = 7.5!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0.625!
        Me.Line18.Width = 0!
        Me.Line18.X1 = 7.5!
        Me.Line18.X2 = 7.5!
        Me.Line18.Y1 = 0.625!
        Me.Line18.Y2 = 0.8125!
        '
        'Line19
        '
        Me.Line19.Height = 0.1875!
        Me.Line19.Left = 6.5625!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 0.625!
        Me.Line19.Width = 0!
        Me.Line19.X1 = 6.5625!
        Me.Line19.X2 = 6.5625!
        Me.Line19.Y1 = 0.625!
        Me.Line19.Y2 = 0.8125!
        '
        'Line20
        '
        Me.Line20.Height = 0.1875!
        Me.Line20.Left = 5.625!
        Me.Line20.LineWeight = 1.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 0.625!
        Me.Line20.Width = 0!
        Me.Line20.X1 = 5.625!
        Me.Line20.X2 = 5.625!
        Me.Line20.Y1 = 0.625!
        Me.Line20.Y2 = 0.8125!
        '
        'Line21
        '
        Me.Line21.Height = 0.1875!
        Me.Line21.Left = 4.6875!
        Me.Line21.LineWeight = 1.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 0.625!
        Me.Line21.Width = 0!
        Me.Line21.X1 = 4.6875!
        Me.Line21.X2 = 4.6875!
        Me.Line21.Y1 = 0.625!
        Me.Line21.Y2 = 0.8125!
        '
        'Line22
        '
        Me.Line22.Height = 0.1875!
        Me.Line22.Left = 3.75!
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 0.625!
        Me.Line22.Width = 0!
        Me.Line22.X1 = 3.75!
        Me.Line22.X2 = 3.75!
        Me.Line22.Y1 = 0.625!
        Me.Line22.Y2 = 0.8125!
        '
        'Line23
        '
        Me.Line23.Height = 0.1875!
        Me.Line23.Left = 2.8125!
        Me.Line23.LineWeight = 1.0!
        Me.Line23.Name = "Line23"
        Me.Line23.Top = 0.625!
        Me.Line23.Width = 0!
        Me.Line23.X1 = 2.8125!
        Me.Line23.X2 = 2.8125!
        Me.Line23.Y1 = 0.625!
        Me.Line23.Y2 = 0.8125!
        '
        'lblSyougou
        '
        Me.lblSyougou.Height = 0.25!
        Me.lblSyougou.HyperLink = Nothing
        Me.lblSyougou.Left = 0.875!
        Me.lblSyougou.Name = "lblSyougou"
        Me.lblSyougou.Style = "font-size: 9.75pt; vertical-align: bottom"
        Me.lblSyougou.Text = "Label3"
        Me.lblSyougou.Top = 0.3125!
        Me.lblSyougou.Width = 3.5!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.KAMOKU, Me.KIN3, Me.KIN2, Me.KIN4, Me.KIN1, Me.KIN5, Me.KIN6, Me.KIN7, Me.KIN8, Me.lblTate, Me.LineTate1, Me.LineTate2, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line11, Me.LineYoko})
        Me.Detail.Height = 0.16!
        Me.Detail.Name = "Detail"
        '
        'KAMOKU
        '
        Me.KAMOKU.Height = 0.16!
        Me.KAMOKU.Left = 1.1875!
        Me.KAMOKU.Name = "KAMOKU"
        Me.KAMOKU.Style = "vertical-align: bottom"
        Me.KAMOKU.Text = "あいうえおかきくけこあいう"
        Me.KAMOKU.Top = 0.0!
        Me.KAMOKU.Width = 1.5625!
        '
        'KIN3
        '
        Me.KIN3.Height = 0.14!
        Me.KIN3.Left = 4.75!
        Me.KIN3.Name = "KIN3"
        Me.KIN3.OutputFormat = resources.GetString("KIN3.OutputFormat")
        Me.KIN3.Style = "text-align: right; vertical-align: bottom"
        Me.KIN3.Text = "-999,999,999"
        Me.KIN3.Top = 0.0!
        Me.KIN3.Width = 0.8125!
        '
        'KIN2
        '
        Me.KIN2.Height = 0.14!
        Me.KIN2.Left = 3.8125!
        Me.KIN2.Name = "KIN2"
        Me.KIN2.OutputFormat = resources.GetString("KIN2.OutputFormat")
        Me.KIN2.Style = "text-align: right; vertical-align: bottom"
        Me.KIN2.Text = "-999,999,999"
        Me.KIN2.Top = 0.0!
        Me.KIN2.Width = 0.8125!
        '
        'KIN4
        '
        Me.KIN4.Height = 0.14!
        Me.KIN4.Left = 5.6875!
        Me.KIN4.Name = "KIN4"
        Me.KIN4.OutputFormat = resources.GetString("KIN4.OutputFormat")
        Me.KIN4.Style = "text-align: right; vertical-align: bottom"
        Me.KIN4.Text = "-999,999,999"
        Me.KIN4.Top = 0.0!
        Me.KIN4.Width = 0.8125!
        '
        'KIN1
        '
        Me.KIN1.Height = 0.14!
        Me.KIN1.Left = 2.875!
        Me.KIN1.Name = "KIN1"
        Me.KIN1.OutputFormat = resources.GetString("KIN1.OutputFormat")
        Me.KIN1.Style = "text-align: right; vertical-align: bottom"
        Me.KIN1.Text = "-999,999,999"
        Me.KIN1.Top = 0.0!
        Me.KIN1.Width = 0.8125!
        '
        'KIN5
        '
        Me.KIN5.Height = 0.14!
        Me.KIN5.Left = 6.625!
        Me.KIN5.Name = "KIN5"
        Me.KIN5.OutputFormat = resources.GetString("KIN5.OutputFormat")
        Me.KIN5.Style = "text-align: right; vertical-align: bottom"
        Me.KIN5.Text = "-999,999,999"
        Me.KIN5.Top = 0.0!
        Me.KIN5.Width = 0.8125!
        '
        'KIN6
        '
        Me.KIN6.Height = 0.14!
        Me.KIN6.Left = 7.5625!
        Me.KIN6.Name = "KIN6"
        Me.KIN6.OutputFormat = resources.GetString("KIN6.OutputFormat")
        Me.KIN6.Style = "text-align: right; vertical-align: bottom"
        Me.KIN6.Text = "-999,999,999"
        Me.KIN6.Top = 0.0!
        Me.KIN6.Width = 0.8125!
        '
        'KIN7
        '
        Me.KIN7.Height = 0.14!
        Me.KIN7.Left = 8.5!
        Me.KIN7.Name = "KIN7"
        Me.KIN7.OutputFormat = resources.GetString("KIN7.OutputFormat")
        Me.KIN7.Style = "text-align: right; vertical-align: bottom"
        Me.KIN7.Text = "-999,999,999"
        Me.KIN7.Top = 0.0!
        Me.KIN7.Width = 0.8125!
        '
        'KIN8
        '
        Me.KIN8.Height = 0.14!
        Me.KIN8.Left = 9.4375!
        Me.KIN8.Name = "KIN8"
        Me.KIN8.OutputFormat = resources.GetString("KIN8.OutputFormat")
        Me.KIN8.Style = "text-align: right; vertical-align: bottom"
        Me.KIN8.Text = "-999,999,999"
        Me.KIN8.Top = 0.0!
        Me.KIN8.Width = 0.8125!
        '
        'lblTate
        '
        Me.lblTate.Height = 0.16!
        Me.lblTate.HyperLink = Nothing
        Me.lblTate.Left = 0.4375!
        Me.lblTate.Name = "lblTate"
        Me.lblTate.Style = "vertical-align: bottom"
        Me.lblTate.Text = "Label3"
        Me.lblTate.Top = 0.0!
        Me.lblTate.Width = 0.625!
        '
        'LineTate1
        '
        Me.LineTate1.Height = 0.16!
        Me.LineTate1.Left = 0.3125!
        Me.LineTate1.LineWeight = 1.0!
        Me.LineTate1.Name = "LineTate1"
        Me.LineTate1.Top = 0.0!
        Me.LineTate1.Width = 0!
        Me.LineTate1.X1 = 0.3125!
        Me.LineTate1.X2 = 0.3125!
        Me.LineTate1.Y1 = 0.0!
        Me.LineTate1.Y2 = 0.16!
        '
        'LineTate2
        '
        Me.LineTate2.Height = 0.16!
        Me.LineTate2.Left = 1.125!
        Me.LineTate2.LineWeight = 1.0!
        Me.LineTate2.Name = "LineTate2"
        Me.LineTate2.Top = 0.0!
        Me.LineTate2.Width = 0!
        Me.LineTate2.X1 = 1.125!
        Me.LineTate2.X2 = 1.125!
        Me.LineTate2.Y1 = 0.0!
        Me.LineTate2.Y2 = 0.16!
        '
        'Line3
        '
        Me.Line3.Height = 0.16!
        Me.Line3.Left = 2.8125!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0!
        Me.Line3.Width = 0!
        Me.Line3.X1 = 2.8125!
        Me.Line3.X2 = 2.8125!
        Me.Line3.Y1 = 0.0!
        Me.Line3.Y2 = 0.16!
        '
        'Line4
        '
        Me.Line4.Height = 0.16!
        Me.Line4.Left = 8.4375!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0!
        Me.Line4.Width = 0!
        Me.Line4.X1 = 8.4375!
        Me.Line4.X2 = 8.4375!
        Me.Line4.Y1 = 0.0!
        Me.Line4.Y2 = 0.16!
        '
        'Line5
        '
        Me.Line5.Height = 0.16!
        Me.Line5.Left = 10.375!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.0!
        Me.Line5.Width = 0!
        Me.Line5.X1 = 10.375!
        Me.Line5.X2 = 10.375!
        Me.Line5.Y1 = 0.0!
        Me.Line5.Y2 = 0.16!
        '
        'Line6
        '
        Me.Line6.Height = 0.16!
        Me.Line6.Left = 9.375!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.0!
        Me.Line6.Width = 0!
        Me.Line6.X1 = 9.375!
        Me.Line6.X2 = 9.375!
        Me.Line6.Y1 = 0.0!
        Me.Line6.Y2 = 0.16!
        '
        'Line7
        '
        Me.Line7.Height = 0.16!
        Me.Line7.Left = 7.5!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.0!
        Me.Line7.Width = 0!
        Me.Line7.X1 = 7.5!
        Me.Line7.X2 = 7.5!
        Me.Line7.Y1 = 0.0!
        Me.Line7.Y2 = 0.16!
        '
        'Line8
        '
        Me.Line8.Height = 0.16!
        Me.Line8.Left = 6.5625!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.0!
        Me.Line8.Width = 0!
        Me.Line8.X1 = 6.5625!
        Me.Line8.X2 = 6.5625!
        Me.Line8.Y1 = 0.0!
        Me.Line8.Y2 = 0.16!
        '
        'Line9
        '
        Me.Line9.Height = 0.16!
        Me.Line9.Left = 5.625!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 0.0!
        Me.Line9.Width = 0!
        Me.Line9.X1 = 5.625!
        Me.Line9.X2 = 5.625!
        Me.Line9.Y1 = 0.0!
        Me.Line9.Y2 = 0.16!
        '
        'Line10
        '
        Me.Line10.Height = 0.16!
        Me.Line10.Left = 4.6875!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 0.0!
        Me.Line10.Width = 0!
        Me.Line10.X1 = 4.6875!
        Me.Line10.X2 = 4.6875!
        Me.Line10.Y1 = 0.0!
        Me.Line10.Y2 = 0.16!
        '
        'Line11
        '
        Me.Line11.Height = 0.16!
        Me.Line11.Left = 3.75!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 0.0!
        Me.Line11.Width = 0!
        Me.Line11.X1 = 3.75!
        Me.Line11.X2 = 3.75!
        Me.Line11.Y1 = 0.0!
        Me.Line11.Y2 = 0.16!
        '
        'LineYoko
        '
        Me.LineYoko.Height = 0!
        Me.LineYoko.Left = 0.3125!
        Me.LineYoko.LineWeight = 1.0!
        Me.LineYoko.Name = "LineYoko"
        Me.LineYoko.Top = 0.16!
        Me.LineYoko.Width = 10.0625!
        Me.LineYoko.X1 = 0.3125!
        Me.LineYoko.X2 = 10.375!
        Me.LineYoko.Y1 = 0.16!
        Me.LineYoko.Y2 = 0.16!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'Rep_05
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.625!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color:" &
            " Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuki1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuki2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuki3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuki4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuki5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuki6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuki7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuki8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNengou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSyougou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KAMOKU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KIN3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KIN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KIN4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KIN1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KIN5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KIN6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KIN7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KIN8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents KAMOKU As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents KIN3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents KIN2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents KIN4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents KIN1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents KIN5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents KIN6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents KIN7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents KIN8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblTate As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTuki1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTuki2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTuki3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTuki4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTuki5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTuki6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTuki7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTuki8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblNengou As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents LineTate1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents LineTate2 As GrapeCity.ActiveReports.SectionReportModel.Line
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
    Friend WithEvents LineYoko As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents lblSyougou As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
