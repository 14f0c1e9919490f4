' Prints a ledger from the REP_02 table, grouped either by account code or by sub-account code
' depending on FrmJ500.kamoku_flg. ReportStart opens an OLE DB connection to the Access database
' in the startup folder, binds a data reader as the report source and maps each text box to a
' column. ReportEnd closes that connection. Two fields carry state between section events: lpcnt
' is the printed page number and decides whether the header shows the stored carry-forward column
' or a computed one, and kurigaku holds the balance of the last printed detail row. Detail_Format
' switches the row layout on the KFLG column.
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Data.OleDb

Public Class Rep_02

#Region " REPORT イベント関連 "

    ''' <summary>
    ''' Opened in ReportStart and closed either in ReportEnd or in the ReportStart error path; the
    ''' reader below needs it open while rows are fetched.
    ''' </summary>
    Dim cn As New OleDb.OleDbConnection
    Dim reader As OleDb.OleDbDataReader
    Dim cmd As System.Data.OleDb.OleDbCommand

    '行カウンタ
    Dim lpcnt As Decimal
    '累計額
    Dim kurigaku As Decimal


#Region "印刷事前処理 - FETCHイベント（データセットの場合）"



    ''' <summary>
    ''' The EOF test has an empty body, so this handler changes nothing about the fetched rows.
    ''' </summary>
    Private Sub Rep_02_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If eArgs.EOF Then
        End If

    End Sub

#End Region
#Region "印刷後処理 - ReportEndイベント"

    Private Sub Rep_02_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        cn.Close()


    End Sub

#End Region
#Region "印刷前処理 - ReportStartイベント"

    Private Sub Rep_02_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Dim strSQL As String

        'カウンタの初期化
        lpcnt = 1

        ' Account mode groups on KAMOKU_CD and hides the sub-account title and name labels;
        ' sub-account mode groups on KAMOKU_HOJYO_CD and leaves those labels as designed.
        If FrmJ500.kamoku_flg = 1 Then
            '科目集計に変更
            lblTitle1.Text = "元　帳"
            GroupHeader1.DataField = "KAMOKU_CD"

            lblTitle2.Visible = False
            lblHojyokamoku.Visible = False
        Else
            '補助集計に変更
            lblTitle1.Text = "補　助　元　帳"
            GroupHeader1.DataField = "KAMOKU_HOJYO_CD"

        End If

        'レポートの設定を行う	
        Me.PageSettings.PaperKind = PaperKind.A4
        Me.PageSettings.Orientation = PageOrientation.Portrait
        Me.PageSettings.Margins.Left = 0.44791666F '1.137cm
        Me.PageSettings.Margins.Right = 0.00
        Me.PageSettings.Margins.Top = 0.5
        Me.PageSettings.Margins.Bottom = 0.5


        ' Detail rows print in sylal_No order, so the balance that Detail_AfterPrint keeps is that
        ' of the last row in this order.
        strSQL = "select * from REP_02 order by sylal_No"
        Try
            ' The database file is looked up next to the executable, and Open fails unless the Jet
            ' 4.0 provider is available.
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"

            cn.Open()

            cmd = New OleDbCommand(strSQL, cn)
            reader = cmd.ExecuteReader()
            ' The open reader itself, not a filled table, is the data source, so the connection
            ' must stay open until ReportEnd.
            Me.DataSource = reader


            lblSyougou.DataField = "SYOUGOU"
            txtAOIRO_REP_02_DENPYO_NEN.DataField = "DENPYO_NEN"
            txtAOIRO_REP_02_DENPYO_TUKI.DataField = "DENPYO_TUKI"
            txtAOIRO_REP_02_DENPYO_HI.DataField = "DENPYO_HI"
            txtAOIRO_REP_02_NENGOU.DataField = "NENGOU"
            txtAOIRO_REP_02_KAMOKUCD_WORK.DataField = "KAMOKU_CD"
            txtAOIRO_REP_02_KAMOKUMEI_WORK.DataField = "KAMOKU"
            txtAOIRO_REP_02_TEKIYOU_NAME.DataField = "TEKIYOU_NAME"
            txtAOIRO_REP_02_AITE_NAME.DataField = "AITE_NAME"
            txtAOIRO_REP_02_NYUUKIN.DataField = "NYUUKIN"
            txtAOIRO_REP_02_SYUKKINN.DataField = "SYUKKINN"
            txtAOIRO_REP_02_ZANDAKA.DataField = "ZANDAKA"
            txtAOIRO_REP_02_KURIKOSI.DataField = "KURIKOSI"
            KFLG.DataField = "KFLG"
            txtAOIRO_REP_02_ZEI_KUBUN.DataField = "ZEI_KUBUN"
            txtAOIRO_REP_02_KEIGENZEIRITU_NAME.DataField = "REP02_KEIGENZEIRITU_NAME"

            txtKisyuBi.Text = objKaiinn.Nen


        Catch ex As Exception

            ' On any failure the message is shown, an open connection is closed, and the rest of
            ' setup, including the tax-category check below, is skipped.
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If cn.State = ConnectionState.Open Then cn.Close()
            Exit Sub

        End Try
        '税区分チェック
        If objKaiinn.Zeikubun = 0 Then
            lblZeikubun.Visible = False
        End If


    End Sub

#End Region

#Region "仮印字領域- Formatイベント（ヘッダー）"

    ''' <summary>
    ''' Increments only after the header has printed, so PageHeader_Format on the same page still
    ''' sees the old value.
    ''' </summary>
    Private Sub PageHeader_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.AfterPrint
        'カウントアップ	
        lpcnt += 1

    End Sub

    ''' <summary>
    ''' lpcnt is 1 on the first page, where the stored KURIKOSI column is shown. On later pages
    ''' Label1 shows kurigaku, the balance of the last detail row printed before this header, with
    ''' thousands separators, e.g. 1234567 as 1,234,567.
    ''' </summary>
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        '繰越額の設定
        If lpcnt = 1 Then
            txtAOIRO_REP_02_KURIKOSI.Visible = True
            Label1.Visible = False
        Else
            Label1.Text = Format(kurigaku, "#,##0")
            txtAOIRO_REP_02_KURIKOSI.Visible = False
            Label1.Visible = True
        End If

        '頁
        lblPage.Text = lpcnt

        '補助科目名
        lblHojyokamoku.Text = txtAOIRO_REP_02_KAMOKUMEI_WORK.Text

        Dim Ret As Integer
        Dim M_KAMOKU_CD As Integer

        ' CInt throws if the code text is empty or not numeric; lblOyakamoku below reads
        ' objKamoku.Kamoku_Name after this call.
        M_KAMOKU_CD = CInt(txtAOIRO_REP_02_KAMOKUCD_WORK.Text)
        Ret = fnApp_GetKamokuInfo(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, CStr(M_KAMOKU_CD))

        lblOyakamoku.Text = objKamoku.Kamoku_Name


    End Sub

