''' <summary>
''' Prints a ledger from the REP_06 table, grouped by AITESAKI_CD, with its title and column labels
''' chosen by the first command-line argument. ReportStart opens the Access database, maps the
''' fields and binds a data reader ordered by sylal_No. For each row, Detail_Format shows or hides
''' columns and rule lines according to KFLG. Detail_AfterPrint keeps the last printed ZANDAKA in
''' kurigaku, and PageHeader_Format shows KURIKOSI when lpcnt is 1 and kurigaku otherwise. lpcnt
''' rises after each page header and drops to 0 after each group footer, and ReportEnd closes the
''' connection the reader depends on.
''' </summary>
Public Class Rep_06

    ''' <summary>
    ''' Page counter read by PageHeader_Format; ReportStart sets it to 1.
    ''' </summary>
    Public lpcnt As Decimal
    ''' <summary>
    ''' Balance of the detail row printed last, shown at the top of later pages.
    ''' </summary>
    Public kurigaku As Decimal
    ''' <summary>
    ''' Kept at class level because the reader bound as DataSource needs it open while the report
    ''' runs; it is closed in ReportEnd, or in the Catch when loading fails.
    ''' </summary>
    Dim cn As New System.Data.OleDb.OleDbConnection()


    ''' <summary>
    ''' レポートのスタート
    ''' </summary>
    Private Sub Rep_06_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Dim dr As System.Data.OleDb.OleDbDataReader 'データリーダー
        Dim com As System.Data.OleDb.OleDbCommand 'コマンド
        Dim sql As String 'SQL文格納用
        Dim args() As String
        Dim mode As String

        ' Element 0 is the program path, so args(1) is the first real argument; it is read outside
        ' the Try, so a run without an argument throws.
        args = System.Environment.GetCommandLineArgs()

        mode = args(1)

        lpcnt = 1

        'レポートシート用紙の設定====================================================================================
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.Margins.Left = 0.5
        Me.PageSettings.Margins.Right = 0.2777778
        Me.PageSettings.Margins.Top = 0.5
        Me.PageSettings.Margins.Bottom = 0.5

        '合計、小計計算用のセクションの高さ
        Me.Detail.Height = Me.Line2.Y1

        '＜繰越＞の後にすぐ＜累計＞が表示されるようにする
        Me.lblTopZANDAKA.Location = Me.txtKURIKOSI.Location

        ' Modes 0 and 2 bind the two amount columns directly, while mode 1 swaps NYUUKIN and
        ' SYUKKINN; any other value leaves the titles and these two bindings as designed.
        If mode = "0" Then

            Me.lblTitle.Text = "売掛帳"
            Me.lblNyuukin.Text = "[売  上  金  額]"
            Me.lblSyukkin.Text = "[受  入  金  額]"
            Me.txtNYUUKIN.DataField = "NYUUKIN"
            Me.txtSYUKKINN.DataField = "SYUKKINN"
            Me.lblTitle2.Text = "得意先"

            '買掛帳
        ElseIf mode = "1" Then
            Me.lblTitle.Text = "買掛帳"
            Me.lblNyuukin.Text = "[仕  入  金  額]"
            Me.lblSyukkin.Text = "[支  払  金  額]"
            Me.txtNYUUKIN.DataField = "SYUKKINN"
            Me.txtSYUKKINN.DataField = "NYUUKIN"
            Me.lblTitle2.Text = "得意先"

            '銀行勘定帳
        ElseIf mode = "2" Then
            Me.lblTitle.Text = "銀行勘定帳"
            Me.lblNyuukin.Text = "[  預　　入  ]"
            Me.lblSyukkin.Text = "[  引　　出  ]"
            Me.txtNYUUKIN.DataField = "NYUUKIN"
            Me.txtSYUKKINN.DataField = "SYUKKINN"
            Me.lblTitle2.Text = "銀行名"
        End If

        Me.txtDENPYO_NEN.DataField = "DENPYO_NEN"
        Me.txtNENGOU.DataField = "NENGOU"
        Me.txtDENPYO_TUKI.DataField = "DENPYO_TUKI"
        Me.txtDENPYO_HI.DataField = "DENPYO_HI"
        Me.txtAITE_NAME.DataField = "AITE_NAME"
        Me.txtZANDAKA.DataField = "ZANDAKA"
        Me.txtFLG.DataField = "KFLG"
        Me.txtKURIKOSI.DataField = "KURIKOSI"
        Me.txtAITESAKI_NAME_WORK.DataField = "AITESAKI_NAME"


        ' A new group starts at each change of AITESAKI_CD in the row stream, so one partner's
        ' rows must arrive together.
        Me.grpAitesakiHeader.DataField = "AITESAKI_CD"

        Me.txtKisyuBi.Text = commonApp.objKaiinn.Nen

        sql = "select * from REP_06 order by sylal_No"

        Try
            ' The database file is looked up in the executable's folder.
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & System.Windows.Forms.Application.StartupPath & "\aoiro6_h.mdb"

            cn.Open()
            com = New System.Data.OleDb.OleDbCommand(sql, cn)
            dr = com.ExecuteReader()

            ' The reader is consumed while the report runs, so cn must stay open after this method
            ' returns.
            Me.DataSource = dr

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)

            'DB切断
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' セクション表示毎処理
    ''' </summary>
    Private Sub Detail_AfterPrint(sender As Object, e As EventArgs) Handles Detail.AfterPrint
        ' CLng rounds any fraction, and a blank or non-numeric ZANDAKA throws; at a page break
        ' this holds the last balance of the previous page.
        kurigaku = CLng(txtZANDAKA.Text)
    End Sub

    ''' <summary>
    ''' セクションフォーマット時処理
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        ' A KFLG value other than 0, 2 or 3 matches no Case and keeps the visibility set by the
        ' previous row; non-numeric text throws.
        Select Case CInt(txtFLG.Text)

            '項目を表示する場合
            Case 0
                txtDENPYO_TUKI.Visible = True
                lblTuki.Visible = True
                txtDENPYO_HI.Visible = True
                lblHi.Visible = True
                txtNYUUKIN.Visible = True
                txtSYUKKINN.Visible = True
                txtZANDAKA.Visible = True
                Me.Line1.Visible = False
                Me.Line2.Visible = False

                '＜合計＞を印字する場合
            Case 2
                txtDENPYO_TUKI.Visible = False
                lblTuki.Visible = False
                txtDENPYO_HI.Visible = False
                lblHi.Visible = False
                txtNYUUKIN.Visible = True
                txtSYUKKINN.Visible = True
                txtZANDAKA.Visible = False
                Me.Line1.Visible = True
                Me.Line2.Visible = False

                '＜小計＞を印字する場合
            Case 3
                txtDENPYO_TUKI.Visible = False
                lblTuki.Visible = False
                txtDENPYO_HI.Visible = False
                lblHi.Visible = False
                txtNYUUKIN.Visible = True
                txtSYUKKINN.Visible = True
                txtZANDAKA.Visible = False
                ' Unlike the total case, a subtotal also draws Line2.
                Me.Line1.Visible = True
                Me.Line2.Visible = True

        End Select


    End Sub

    ''' <summary>
    ''' 総合帳のページヘッダー表示時処理
    ''' </summary>
    Private Sub PageHeader_AfterPrint(sender As Object, e As EventArgs) Handles PageHeader.AfterPrint

        ' The increment comes after the header is formatted, so PageHeader_Format sees 1 on the
        ' first page and 2 on the second.
        lpcnt += 1

    End Sub

    ''' <summary>
    ''' 総合帳のページヘッダーフォーマット時処理
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        Me.lblGengou.Text = Me.txtNENGOU.Text & txtDENPYO_NEN.Text & "年"

        '1頁の場合は<繰越>の頁
        If lpcnt = 1 Then
            txtKURIKOSI.Visible = True
            lblTopZANDAKA.Visible = False
        Else
            '2頁以降は<累計>の頁
            Me.lblTopZANDAKA.Text = Format(kurigaku, "#,##0")
            Me.txtKURIKOSI.Visible = False
            Me.lblTopZANDAKA.Visible = True
        End If

        lblPage.Text = lpcnt & "頁"

        ' Takes the partner name from the field bound to AITESAKI_NAME, using the row that is
        ' current when the header formats.
        lblAitesaki.Text = txtAITESAKI_NAME_WORK.Text
    End Sub

    ''' <summary>
    ''' レポート終了時処理
    ''' </summary>
    Private Sub Rep_06_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

        'DB切断
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If


    End Sub

    ''' <summary>
    ''' 宛先のフッター表示時処理
    ''' </summary>
    Private Sub grpAitesakiFooter_AfterPrint(sender As Object, e As EventArgs) Handles grpAitesakiFooter.AfterPrint

        ' Sets the counter to zero after each group footer; the next page header is formatted with
        ' this value before PageHeader_AfterPrint adds one.
        lpcnt = 0

    End Sub
End Class
