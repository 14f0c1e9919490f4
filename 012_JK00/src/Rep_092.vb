Imports System.Data.OleDb

Public Class Rep_092
    ''' <summary>
    ''' Page counter: set to 1 in ReportStart and raised by one after each page header prints.
    ''' </summary>
    Private lpcnt As Integer
    ''' <summary>
    ''' ReportStart opens this connection and ReportEnd closes it, so it lives for the whole report
    ''' run while the bound reader pulls rows through it.
    ''' </summary>
    Dim cnn As New OleDbConnection

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' KFLG "1" marks the total row, and only that row shows the 計 label.
        If txtKFlg.Text = "1" Then
            lblKei.Visible = True
        Else
            lblKei.Visible = False
        End If

    End Sub

    Private Sub Rep_092_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        lpcnt = 1

        '用紙の向きを指定します
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.Margins.Left = 0.5
        ' Right margin is 595/2142 ≈ 0.278 in, so 0.5 + 10.78125 print width + 0.278 ≈ 11.56 in,
        ' which fits the 11.69 in A4 landscape width.
        Me.PageSettings.Margins.Right = (595 / 2142) * 1
        Me.PageSettings.Margins.Top = 0.5
        Me.PageSettings.Margins.Bottom = 0.5

        ' Header values come from frmJK00 shared fields and the current commonApp member, so these
        ' must be set before the report starts.
        lblNengo.Text = frmJK00.swnengou '和暦年号
        lblKaiinnName.Text = commonApp.objKaiinn.Name

        ' Each DataField binds a text box to the REP_092 column of that name; KFLG feeds the
        ' hidden check in Detail_Format.
        txtJYUSYO.DataField = "JYUSYO"
        txtAITESAKI_NAME.DataField = "AITESAKI_NAME"
        txtTINTAI_NEN.DataField = "TINTAI_NEN"
        txtREIKIN.DataField = "REIKIN"
        txtHOSYOUKIN.DataField = "HOSYOUKIN"
        txtKFlg.DataField = "KFLG"

        txtKisyubi.Text = frmJK00.spubYear

        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand
        Dim strselect As String
        strselect = "select * from REP_092 order by sylal_No"

        Try

            ' The database file is expected beside the executable; if it is missing, Open throws
            ' and control goes to the Catch.
            cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            cnn.Open()

            cmd = New OleDbCommand(strselect, cnn)
            dr = cmd.ExecuteReader()

            ' The report reads rows from this open reader, so the connection must stay open here;
            ' rows print in sylal_No order.
            Me.DataSource = dr


        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If
            ' On failure DataSource stays unset after the warning.
            Exit Sub
        End Try

    End Sub

    Private Sub Rep_092_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' The check skips the close when ReportStart never opened the connection or already closed
        ' it.
        If cnn.State = ConnectionState.Open Then cnn.Close()
    End Sub

    Private Sub PageHeader_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.AfterPrint

        ' After page n's header prints, lpcnt is n+1.
        lpcnt = lpcnt + 1

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

    End Sub

End Class