#End Region

#Region "仮印字領域- Formatイベント（ディテール）"

    ''' <summary>
    ''' Runs after every detail row, so by the next page header kurigaku holds the last row of the
    ''' previous page. CLng rounds a fraction to a whole number, e.g. 1234.5 becomes 1234.
    ''' </summary>
    Private Sub Detail_AfterPrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.AfterPrint

        '累計額に当ページの残高を格納する
        kurigaku = CLng(txtAOIRO_REP_02_ZANDAKA.Text)

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' Type 0 is a full entry row with date, counterparty, amounts, balance and tax columns.
        ' Types 2 and 3 hide all of these except the two amount columns, draw Line2 and move the
        ' description right; they differ only in Line1. Any other value matches no case, so each
        ' control keeps what the previous row set, and CInt throws on non-numeric text.
        Select Case CInt(KFLG.Text)
            Case 0
                txtAOIRO_REP_02_DENPYO_TUKI.Visible = True
                lblTuki.Visible = True
                txtAOIRO_REP_02_DENPYO_HI.Visible = True
                lblHi.Visible = True
                txtAOIRO_REP_02_AITE_NAME.Visible = True
                txtAOIRO_REP_02_NYUUKIN.Visible = True
                txtAOIRO_REP_02_SYUKKINN.Visible = True
                txtAOIRO_REP_02_ZANDAKA.Visible = True
                txtAOIRO_REP_02_ZEI_KUBUN.Visible = True
                txtAOIRO_REP_02_KEIGENZEIRITU_NAME.Visible = True

                Line2.Visible = False

                ' Only type 0 rows follow the ruling-line checkbox on FrmJ500.
                If FrmJ500.chkKeisen.Checked = True Then
                    Line1.Visible = True
                Else
                    Line1.Visible = False
                End If


                txtAOIRO_REP_02_TEKIYOU_NAME.Left = 0.8368056

            Case 2
                txtAOIRO_REP_02_DENPYO_TUKI.Visible = False
                lblTuki.Visible = False
                txtAOIRO_REP_02_DENPYO_HI.Visible = False
                lblHi.Visible = False
                txtAOIRO_REP_02_AITE_NAME.Visible = False
                txtAOIRO_REP_02_NYUUKIN.Visible = True
                txtAOIRO_REP_02_SYUKKINN.Visible = True
                txtAOIRO_REP_02_ZANDAKA.Visible = False
                txtAOIRO_REP_02_ZEI_KUBUN.Visible = False
                txtAOIRO_REP_02_KEIGENZEIRITU_NAME.Visible = False

                Line2.Visible = True
                Line1.Visible = False

                txtAOIRO_REP_02_TEKIYOU_NAME.Left = 1.0333333

            Case 3
                txtAOIRO_REP_02_DENPYO_TUKI.Visible = False
                lblTuki.Visible = False
                txtAOIRO_REP_02_DENPYO_HI.Visible = False
                lblHi.Visible = False
                txtAOIRO_REP_02_AITE_NAME.Visible = False
                txtAOIRO_REP_02_NYUUKIN.Visible = True
                txtAOIRO_REP_02_SYUKKINN.Visible = True
                txtAOIRO_REP_02_ZANDAKA.Visible = False
                txtAOIRO_REP_02_ZEI_KUBUN.Visible = False
                txtAOIRO_REP_02_KEIGENZEIRITU_NAME.Visible = False

                Line2.Visible = True
                Line1.Visible = True

                txtAOIRO_REP_02_TEKIYOU_NAME.Left = 1.0333333

        End Select
    End Sub

#End Region
    ''' <summary>
    ''' Resets the page counter after each group footer, so the next PageHeader_AfterPrint increment
    ''' takes it to 1.
    ''' </summary>
    Private Sub GroupFooter1_AfterPrint(sender As Object, e As EventArgs) Handles GroupFooter1.AfterPrint
        lpcnt = 0
    End Sub
#End Region
End Class
