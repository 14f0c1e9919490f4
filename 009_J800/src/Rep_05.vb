' Prints an A4 landscape section report from the REP_05 table, read in sylal_No order from the
' Access database in the application folder. ReportStart binds the controls, opens the connection
' and hands the data reader to the report. Detail_Format then reads the same reader's current row
' to set the side label and line layout. PageStart labels six month columns, and ReportEnd closes
' the connection. A row titled "概算利益" sets TaisyouIndex to 1, forcing a page break so that the
' following pages show the later six months.
Option Explicit On
Imports System.Data.OleDb
Imports GrapeCity.ActiveReports.SectionReportModel
Public Class Rep_05

    Dim cn As New OleDbConnection
    Dim reader As OleDbDataReader
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' KAMOKU.Text is tested before the 10-character truncation below, so a row titled "概算利益"
        ' triggers the break even if a longer title would later be cut.
        If KAMOKU.Text = "概算利益" Then
            Me.Detail.NewPage = NewPage.After
            TaisyouIndex = 1
        Else
            Me.Detail.NewPage = NewPage.None
        End If

        ' When Div is 0, codes 5500/5501, 5700/5701 and 5900/5901 get their labels. Otherwise only
        ' 5500/5501 and 5900/5901 are labelled, and 5700/5701 falls through to an empty label.
        If objKaiinn.Div = 0 Then
            If common.NCK(reader("MKAMOKU_CD").ToString, "0") = "5500" Or
                 common.NCK(reader("MKAMOKU_CD").ToString, "0") = "5501" Then
                lblTate.Text = "売上"
            ElseIf common.NCK(reader("MKAMOKU_CD").ToString, "0") = "5700" Or
                   common.NCK(reader("MKAMOKU_CD").ToString, "0") = "5701" Then
                lblTate.Text = "仕入"
            ElseIf common.NCK(reader("MKAMOKU_CD").ToString, "0") = "5900" Or
                   common.NCK(reader("MKAMOKU_CD").ToString, "0") = "5901" Then
                lblTate.Text = "経費"
            Else
                lblTate.Text = ""
            End If
        Else
            If common.NCK(reader("MKAMOKU_CD").ToString, "0") = "5500" Or
                 common.NCK(reader("MKAMOKU_CD").ToString, "0") = "5501" Then
                lblTate.Text = "収入"
            ElseIf common.NCK(reader("MKAMOKU_CD").ToString, "0") = "5900" Or
                   common.NCK(reader("MKAMOKU_CD").ToString, "0") = "5901" Then
                lblTate.Text = "経費"
            Else
                lblTate.Text = ""
            End If
        End If

        ' For example, a 12-character name prints as its first 10 characters, and a 10-character
        ' name is left as bound.
        If Len(reader("KAMOKU").ToString) > 10 Then
            KAMOKU.Text = Left(reader("KAMOKU").ToString, 10)
        End If

        ' With LAYOUT_FLG "2" the horizontal line starts at the second vertical line, and with any
        ' other value at the first. A value of "5" also hides the second vertical line.
        If common.NCK(reader("LAYOUT_FLG").ToString, "0") = "2" Then
            LineYoko.X1 = LineTate2.X1
        Else
            LineYoko.X1 = LineTate1.X1
        End If

        If common.NCK(reader("LAYOUT_FLG").ToString, "0") = "5" Then
            LineTate2.Visible = False
        Else
            LineTate2.Visible = True
        End If

    End Sub
    Private Sub Rep_05_PageEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageEnd

    End Sub

    ''' <summary>
    ''' 0 labels the first half-year and 1 the second. Only Detail_Format raises it, and ReportStart
    ''' resets it.
    ''' </summary>
    Dim TaisyouIndex As Integer

    Private Sub Rep_05_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        Dim TaisyouDate As Date

        ' Kisyunbi is padded to four digits as month and day: 401 becomes "0401", giving month 04
        ' and day 01. With index 1, six months are added, so the labels run 10月 to 3月, and DateAdd
        ' wraps past December.
        If TaisyouIndex = 0 Then
            TaisyouDate = Format(objKaiinn.Nen, "0000") & "/" & Left(Format(objKaiinn.Kisyunbi, "0000"), 2) & "/" & Right(Format(objKaiinn.Kisyunbi, "0000"), 2)
        Else
            TaisyouDate = Format(objKaiinn.Nen, "0000") & "/" & Left(Format(objKaiinn.Kisyunbi, "0000"), 2) & "/" & Right(Format(objKaiinn.Kisyunbi, "0000"), 2)
            TaisyouDate = DateAdd(DateInterval.Month, 6, TaisyouDate)
        End If

        lblTuki1.Text = Month(TaisyouDate) & "月"
        lblTuki2.Text = Month(DateAdd(DateInterval.Month, 1, TaisyouDate)) & "月"
        lblTuki3.Text = Month(DateAdd(DateInterval.Month, 2, TaisyouDate)) & "月"
        lblTuki4.Text = Month(DateAdd(DateInterval.Month, 3, TaisyouDate)) & "月"
        lblTuki5.Text = Month(DateAdd(DateInterval.Month, 4, TaisyouDate)) & "月"
        lblTuki6.Text = Month(DateAdd(DateInterval.Month, 5, TaisyouDate)) & "月"

    End Sub

    Private Sub Rep_05_ReportEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' Closes the connection that ReportStart left open for the reader.
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If
    End Sub

    Private Sub Rep_05_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Resetting here makes every run start with the first half-year months.
        Me.TaisyouIndex = 0
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.Margins.Left = 0.5
        Me.PageSettings.Margins.Right = 0.2777778
        Me.PageSettings.Margins.Top = 0.2777778
        Me.PageSettings.Margins.Bottom = 0.2777778

        Dim sSql As String
        Dim myCommand As OleDbCommand

        sSql = "select * from REP_05 order by sylal_No"
        ' The year shown is Nen plus the selected index of frmJ800's year combo box.
        lblNengou.Text = objKaiinn.Nen + frmJ800.cmbTaisyouNen.SelectedIndex & "年分"

        lblSyougou.Text = objKaiinn.Syougou

        Me.KAMOKU.DataField = "KAMOKU"
        Me.KIN1.DataField = "KINGAKU1"
        Me.KIN2.DataField = "KINGAKU2"
        Me.KIN3.DataField = "KINGAKU3"
        Me.KIN4.DataField = "KINGAKU4"
        Me.KIN5.DataField = "KINGAKU5"
        Me.KIN6.DataField = "KINGAKU6"
        ' The monthly columns go to KIN1 to KIN6, and KINGAKUMT and KINGAKURT fill KIN7 and KIN8.
        Me.KIN7.DataField = "KINGAKUMT"
        Me.KIN8.DataField = "KINGAKURT"

        Try
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            cn.Open()

            myCommand = New OleDbCommand(sSql, cn)
            reader = myCommand.ExecuteReader()
            Me.DataSource = reader
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

    End Sub
End Class
