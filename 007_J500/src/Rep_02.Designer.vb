<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rep_02
    Inherits GrapeCity.ActiveReports.SectionReport

    'REPORT はコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'GrapeCity.ActiveReports デザイナーで必要です。
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    'メモ: 以下のプロシージャは GrapeCity.ActiveReports デザイナーで必要です。
    'このコードは GrapeCity.ActiveReports デザイナーを使用して変更できます。
    'コード エディタを使って変更しないで下さい。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Rep_02))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitle1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNen = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHiduke = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTekiyou = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAitekamoku = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblKarikata = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblKasikata = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblZandaka = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblKurikosi = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHojyokamoku = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOyakamoku = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSyougou = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblZeikubun = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAOIRO_REP_02_NENGOU = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAOIRO_REP_02_KURIKOSI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtAOIRO_REP_02_DENPYO_NEN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblTuki = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHi = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAOIRO_REP_02_KAMOKUCD_WORK = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAOIRO_REP_02_KAMOKUMEI_WORK = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.KFLG = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtAOIRO_REP_02_AITE_NAME = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAOIRO_REP_02_DENPYO_HI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAOIRO_REP_02_DENPYO_TUKI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAOIRO_REP_02_NYUUKIN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAOIRO_REP_02_SYUKKINN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAOIRO_REP_02_TEKIYOU_NAME = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAOIRO_REP_02_ZANDAKA = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAOIRO_REP_02_ZEI_KUBUN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAOIRO_REP_02_KEIGENZEIRITU_NAME = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtKisyuBi = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHiduke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTekiyou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAitekamoku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKarikata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKasikata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblZandaka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKurikosi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHojyokamoku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOyakamoku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSyougou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblZeikubun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_NENGOU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_KURIKOSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_DENPYO_NEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_KAMOKUCD_WORK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_KAMOKUMEI_WORK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KFLG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_AITE_NAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_DENPYO_HI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_DENPYO_TUKI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_NYUUKIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_SYUKKINN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_TEKIYOU_NAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_ZANDAKA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_ZEI_KUBUN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAOIRO_REP_02_KEIGENZEIRITU_NAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKisyuBi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle1, Me.lblNen, Me.lblHiduke, Me.lblTekiyou, Me.lblAitekamoku, Me.lblKarikata, Me.lblKasikata, Me.lblZandaka, Me.lblPageTitle, Me.lblTitle2, Me.lblPage, Me.lblKurikosi, Me.Label1, Me.lblHojyokamoku, Me.lblOyakamoku, Me.lblTitle3, Me.lblSyougou, Me.lblZeikubun, Me.txtAOIRO_REP_02_NENGOU, Me.txtAOIRO_REP_02_KURIKOSI, Me.Line3, Me.Line4, Me.txtAOIRO_REP_02_DENPYO_NEN, Me.txtKisyuBi, Me.Label3})
        Me.PageHeader.Height = 1.822917!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitle1
        '
        Me.lblTitle1.Height = 0.2951389!
        Me.lblTitle1.HyperLink = Nothing
        Me.lblTitle1.Left = 0.0!
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Style = "font-family: ＭＳ Ｐゴシック; font-size: 14.25pt; font-weight: bold; text-align: cent" &
    "er"
        Me.lblTitle1.Text = "補  助  元  帳"
        Me.lblTitle1.Top = 0.09861111!
        Me.lblTitle1.Width = 7.184722!
        '
        'lblNen
        '
        Me.lblNen.Height = 0.1479167!
        Me.lblNen.HyperLink = Nothing
        Me.lblNen.Left = 6.150888!
        Me.lblNen.Name = "lblNen"
        Me.lblNen.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt"
        Me.lblNen.Text = "年"
        Me.lblNen.Top = 0.394!
        Me.lblNen.Visible = False
        Me.lblNen.Width = 0.1972222!
        '
        'lblHiduke
        '
        Me.lblHiduke.Height = 0.1972222!
        Me.lblHiduke.HyperLink = Nothing
        Me.lblHiduke.Left = 0.04930555!
        Me.lblHiduke.Name = "lblHiduke"
        Me.lblHiduke.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt; text-align: center"
        Me.lblHiduke.Text = "〔日  付〕"
        Me.lblHiduke.Top = 1.427083!
        Me.lblHiduke.Width = 0.6930556!
        '
        'lblTekiyou
        '
        Me.lblTekiyou.Height = 0.1972222!
        Me.lblTekiyou.HyperLink = Nothing
        Me.lblTekiyou.Left = 0.7875!
        Me.lblTekiyou.Name = "lblTekiyou"
        Me.lblTekiyou.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt"
        Me.lblTekiyou.Text = "〔摘                  要〕"
        Me.lblTekiyou.Top = 1.427083!
        Me.lblTekiyou.Width = 1.525694!
        '
        'lblAitekamoku
        '
        Me.lblAitekamoku.Height = 0.1972222!
        Me.lblAitekamoku.HyperLink = Nothing
        Me.lblAitekamoku.Left = 3.198611!
        Me.lblAitekamoku.Name = "lblAitekamoku"
        Me.lblAitekamoku.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt"
        Me.lblAitekamoku.Text = "〔相  手  科  目〕"
        Me.lblAitekamoku.Top = 1.427083!
        Me.lblAitekamoku.Width = 1.033333!
        '
        'lblKarikata
        '
        Me.lblKarikata.Height = 0.1972222!
        Me.lblKarikata.HyperLink = Nothing
        Me.lblKarikata.Left = 4.527778!
        Me.lblKarikata.Name = "lblKarikata"
        Me.lblKarikata.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt"
        Me.lblKarikata.Text = "〔借        方〕"
        Me.lblKarikata.Top = 1.427083!
        Me.lblKarikata.Width = 0.7875!
        '
        'lblKasikata
        '
        Me.lblKasikata.Height = 0.1972222!
        Me.lblKasikata.HyperLink = Nothing
        Me.lblKasikata.Left = 5.413195!
        Me.lblKasikata.Name = "lblKasikata"
        Me.lblKasikata.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt"
        Me.lblKasikata.Text = "〔貸        方〕"
        Me.lblKasikata.Top = 1.427083!
        Me.lblKasikata.Width = 0.8861111!
        '
        'lblZandaka
        '
        Me.lblZandaka.Height = 0.1972222!
        Me.lblZandaka.HyperLink = Nothing
        Me.lblZandaka.Left = 6.25!
        Me.lblZandaka.Name = "lblZandaka"
        Me.lblZandaka.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt"
        Me.lblZandaka.Text = "〔残        高〕"
        Me.lblZandaka.Top = 1.427083!
        Me.lblZandaka.Width = 0.8368056!
        '
        'lblPageTitle
        '
        Me.lblPageTitle.Height = 0.16!
        Me.lblPageTitle.HyperLink = Nothing
        Me.lblPageTitle.Left = 6.937973!
        Me.lblPageTitle.Name = "lblPageTitle"
        Me.lblPageTitle.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt"
        Me.lblPageTitle.Text = "頁"
        Me.lblPageTitle.Top = 0.6350001!
        Me.lblPageTitle.Width = 0.2465278!
        '
        'lblTitle2
        '
        Me.lblTitle2.Height = 0.1965278!
        Me.lblTitle2.HyperLink = Nothing
        Me.lblTitle2.Left = 0.04930555!
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt"
        Me.lblTitle2.Text = "補助科目："
        Me.lblTitle2.Top = 0.8861111!
        Me.lblTitle2.Width = 0.7875!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.1479167!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 6.397!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt; text-align: right"
        Me.lblPage.Text = "99"
        Me.lblPage.Top = 0.6350001!
        Me.lblPage.Width = 0.5409722!
        '
        'lblKurikosi
        '
        Me.lblKurikosi.Height = 0.1965278!
        Me.lblKurikosi.HyperLink = Nothing
        Me.lblKurikosi.Left = 1.033333!
        Me.lblKurikosi.Name = "lblKurikosi"
        Me.lblKurikosi.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt"
        Me.lblKurikosi.Text = "繰        越"
        Me.lblKurikosi.Top = 1.624306!
        Me.lblKurikosi.Width = 0.9354166!
        '
        'Label1
        '
        Me.Label1.Height = 0.1965278!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 6.151389!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt; text-align: right"
        Me.Label1.Text = "999,999,999"
        Me.Label1.Top = 1.624306!
        Me.Label1.Width = 0.8368056!
        '
        'lblHojyokamoku
        '
        Me.lblHojyokamoku.Height = 0.1965278!
        Me.lblHojyokamoku.HyperLink = Nothing
        Me.lblHojyokamoku.Left = 0.8368056!
        Me.lblHojyokamoku.Name = "lblHojyokamoku"
        Me.lblHojyokamoku.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt"
        Me.lblHojyokamoku.Text = "lblHojyokamoku"
        Me.lblHojyokamoku.Top = 0.8861111!
        Me.lblHojyokamoku.Width = 2.509722!
        '
        'lblOyakamoku
        '
        Me.lblOyakamoku.Height = 0.1972222!
        Me.lblOyakamoku.HyperLink = Nothing
        Me.lblOyakamoku.Left = 0.8368056!
        Me.lblOyakamoku.Name = "lblOyakamoku"
        Me.lblOyakamoku.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt"
        Me.lblOyakamoku.Text = "lblOyakamoku"
        Me.lblOyakamoku.Top = 1.082639!
        Me.lblOyakamoku.Width = 2.509722!
        '
        'lblTitle3
        '
        Me.lblTitle3.Height = 0.1972222!
        Me.lblTitle3.HyperLink = Nothing
        Me.lblTitle3.Left = 0.09861111!
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt; text-align: center"
        Me.lblTitle3.Text = "科目："
        Me.lblTitle3.Top = 1.082639!
        Me.lblTitle3.Width = 0.7381945!
        '
        'lblSyougou
        '
        Me.lblSyougou.Height = 0.1875!
        Me.lblSyougou.HyperLink = Nothing
        Me.lblSyougou.Left = 3.375!
        Me.lblSyougou.Name = "lblSyougou"
        Me.lblSyougou.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt; text-align: right"
        Me.lblSyougou.Text = "lblSyougou"
        Me.lblSyougou.Top = 0.875!
        Me.lblSyougou.Width = 3.8125!
        '
        'lblZeikubun
        '
        Me.lblZeikubun.Height = 0.1972222!
        Me.lblZeikubun.HyperLink = Nothing
        Me.lblZeikubun.Left = 7.086805!
        Me.lblZeikubun.Name = "lblZeikubun"
        Me.lblZeikubun.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt"
        Me.lblZeikubun.Text = "〔税区分〕"
        Me.lblZeikubun.Top = 1.427083!
        Me.lblZeikubun.Width = 0.5902778!
        '
        'txtAOIRO_REP_02_NENGOU
        '
        Me.txtAOIRO_REP_02_NENGOU.Height = 0.1479167!
        Me.txtAOIRO_REP_02_NENGOU.Left = 5.462!
        Me.txtAOIRO_REP_02_NENGOU.Name = "txtAOIRO_REP_02_NENGOU"
        Me.txtAOIRO_REP_02_NENGOU.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt; text-align: right"
        Me.txtAOIRO_REP_02_NENGOU.Text = "平成"
        Me.txtAOIRO_REP_02_NENGOU.Top = 0.394!
        Me.txtAOIRO_REP_02_NENGOU.Visible = False
        Me.txtAOIRO_REP_02_NENGOU.Width = 0.39375!
        '
        'txtAOIRO_REP_02_KURIKOSI
        '
        Me.txtAOIRO_REP_02_KURIKOSI.Height = 0.1965278!
        Me.txtAOIRO_REP_02_KURIKOSI.Left = 6.151389!
        Me.txtAOIRO_REP_02_KURIKOSI.Name = "txtAOIRO_REP_02_KURIKOSI"
        Me.txtAOIRO_REP_02_KURIKOSI.OutputFormat = resources.GetString("txtAOIRO_REP_02_KURIKOSI.OutputFormat")
        Me.txtAOIRO_REP_02_KURIKOSI.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt; text-align: right"
        Me.txtAOIRO_REP_02_KURIKOSI.Text = "999,999,999"
        Me.txtAOIRO_REP_02_KURIKOSI.Top = 1.624306!
        Me.txtAOIRO_REP_02_KURIKOSI.Width = 0.8368056!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.575!
        Me.Line3.Width = 7.677083!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 7.677083!
        Me.Line3.Y1 = 1.575!
        Me.Line3.Y2 = 1.575!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.771528!
        Me.Line4.Width = 7.677083!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 7.677083!
        Me.Line4.Y1 = 1.771528!
        Me.Line4.Y2 = 1.771528!
        '
        'txtAOIRO_REP_02_DENPYO_NEN
        '
        Me.txtAOIRO_REP_02_DENPYO_NEN.Height = 0.1479167!
        Me.txtAOIRO_REP_02_DENPYO_NEN.Left = 5.905055!
        Me.txtAOIRO_REP_02_DENPYO_NEN.Name = "txtAOIRO_REP_02_DENPYO_NEN"
        Me.txtAOIRO_REP_02_DENPYO_NEN.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt; text-align: right"
        Me.txtAOIRO_REP_02_DENPYO_NEN.Text = "99"
        Me.txtAOIRO_REP_02_DENPYO_NEN.Top = 0.394!
        Me.txtAOIRO_REP_02_DENPYO_NEN.Visible = False
        Me.txtAOIRO_REP_02_DENPYO_NEN.Width = 0.2458333!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTuki, Me.lblHi, Me.txtAOIRO_REP_02_KAMOKUCD_WORK, Me.txtAOIRO_REP_02_KAMOKUMEI_WORK, Me.KFLG, Me.Line1, Me.Line2, Me.txtAOIRO_REP_02_AITE_NAME, Me.txtAOIRO_REP_02_DENPYO_HI, Me.txtAOIRO_REP_02_DENPYO_TUKI, Me.txtAOIRO_REP_02_NYUUKIN, Me.txtAOIRO_REP_02_SYUKKINN, Me.txtAOIRO_REP_02_TEKIYOU_NAME, Me.txtAOIRO_REP_02_ZANDAKA, Me.txtAOIRO_REP_02_ZEI_KUBUN, Me.txtAOIRO_REP_02_KEIGENZEIRITU_NAME})
        Me.Detail.Height = 0.2291667!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'lblTuki
        '
        Me.lblTuki.Height = 0.1965278!
        Me.lblTuki.HyperLink = Nothing
        Me.lblTuki.Left = 0.2951389!
        Me.lblTuki.Name = "lblTuki"
        Me.lblTuki.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt"
        Me.lblTuki.Text = "月"
        Me.lblTuki.Top = 0.0!
        Me.lblTuki.Width = 0.1479167!
        '
        'lblHi
        '
        Me.lblHi.Height = 0.1472222!
        Me.lblHi.HyperLink = Nothing
        Me.lblHi.Left = 0.5902778!
        Me.lblHi.Name = "lblHi"
        Me.lblHi.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt; text-align: center"
        Me.lblHi.Text = "日"
        Me.lblHi.Top = 0.0!
        Me.lblHi.Width = 0.1972222!
        '
        'txtAOIRO_REP_02_KAMOKUCD_WORK
        '
        Me.txtAOIRO_REP_02_KAMOKUCD_WORK.Height = 0.1479167!
        Me.txtAOIRO_REP_02_KAMOKUCD_WORK.Left = 3.100694!
        Me.txtAOIRO_REP_02_KAMOKUCD_WORK.Name = "txtAOIRO_REP_02_KAMOKUCD_WORK"
        Me.txtAOIRO_REP_02_KAMOKUCD_WORK.Text = "txtAOIRO_REP_02_KAMOKUCD_WORK"
        Me.txtAOIRO_REP_02_KAMOKUCD_WORK.Top = 0.0!
        Me.txtAOIRO_REP_02_KAMOKUCD_WORK.Visible = False
        Me.txtAOIRO_REP_02_KAMOKUCD_WORK.Width = 0.3930556!
        '
        'txtAOIRO_REP_02_KAMOKUMEI_WORK
        '
        Me.txtAOIRO_REP_02_KAMOKUMEI_WORK.Height = 0.1965278!
        Me.txtAOIRO_REP_02_KAMOKUMEI_WORK.Left = 5.216667!
        Me.txtAOIRO_REP_02_KAMOKUMEI_WORK.Name = "txtAOIRO_REP_02_KAMOKUMEI_WORK"
        Me.txtAOIRO_REP_02_KAMOKUMEI_WORK.Text = "txtAOIRO_REP_02_KAMOKUMEI_WORK"
        Me.txtAOIRO_REP_02_KAMOKUMEI_WORK.Top = 0.0!
        Me.txtAOIRO_REP_02_KAMOKUMEI_WORK.Visible = False
        Me.txtAOIRO_REP_02_KAMOKUMEI_WORK.Width = 0.6395833!
        '
        'KFLG
        '
        Me.KFLG.Height = 0.1472222!
        Me.KFLG.Left = 3.592361!
        Me.KFLG.Name = "KFLG"
        Me.KFLG.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9pt"
        Me.KFLG.Text = "KFLG"
        Me.KFLG.Top = 0.04930555!
        Me.KFLG.Visible = False
        Me.KFLG.Width = 0.09861111!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1965278!
        Me.Line1.Width = 7.578472!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.578472!
        Me.Line1.Y1 = 0.1965278!
        Me.Line1.Y2 = 0.1965278!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1479167!
        Me.Line2.Width = 7.578472!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 7.578472!
        Me.Line2.Y1 = 0.1479167!
        Me.Line2.Y2 = 0.1479167!
        '
        'txtAOIRO_REP_02_AITE_NAME
        '
        Me.txtAOIRO_REP_02_AITE_NAME.Height = 0.1965278!
        Me.txtAOIRO_REP_02_AITE_NAME.Left = 3.247917!
        Me.txtAOIRO_REP_02_AITE_NAME.Name = "txtAOIRO_REP_02_AITE_NAME"
        Me.txtAOIRO_REP_02_AITE_NAME.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt"
        Me.txtAOIRO_REP_02_AITE_NAME.Text = "ああああああああああいいいいいい"
        Me.txtAOIRO_REP_02_AITE_NAME.Top = 0.0!
        Me.txtAOIRO_REP_02_AITE_NAME.Width = 1.230556!
        '
        'txtAOIRO_REP_02_DENPYO_HI
        '
        Me.txtAOIRO_REP_02_DENPYO_HI.Height = 0.1965278!
        Me.txtAOIRO_REP_02_DENPYO_HI.Left = 0.4430555!
        Me.txtAOIRO_REP_02_DENPYO_HI.Name = "txtAOIRO_REP_02_DENPYO_HI"
        Me.txtAOIRO_REP_02_DENPYO_HI.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt; text-align: right"
        Me.txtAOIRO_REP_02_DENPYO_HI.Text = "99"
        Me.txtAOIRO_REP_02_DENPYO_HI.Top = 0.0!
        Me.txtAOIRO_REP_02_DENPYO_HI.Width = 0.1965278!
        '
        'txtAOIRO_REP_02_DENPYO_TUKI
        '
        Me.txtAOIRO_REP_02_DENPYO_TUKI.Height = 0.1965278!
        Me.txtAOIRO_REP_02_DENPYO_TUKI.Left = 0.04930555!
        Me.txtAOIRO_REP_02_DENPYO_TUKI.Name = "txtAOIRO_REP_02_DENPYO_TUKI"
        Me.txtAOIRO_REP_02_DENPYO_TUKI.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt; text-align: right"
        Me.txtAOIRO_REP_02_DENPYO_TUKI.Text = "99"
        Me.txtAOIRO_REP_02_DENPYO_TUKI.Top = 0.0!
        Me.txtAOIRO_REP_02_DENPYO_TUKI.Width = 0.2458333!
        '
        'txtAOIRO_REP_02_NYUUKIN
        '
        Me.txtAOIRO_REP_02_NYUUKIN.Height = 0.1965278!
        Me.txtAOIRO_REP_02_NYUUKIN.Left = 4.478472!
        Me.txtAOIRO_REP_02_NYUUKIN.Name = "txtAOIRO_REP_02_NYUUKIN"
        Me.txtAOIRO_REP_02_NYUUKIN.OutputFormat = resources.GetString("txtAOIRO_REP_02_NYUUKIN.OutputFormat")
        Me.txtAOIRO_REP_02_NYUUKIN.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt; text-align: right"
        Me.txtAOIRO_REP_02_NYUUKIN.Text = "999,999,999"
        Me.txtAOIRO_REP_02_NYUUKIN.Top = 0.0!
        Me.txtAOIRO_REP_02_NYUUKIN.Width = 0.7875!
        '
        'txtAOIRO_REP_02_SYUKKINN
        '
        Me.txtAOIRO_REP_02_SYUKKINN.Height = 0.1965278!
        Me.txtAOIRO_REP_02_SYUKKINN.Left = 5.315278!
        Me.txtAOIRO_REP_02_SYUKKINN.Name = "txtAOIRO_REP_02_SYUKKINN"
        Me.txtAOIRO_REP_02_SYUKKINN.OutputFormat = resources.GetString("txtAOIRO_REP_02_SYUKKINN.OutputFormat")
        Me.txtAOIRO_REP_02_SYUKKINN.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt; text-align: right"
        Me.txtAOIRO_REP_02_SYUKKINN.Text = "999,999,999"
        Me.txtAOIRO_REP_02_SYUKKINN.Top = 0.0!
        Me.txtAOIRO_REP_02_SYUKKINN.Width = 0.8361111!
        '
        'txtAOIRO_REP_02_TEKIYOU_NAME
        '
        Me.txtAOIRO_REP_02_TEKIYOU_NAME.Height = 0.1965278!
        Me.txtAOIRO_REP_02_TEKIYOU_NAME.Left = 0.8368056!
        Me.txtAOIRO_REP_02_TEKIYOU_NAME.Name = "txtAOIRO_REP_02_TEKIYOU_NAME"
        Me.txtAOIRO_REP_02_TEKIYOU_NAME.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt"
        Me.txtAOIRO_REP_02_TEKIYOU_NAME.Text = "ああああああああああいいいいいいいいいい"
        Me.txtAOIRO_REP_02_TEKIYOU_NAME.Top = 0.0!
        Me.txtAOIRO_REP_02_TEKIYOU_NAME.Width = 1.969195!
        '
        'txtAOIRO_REP_02_ZANDAKA
        '
        Me.txtAOIRO_REP_02_ZANDAKA.Height = 0.1965278!
        Me.txtAOIRO_REP_02_ZANDAKA.Left = 6.151389!
        Me.txtAOIRO_REP_02_ZANDAKA.Name = "txtAOIRO_REP_02_ZANDAKA"
        Me.txtAOIRO_REP_02_ZANDAKA.OutputFormat = resources.GetString("txtAOIRO_REP_02_ZANDAKA.OutputFormat")
        Me.txtAOIRO_REP_02_ZANDAKA.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt; text-align: right"
        Me.txtAOIRO_REP_02_ZANDAKA.Text = "999,999,999"
        Me.txtAOIRO_REP_02_ZANDAKA.Top = 0.0!
        Me.txtAOIRO_REP_02_ZANDAKA.Width = 0.8368056!
        '
        'txtAOIRO_REP_02_ZEI_KUBUN
        '
        Me.txtAOIRO_REP_02_ZEI_KUBUN.Height = 0.1479167!
        Me.txtAOIRO_REP_02_ZEI_KUBUN.Left = 7.0375!
        Me.txtAOIRO_REP_02_ZEI_KUBUN.Name = "txtAOIRO_REP_02_ZEI_KUBUN"
        Me.txtAOIRO_REP_02_ZEI_KUBUN.Style = "font-family: ＭＳ Ｐゴシック; font-size: 9.75pt; text-align: right"
        Me.txtAOIRO_REP_02_ZEI_KUBUN.Text = "XXXXX"
        Me.txtAOIRO_REP_02_ZEI_KUBUN.Top = 0.0!
        Me.txtAOIRO_REP_02_ZEI_KUBUN.Width = 0.5902778!
        '
        'txtAOIRO_REP_02_KEIGENZEIRITU_NAME
        '
        Me.txtAOIRO_REP_02_KEIGENZEIRITU_NAME.Height = 0.167!
        Me.txtAOIRO_REP_02_KEIGENZEIRITU_NAME.Left = 2.806!
        Me.txtAOIRO_REP_02_KEIGENZEIRITU_NAME.Name = "txtAOIRO_REP_02_KEIGENZEIRITU_NAME"
        Me.txtAOIRO_REP_02_KEIGENZEIRITU_NAME.Text = "軽減"
        Me.txtAOIRO_REP_02_KEIGENZEIRITU_NAME.Top = 0.0!
        Me.txtAOIRO_REP_02_KEIGENZEIRITU_NAME.Width = 0.3369999!
        '
        'PageFooter
        '
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.Label2})
        Me.PageFooter.Height = 0.2604167!
        Me.PageFooter.Name = "PageFooter"
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "{PageNumber} / {PageCount}"
        Me.ReportInfo1.Height = 0.2!
        Me.ReportInfo1.Left = 3.149!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = ""
        Me.ReportInfo1.Top = 0.008!
        Me.ReportInfo1.Width = 1.788!
        '
        'Label2
        '
        Me.Label2.Height = 0.1979167!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 6.167!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "※は軽減税率対象品目"
        Me.Label2.Top = 0.01!
        Me.Label2.Width = 1.509917!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.01041667!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'txtKisyuBi
        '
        Me.txtKisyuBi.Height = 0.1770833!
        Me.txtKisyuBi.Left = 4.135!
        Me.txtKisyuBi.Name = "txtKisyuBi"
        Me.txtKisyuBi.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt; text-align: right; ddo-char-set: 1"
        Me.txtKisyuBi.Text = "txtKisyuBi"
        Me.txtKisyuBi.Top = 0.6350001!
        Me.txtKisyuBi.Width = 1.87!
        '
        'Label3
        '
        Me.Label3.Height = 0.1479167!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 6.005!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-family: ＭＳ Ｐゴシック; font-size: 11.25pt; ddo-char-set: 1"
        Me.Label3.Text = "年度"
        Me.Label3.Top = 0.6350001!
        Me.Label3.Width = 0.3850002!
        '
        'Rep_02
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.760417!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; col" &
            "or: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblTitle1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHiduke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTekiyou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAitekamoku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKarikata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKasikata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblZandaka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKurikosi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHojyokamoku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOyakamoku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSyougou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblZeikubun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_NENGOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_KURIKOSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_DENPYO_NEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_KAMOKUCD_WORK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_KAMOKUMEI_WORK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KFLG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_AITE_NAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_DENPYO_HI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_DENPYO_TUKI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_NYUUKIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_SYUKKINN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_TEKIYOU_NAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_ZANDAKA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_ZEI_KUBUN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAOIRO_REP_02_KEIGENZEIRITU_NAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKisyuBi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents lblTitle1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblNen As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblHiduke As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTekiyou As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTuki As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblAitekamoku As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblHi As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblKarikata As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblKasikata As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblZandaka As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblPageTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTitle2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblKurikosi As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblHojyokamoku As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblOyakamoku As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTitle3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblSyougou As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblZeikubun As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtAOIRO_REP_02_NENGOU As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAOIRO_REP_02_KURIKOSI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAOIRO_REP_02_KAMOKUCD_WORK As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAOIRO_REP_02_KAMOKUMEI_WORK As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents KFLG As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents txtAOIRO_REP_02_AITE_NAME As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAOIRO_REP_02_DENPYO_HI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAOIRO_REP_02_DENPYO_NEN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAOIRO_REP_02_DENPYO_TUKI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAOIRO_REP_02_NYUUKIN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAOIRO_REP_02_SYUKKINN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAOIRO_REP_02_TEKIYOU_NAME As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAOIRO_REP_02_ZANDAKA As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtAOIRO_REP_02_ZEI_KUBUN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtAOIRO_REP_02_KEIGENZEIRITU_NAME As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtKisyuBi As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
