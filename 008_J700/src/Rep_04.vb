' Prints every row of the REP_04 table from the Jet database beside the executable as an
' ActiveReports section report, ordered by DENPYO_DATE then sylal_No. ReportStart binds the text
' boxes to columns, opens the shared connection and hands the open reader to the report. ReportEnd
' closes that connection afterward. Each page sets its balance captions from an option on frmJ700
' and a "現在" date line from txtDate, while each detail row trims its left name and may force a
' page break.
Imports System.Windows.Forms

Public Class Rep_04

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Left and Len count characters, so the left name is capped at 8 characters; shorter or
        ' empty text is unchanged.
        If Len(txtNAME_01.Text) > 8 Then txtNAME_01.Text = Left(txtNAME_01.Text, 8)
        ' A row whose right-side name reads "合計" without its spaces (the total row, written as
        ' '合    計') gets a page break after it. NewPage stays set on the section, so every other
        ' row must reset it to None.
        If Replace(txtNAME_02.Text, " ", "") = "合計" Then
            Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        Else
            Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
        End If
    End Sub

    Private Sub Rep_04_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart
        ' This runs on every page, so the captions follow the option's state while the report
        ' renders.
        If frmJ700.optNen.Checked = True Then
            lblZenZan1.Text = "期首残高"
            lblZenZan2.Text = "期首残高"
            lblZan1.Text = "期末残高"
            lblZan2.Text = "期末残高"
        Else
            lblZenZan1.Text = "前残高"
            lblZenZan2.Text = "前残高"
            lblZan1.Text = "残高"
            lblZan2.Text = "残高"
        End If
    End Sub
    ''' <summary>
    ''' The connection is shared so it stays open while the report reads from the reader, until
    ''' ReportEnd closes it.
    ''' </summary>
    Dim cn As New OleDb.OleDbConnection
    Private Sub Rep_04_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        If cn.State = ConnectionState.Open Then cn.Close()
    End Sub

    Private Sub Rep_04_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        'ページ設定
        Me.PageSettings.PaperKind = Printing.PaperKind.A4
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.Margins.Left = 0.5
        Me.PageSettings.Margins.Right = 0.2777778
        Me.PageSettings.Margins.Top = 0.5
        Me.PageSettings.Margins.Bottom = 0.5

        Dim dr As OleDb.OleDbDataReader
        Dim cm As OleDb.OleDbCommand
        Dim ssql As String

        ssql = "select * from REP_04 order by DENPYO_DATE,sylal_No"
        Me.txtSYOGO.DataField = "SYOGO"
        Me.txtDENPYO_NENGO.DataField = "DENPYO_NENGO"
        Me.txtDENPYO_NEN.DataField = "DENPYO_NEN"
        Me.txtDENPYO_TUKI.DataField = "DENPYO_TUKI"
        Me.txtDENPYO_HI.DataField = "DENPYO_HI"
        Me.txtNAME_01.DataField = "NAME_01"
        Me.txtKARI_01.DataField = "KARI_01"
        Me.txtKASI_01.DataField = "KASI_01"
        Me.txtZAN_01.DataField = "ZAN_01"
        Me.txtZENZAN_01.DataField = "ZENZAN_01"
        Me.txtNAME_02.DataField = "NAME_02"
        Me.txtKARI_02.DataField = "KARI_02"
        Me.txtKASI_02.DataField = "KASI_02"
        Me.txtZAN_02.DataField = "ZAN_02"
        Me.txtZENZAN_02.DataField = "ZENZAN_02"
        ' PageHeader_Format parses this field's text as a date.
        Me.txtDate.DataField = "DENPYO_DATE"

        Try
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            cn.Open()
            cm = New OleDb.OleDbCommand(ssql, cn)
            dr = cm.ExecuteReader()
            ' The reader is left open because the report pulls rows from it after this handler
            ' returns.
            Me.DataSource = dr
        Catch ex As Exception
            ' On failure, no DataSource is set and the connection is closed.
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cn.State = ConnectionState.Open Then cn.Close()
        End Try
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        Dim nen As Integer
        Dim tuki As Integer
        Dim hi As Integer
        ' Characters 1–4 give the year, 5–6 the month and the last two the day; CInt turns "07"
        ' into 7, and non-numeric text makes CInt throw.
        nen = CInt(Left(txtDate.Text, 4))
        tuki = CInt(Mid(txtDate.Text, 5, 2))
        hi = CInt(Right(txtDate.Text, 2))
        txtHiduke.Text = "(" & nen & "年" & tuki & "月" & hi & "日 現在)"
    End Sub
End Class
