''' <summary>
''' 振替伝票の印刷。FrmJ300 が振替伝票（sprdFurikae）に表示している行を DataSource に渡す。
''' 列は TUKIHI（月日）, KINGAKU（金額）, KARI_CD, KARI_NAME, KASI_CD, KASI_NAME, TEKIYOU（摘要）。
''' </summary>
Public Class Rep_Furikae

    ''' <summary>
    ''' The header reads its values from the FrmJ300 form, so the year, date and display range must
    ''' be set there before the report starts. ActiveReports margins are in inches.
    ''' </summary>
    Private Sub Rep_Furikae_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        'ページ設定
        Me.PageSettings.PaperKind = Printing.PaperKind.A4
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.Margins.Left = 0.5
        Me.PageSettings.Margins.Right = 0.5
        Me.PageSettings.Margins.Top = 0.5
        Me.PageSettings.Margins.Bottom = 0.5

        lblSyougou.Text = commonApp.objKaiinn.Syougou
        lblHani.Text = FrmJ300.lblNen.Text & "年  " & FrmJ300.txtDenpyouTukihi.Text & "（" & FrmJ300.cmbHyoujiHani.Text & "）"

        ' Each text box is bound by column name, so these names must match the columns of the
        ' table given as DataSource.
        Me.txtTUKIHI.DataField = "TUKIHI"
        Me.txtKINGAKU.DataField = "KINGAKU"
        Me.txtKARI_CD.DataField = "KARI_CD"
        Me.txtKARI_NAME.DataField = "KARI_NAME"
        Me.txtKASI_CD.DataField = "KASI_CD"
        Me.txtKASI_NAME.DataField = "KASI_NAME"
        Me.txtTEKIYOU.DataField = "TEKIYOU"
    End Sub

End Class
