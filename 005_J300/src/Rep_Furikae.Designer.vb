<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rep_Furikae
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Rep_Furikae))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSyougou = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHani = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtTUKIHI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtKINGAKU = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtKARI_CD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtKARI_NAME = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtKASI_CD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtKASI_NAME = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTEKIYOU = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSyougou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHani, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTUKIHI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKINGAKU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKARI_CD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKARI_NAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKASI_CD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKASI_NAME, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTEKIYOU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblSyougou, Me.lblHani, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Line1})
        Me.PageHeader.Height = 0.9375!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.3!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 2.6!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 14pt; text-align: center; vertical-align: bottom"
        Me.lblTitle.Text = "振替伝票"
        Me.lblTitle.Top = 0!
        Me.lblTitle.Width = 2!
        '
        'lblSyougou
        '
        Me.lblSyougou.Height = 0.2!
        Me.lblSyougou.HyperLink = Nothing
        Me.lblSyougou.Left = 0!
        Me.lblSyougou.Name = "lblSyougou"
        Me.lblSyougou.Style = "vertical-align: bottom"
        Me.lblSyougou.Text = ""
        Me.lblSyougou.Top = 0.4!
        Me.lblSyougou.Width = 3.5!
        '
        'lblHani
        '
        Me.lblHani.Height = 0.2!
        Me.lblHani.HyperLink = Nothing
        Me.lblHani.Left = 4!
        Me.lblHani.Name = "lblHani"
        Me.lblHani.Style = "text-align: right; vertical-align: bottom"
        Me.lblHani.Text = ""
        Me.lblHani.Top = 0.4!
        Me.lblHani.Width = 3.2!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: center; vertical-align: bottom"
        Me.Label1.Text = "月日"
        Me.Label1.Top = 0.7!
        Me.Label1.Width = 0.5!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.55!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: center; vertical-align: bottom"
        Me.Label2.Text = "金額"
        Me.Label2.Top = 0.7!
        Me.Label2.Width = 0.9!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.5!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: center; vertical-align: bottom"
        Me.Label3.Text = "コード"
        Me.Label3.Top = 0.7!
        Me.Label3.Width = 0.45!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 1.95!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "vertical-align: bottom"
        Me.Label4.Text = "借方科目"
        Me.Label4.Top = 0.7!
        Me.Label4.Width = 1.25!
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.25!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: center; vertical-align: bottom"
        Me.Label5.Text = "コード"
        Me.Label5.Top = 0.7!
        Me.Label5.Width = 0.45!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 3.7!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "vertical-align: bottom"
        Me.Label6.Text = "貸方科目"
        Me.Label6.Top = 0.7!
        Me.Label6.Width = 1.25!
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 5!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "vertical-align: bottom"
        Me.Label7.Text = "摘要"
        Me.Label7.Top = 0.7!
        Me.Label7.Width = 2.2!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.92!
        Me.Line1.Width = 7.2!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.2!
        Me.Line1.Y1 = 0.92!
        Me.Line1.Y2 = 0.92!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTUKIHI, Me.txtKINGAKU, Me.txtKARI_CD, Me.txtKARI_NAME, Me.txtKASI_CD, Me.txtKASI_NAME, Me.txtTEKIYOU, Me.Line2})
        Me.Detail.Height = 0.25!
        Me.Detail.Name = "Detail"
        '
        'txtTUKIHI
        '
        Me.txtTUKIHI.Height = 0.1875!
        Me.txtTUKIHI.Left = 0!
        Me.txtTUKIHI.Name = "txtTUKIHI"
        Me.txtTUKIHI.Style = "text-align: center; vertical-align: bottom"
        Me.txtTUKIHI.Text = "00/00"
        Me.txtTUKIHI.Top = 0.03!
        Me.txtTUKIHI.Width = 0.5!
        '
        'txtKINGAKU
        '
        Me.txtKINGAKU.Height = 0.1875!
        Me.txtKINGAKU.Left = 0.55!
        Me.txtKINGAKU.Name = "txtKINGAKU"
        Me.txtKINGAKU.OutputFormat = resources.GetString("txtKINGAKU.OutputFormat")
        Me.txtKINGAKU.Style = "text-align: right; vertical-align: bottom"
        Me.txtKINGAKU.Text = "999,999,999"
        Me.txtKINGAKU.Top = 0.03!
        Me.txtKINGAKU.Width = 0.9!
        '
        'txtKARI_CD
        '
        Me.txtKARI_CD.Height = 0.1875!
        Me.txtKARI_CD.Left = 1.5!
        Me.txtKARI_CD.Name = "txtKARI_CD"
        Me.txtKARI_CD.Style = "text-align: center; vertical-align: bottom"
        Me.txtKARI_CD.Text = "0000"
        Me.txtKARI_CD.Top = 0.03!
        Me.txtKARI_CD.Width = 0.45!
        '
        'txtKARI_NAME
        '
        Me.txtKARI_NAME.Height = 0.1875!
        Me.txtKARI_NAME.Left = 1.95!
        Me.txtKARI_NAME.Name = "txtKARI_NAME"
        Me.txtKARI_NAME.Style = "vertical-align: bottom"
        Me.txtKARI_NAME.Text = "KKKKKKKKKK"
        Me.txtKARI_NAME.Top = 0.03!
        Me.txtKARI_NAME.Width = 1.25!
        '
        'txtKASI_CD
        '
        Me.txtKASI_CD.Height = 0.1875!
        Me.txtKASI_CD.Left = 3.25!
        Me.txtKASI_CD.Name = "txtKASI_CD"
        Me.txtKASI_CD.Style = "text-align: center; vertical-align: bottom"
        Me.txtKASI_CD.Text = "0000"
        Me.txtKASI_CD.Top = 0.03!
        Me.txtKASI_CD.Width = 0.45!
        '
        'txtKASI_NAME
        '
        Me.txtKASI_NAME.Height = 0.1875!
        Me.txtKASI_NAME.Left = 3.7!
        Me.txtKASI_NAME.Name = "txtKASI_NAME"
        Me.txtKASI_NAME.Style = "vertical-align: bottom"
        Me.txtKASI_NAME.Text = "KKKKKKKKKK"
        Me.txtKASI_NAME.Top = 0.03!
        Me.txtKASI_NAME.Width = 1.25!
        '
        'txtTEKIYOU
        '
        Me.txtTEKIYOU.Height = 0.1875!
        Me.txtTEKIYOU.Left = 5!
        Me.txtTEKIYOU.Name = "txtTEKIYOU"
        Me.txtTEKIYOU.Style = "vertical-align: bottom"
        Me.txtTEKIYOU.Text = "TTTTTTTTTTTTTTTTTTTT"
        Me.txtTEKIYOU.Top = 0.03!
        Me.txtTEKIYOU.Width = 2.2!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.24!
        Me.Line2.Width = 7.2!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.2!
        Me.Line2.Y1 = 0.24!
        Me.Line2.Y2 = 0.24!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'Rep_Furikae
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.2!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; " &
                    "color: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSyougou, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHani, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTUKIHI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKINGAKU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKARI_CD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKARI_NAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKASI_CD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKASI_NAME, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTEKIYOU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblSyougou As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblHani As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTUKIHI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtKINGAKU As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtKARI_CD As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtKARI_NAME As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtKASI_CD As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtKASI_NAME As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtTEKIYOU As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
