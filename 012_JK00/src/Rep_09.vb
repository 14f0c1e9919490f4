' Prints an A4 ledger report in one of two layouts, chosen by frmJK00.optKasituke. ReportStart
' sets the grouping and sort order, opens the class-level connection, and binds the class-level
' reader as the data source. Detail_Format reads each row from that same reader and leaves its
' AITESAKI_CD in lblAitesakiCD. GroupFooter1_Format uses that label to fill the footer totals, and
' fnGetAitesakiKisyuzan supplies the opening balance through its own separate connection.
' ReportEnd closes the shared connection, and lpcnt counts pages between the page-header events.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports GrapeCity.ActiveReports

Public Class Rep_09
    Private lpcnt As Integer

    ''' <summary>
    ''' Opened in ReportStart and closed in ReportEnd; it must stay open while the reader below
    ''' feeds the report.
    ''' </summary>
    Dim cn As New OleDbConnection
    Dim reader As OleDbDataReader

    ''' <summary>
    ''' Returns 0 when a row is found, 1 when none matches (Kisyuzan set to 0), and -1 on any
    ''' exception (also 0). Its local cn and reader hide the class fields, so this lookup never
    ''' disturbs the reader driving the report.
    ''' </summary>
    Public Function fnGetAitesakiKisyuzan(ByVal KamokuCD As String, ByVal AitesakiCD As String, ByRef Kisyuzan As Decimal) As Integer

        Dim cn As New OleDbConnection
        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        Dim reader As OleDbDataReader = Nothing
        Dim cmd As OleDbCommand

        Dim SQL As String

        '       ＳＱＬ文の設定
        SQL = ""
        SQL = SQL & "Select "
        SQL = SQL & "KAIINN_NO,"
        SQL = SQL & "KAIINN_SNO,"
        SQL = SQL & "KAMOKU_CD,"
        SQL = SQL & "AITESAKI_CD,"
        SQL = SQL & "AITESAKI_NAME,"
        SQL = SQL & "KAMOKU_KISYUZAN,"
        SQL = SQL & "BIKOU"
        SQL = SQL & " From MST_AITESAKI "
        SQL = SQL & " Where KAIINN_NO = ?"
        SQL = SQL & " And KAIINN_SNO = ?"
        ' The code range is built below by padding the two-digit KamokuCD, so any sub-code under
        ' that account matches.
        SQL = SQL & " And KAMOKU_CD >= ?"
        SQL = SQL & " And KAMOKU_CD <= ?"
        SQL = SQL & "  And AITESAKI_CD = ?"

        Try
            '    '　データベースを開く
            cn.Open()

            '    ＳＱＬコマンド作成
            cmd = New OleDbCommand(SQL, cn)
            ' OleDb binds ? markers by position, not by name, so these five AddWithValue calls
            ' must stay in the same order as the placeholders.
            cmd.Parameters.AddWithValue("@KAIINN_NO", CDbl(objKaiinn.KaiinnNo))
            cmd.Parameters.AddWithValue("@KAIINN_SNO", CDbl(objKaiinn.KaiinnSno))
            ' For KamokuCD "55", this gives 5500 here and 5599 on the next line. A non-numeric
            ' code throws inside CDbl and ends in the -1 path.
            cmd.Parameters.AddWithValue("@KAMOKU_CD_FROM", CDbl(KamokuCD & "00"))
            cmd.Parameters.AddWithValue("@KAMOKU_CD_TO", CDbl(KamokuCD & "99"))
            cmd.Parameters.AddWithValue("@AITESAKI_CD", CDbl(AitesakiCD))
            reader = cmd.ExecuteReader()

            ' Only the first matching row is read. When several rows fall in the code range, any
            ' after the first are ignored.
            If reader.Read = False Then
                Kisyuzan = 0
                fnGetAitesakiKisyuzan = 1
                reader.Close()
                cn.Close()
                Exit Function
            Else
                Kisyuzan = NCK(reader("KAMOKU_KISYUZAN").ToString, "0")
                fnGetAitesakiKisyuzan = 0
            End If

        Catch E As Exception
            MessageBox.Show(E.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Kisyuzan = 0
            fnGetAitesakiKisyuzan = -1
            Exit Function
        End Try
        ' Reached only when a row was found, because the other two paths have already exited.
        reader.Close()
        cn.Close()

        fnGetAitesakiKisyuzan = 0

    End Function

    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format

        ' The tenant code comes from the last detail row formatted in this group. The total labels
        ' are emptied first, so an empty code leaves them blank, not showing the previous group's.
        lblTintaiKei.Text = ""
        lblReikinKei.Text = ""
        lblHosyouKei.Text = ""
        lblHosyouzan.Text = ""
        If lblAitesakiCD.Text = "" Then
            Exit Sub
        End If

        Dim KeiZenSekisyaku As Decimal
        Dim KeiZenSekisyou As Decimal
        Dim ZenKingaku As Decimal
        Dim ReiZenSekisyaku As Decimal
        Dim ReiZenSekisyou As Decimal
        Dim ReikinZenKingaku As Decimal
        Dim HosZenSekisyaku As Decimal
        Dim HosZenSekisyou As Decimal
        Dim HosyouKingaku As Decimal
        Dim KISYUZAN As Decimal
        Dim KamokuCD As String
        Dim ret As Integer

        ' Any non-zero result ends the footer with the total labels left blank.
        ret = commonApp.fnAPP_ZenKei3("55", frmJK00.spubYear, 12, lblAitesakiCD.Text, KeiZenSekisyaku, KeiZenSekisyou, 0, 1)
        If ret <> 0 Then
            Exit Sub
        End If

        ' Each total is the second amount minus the first. For example, 300000 and 100000 give
        ' 200000, which prints as "200,000".
        ZenKingaku = KeiZenSekisyou - KeiZenSekisyaku

        ret = commonApp.fnAPP_ZenKei3("56", frmJK00.spubYear, 12, lblAitesakiCD.Text, ReiZenSekisyaku, ReiZenSekisyou, 0, 1)
        If ret <> 0 Then
            Exit Sub
        End If

        ReikinZenKingaku = ReiZenSekisyou - ReiZenSekisyaku

        ret = commonApp.fnAPP_ZenKei3("35", frmJK00.spubYear, 12, lblAitesakiCD.Text, HosZenSekisyaku, HosZenSekisyou, 0, 1)
        If ret <> 0 Then
            Exit Sub
        End If

        HosyouKingaku = HosZenSekisyou - HosZenSekisyaku

        ' Uses the same account code as the first total query, so the opening balance matches that
        ' total.
        KamokuCD = "55"
        Dim STR_TUKI As String
        STR_TUKI = frmJK00.spubYear & objKaiinn.Kisyunbi

        '    ' 相手先科目期首残高を取得する
        ret = fnGetAitesakiKisyuzan(KamokuCD, lblAitesakiCD.Text, KISYUZAN)
        '次年は、会員の年の保証金の動きを期首残高に繰り越す
        If frmJK00.cmbTaisyouNen.SelectedIndex = 1 Then
            ret = commonApp.fnAPP_ZenKei3("35", frmJK00.spubYear - 1, 12, lblAitesakiCD.Text, HosZenSekisyaku, HosZenSekisyou, 0, 1)
            If ret <> 0 Then
                Exit Sub
            End If
            KISYUZAN = KISYUZAN + HosZenSekisyou - HosZenSekisyaku
        End If

        lblTintaiKei.Text = Format(ZenKingaku, "#,##0")
        lblReikinKei.Text = Format(ReikinZenKingaku, "#,##0")
        lblHosyouKei.Text = Format(HosyouKingaku, "#,##0")
        lblHosyouzan.Text = Format(KISYUZAN, "#,##0")

    End Sub

    Private Sub Rep_09_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Starts at 1 because PageHeader_AfterPrint adds one only after each header prints, so
        ' each header shows its own page number.
        lpcnt = 1

        'レポートサイズ設定
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait

        Me.PageSettings.Margins.Left = 0.5
        Me.PageSettings.Margins.Right = 0.2777778
        Me.PageSettings.Margins.Top = 0.5
        Me.PageSettings.Margins.Bottom = 0.5

        '   印字項目の設定
        If frmJK00.optKasituke.Checked = True Then
            lblTitle.Text = "貸付先別管理台帳"
            ' An empty DataField on GroupHeader2 drops the second grouping level in this layout.
            Me.GroupHeader1.DataField = "AITESAKI_CD"
            Me.GroupHeader2.DataField = ""
            Me.txtGroup1.DataField = "AITESAKI_NAME"
            Me.txtGroup2.DataField = ""
            Me.GroupFooter1.Height = 1.042
            txtGroup2.Text = ""
        Else
            lblTitle.Text = "月別管理台帳"
            Me.GroupHeader1.DataField = "KAMOKU_HOJYO_CD"
            Me.GroupHeader2.DataField = "TEKIYOU_NAME"
            Me.txtGroup1.DataField = "KAMOKU"
            Me.txtGroup2.DataField = "TEKIYOU_NAME"
            ' A height of 0 hides the totals footer in the monthly layout, though its Format event
            ' still runs.
            Me.GroupFooter1.Height = 0
        End If

        Me.txtDENPYO_NEN.DataField = "DENPYO_NEN"
        Me.txtDENPYO_TUKI.DataField = "DENPYO_TUKI"
        Me.txtDENPYO_HI.DataField = "DENPYO_HI"
        Me.txtNENGOU.DataField = "NENGOU"
        Me.txtNYUUKIN.DataField = "NYUUKIN"
        Me.txtAiteKamokuName.DataField = "AITE_NAME"
        txtKisyubi.Text = frmJK00.spubYear


        '       ＳＱＬ文の設定
        Dim SQLtxt As String
        Dim cmd As OleDbCommand

        ' Each sort must start with the active group fields, because the report groups consecutive
        ' rows and unsorted data would split the groups.
        If frmJK00.optKasituke.Checked = True Then
            SQLtxt = "select * from REP_09 order by AITESAKI_CD,DENPYO_DATE,TEKIYOU_TUKI"
        Else
            SQLtxt = "select * from REP_09 order by TEKIYOU_TUKI,TEKIYOU_NAME,AITESAKI_CD,DENPYO_DATE,SYLAL_NO"
        End If

        Try
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            '    '　データベースを開く
            cn.Open()

            '    ＳＱＬコマンド作成
            cmd = New OleDbCommand(SQLtxt, cn)
            reader = cmd.ExecuteReader()
            ' The open reader is the report's data, so the connection stays open here until
            ' ReportEnd.
            Me.DataSource = reader

        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Exit Sub
        End Try
    End Sub

    Private Sub Rep_09_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' Closes the connection that ReportStart opened and left open for the reader.
        If cn.State = ConnectionState.Open Then cn.Close()
    End Sub

    Private Sub PageHeader_AfterPrint(sender As Object, e As EventArgs) Handles PageHeader.AfterPrint
        lpcnt = lpcnt + 1

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' Built from the bound text boxes' current values, so the header reflects the row being
        ' printed at that point.
        Me.lblGengou.Text = Me.txtNENGOU.Text + Me.txtDENPYO_NEN.Text + "年"
        Me.lblPage.Text = lpcnt & "頁"
        Me.lblSyougou.Text = objKaiinn.Syougou
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If frmJK00.optKasituke.Checked = True Then
            ' Picks the text the current grouping does not already show, reading straight from the
            ' shared reader.
            Me.txtField.Text = NCK(reader("KAMOKU").ToString, "") & "　" & NCK(reader("TEKIYOU_NAME").ToString, "")
        Else
            Me.txtField.Text = NCK(reader("AITESAKI_NAME").ToString, "")
        End If
        ' GroupFooter1_Format reads this label, so it holds the code of the last detail row in the
        ' group.
        Me.lblAitesakiCD.Text = NCK(reader("AITESAKI_CD").ToString, "")
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

    End Sub
End Class
