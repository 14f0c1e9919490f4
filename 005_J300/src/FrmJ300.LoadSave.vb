Imports System.Data.OleDb

Partial Public Class FrmJ300

    '表示中の伝票日付（yyyymmdd）と振替伝票の表示範囲（yyyymmdd）
    Dim sDenpyouDate As String
    ''' <summary>
    ''' fnLoadDay sets these from the display range. fnSaveSiwake's delete reuses them, so a save
    ''' replaces exactly the range that was last loaded.
    ''' </summary>
    Dim sFromDate As String
    Dim sToDate As String
    '科目名称（４桁コード → 名称）
    Dim dicKamokuName As New Dictionary(Of String, String)
    '日計表の行へ移した仕訳の伝票シリアル番号（行 → シリアル番号）
    Dim dicNikkeiSyl As New Dictionary(Of Integer, List(Of Long))

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmJ300_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intI As Integer

        'タイトルを設定する
        Me.Text = "青色会計ソフトVer6.0<仕訳入力>"
        'キーイベントをフォームで取得
        Me.KeyPreview = True
        'プロセスチェック
        If System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName).Length > 1 Then
            'すでに起動していると判断する
            MessageBox.Show("アプリケーションは既に起動されています。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            'アプリケーションを終了する
            End
        End If

        'インスタンス生成
        objKaiinn = New clsKaiinn
        objKamoku = New clsKamoku

        '会員情報を取得する
        Me.Cursor = Cursors.WaitCursor
        ' A result of 1 means no member record, and any other non-zero result ends the application
        ' without a message. The application only continues on 0.
        intI = commonApp.fnApp_GetKaiinnInfo("", "")
        Me.Cursor = Cursors.Default
        If intI = 1 Then
            Beep()
            MessageBox.Show("会員情報がありません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            'アプリケーションを終了する
            End
        ElseIf intI <> 0 Then
            End
        End If
        Call fnDispKaiinn()

        '対象年度（当年）、振替伝票の表示範囲（日）
        cmbNen.SelectedIndex = 0
        ' Setting cmbNen just above raises its SelectedIndexChanged, which fills lblNen.
        ' fnConvDate and fnLoadDay read lblNen.
        cmbHyoujiHani.SelectedIndex = 0

        '枝番初期表示
        txtSNo.Text = "1"

        '科目一覧は科目一覧表示で開く
        pnlKamokuItiran.Visible = False

        ContorolEnabled("初期")
    End Sub

    '会員情報の表示
    Private Sub fnDispKaiinn()
        ' lblKaiinnNo is not only for display. sprdFurikae_LeaveCell and sprdNikkei_LeaveCell pass
        ' its text and txtSNo to the account lookups.
        lblKaiinnNo.Text = objKaiinn.KaiinnNo
        lblKaiinnSimei.Text = objKaiinn.Name
        lblSyougou.Text = objKaiinn.Syougou
        lblDiv.Text = CStr(objKaiinn.Div)
        lblOut.Text = CStr(objKaiinn.Out)
        lblZeikubun.Text = CStr(objKaiinn.Zeikubun)
    End Sub

    '対象年度：当年は会員の年度、次年はその翌年（fnApp_ConvNen が読む）
    Private Sub cmbNen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNen.Click, cmbNen.SelectedIndexChanged
        If cmbNen.SelectedIndex = 1 Then
            ' Next year is the member's Nen plus one, formatted to four digits. Any other index,
            ' including -1, gives the member's own year.
            lblNen.Text = Format(objKaiinn.Nen + 1, "0000")
        Else
            lblNen.Text = Format(objKaiinn.Nen, "0000")
        End If
    End Sub

    Private Sub lblSyougou_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSyougou.Click

    End Sub

    'タブを切り替えたら、そのタブの表へ
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        If TabControl1.SelectedIndex = 0 Then
            sprdNikkei.Focus()
        Else
            sprdFurikae.Focus()
        End If
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

#Region "確定"
    Private Sub cmdConf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConf.Click
        Dim intI As Integer

        '枝番
        If Trim(txtSNo.Text) = "" Then
            Beep()
            MessageBox.Show("枝番が入力されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtSNo.Focus()
            Exit Sub
        End If

        '枝番の会員情報を取得する
        intI = commonApp.fnApp_GetKaiinnInfo(objKaiinn.KaiinnNo, txtSNo.Text)
        ' A result of 1 is a missing branch record and is reported. Other non-zero results stop
        ' without a message.
        If intI = 1 Then
            Beep()
            MessageBox.Show("会員情報がありません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtSNo.Focus()
            Exit Sub
        ElseIf intI <> 0 Then
            Exit Sub
        End If
        ' The branch record may carry a different Nen, so lblNen is computed again from it before
        ' any date is converted.
        Call fnDispKaiinn()
        Call cmbNen_Click(cmbNen, EventArgs.Empty)

        '伝票月日
        If fnConvDate(txtDenpyouTukihi.Text) = "" Then
            Beep()
            MessageBox.Show("伝票月日が不正です。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtDenpyouTukihi.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The 確定 state is entered only after the sheets have loaded without error.
        intI = fnLoadDay()
        Me.Cursor = Cursors.Default
        If intI <> 0 Then Exit Sub

        ContorolEnabled("確定")
    End Sub

    ''' <summary>
    ''' 月日（"0415"、"4/15"、"04/15"）を対象年度の日付 yyyymmdd にする。日付でなければ ""。
    ''' </summary>
    Private Function fnConvDate(ByVal sTukihi As String) As String
        Dim sDate As String

        sTukihi = Trim(sTukihi)
        If sTukihi = "" Then Return ""
        ' The year comes from fnApp_ConvNen, which uses the period start, the selected year and
        ' the month-day itself.
        sDate = commonApp.fnApp_ConvNen(objKaiinn.Kisyunbi, lblNen.Text, sTukihi)
        If InStr(1, sTukihi, "/") = 0 Then
            ' Input without a slash must be at most four digits. "415" pads to "0415" and becomes
            ' year/04/15, while "12345" is rejected.
            If Not IsNumeric(sTukihi) Or Len(sTukihi) > 4 Then Return ""
            sDate = sDate & "/" & Strings.Left(Format(CInt(sTukihi), "0000"), 2) & "/" & Strings.Right(Format(CInt(sTukihi), "0000"), 2)
        Else
            ' With a slash the text is appended as it is, so "4/15" gives year/4/15, which IsDate
            ' accepts.
            sDate = sDate & "/" & sTukihi
        End If
        ' Impossible days fail here. "0230" gives year/02/30 and returns "".
        If IsDate(sDate) = False Then Return ""
        Return Format(CDate(sDate), "yyyyMMdd")
    End Function

    ''' <summary>
    ''' 画面の枝番・伝票月日・表示範囲で、日計表と振替伝票を読み直す。0:正常 -1:エラー
    '''
    ''' 仕訳の振り分け：
    '''   表示範囲（日・月・年）の仕訳のうち、伝票月日の日の仕訳で次のものは日計表の行へ移す（Dataset）。
    '''     借方が現金(1100)　　　　　　　→ 貸方科目の入金欄の行の「現金」
    '''     貸方が現金　　　　　　　　　　→ 借方科目の出金欄の行の「現金」
    '''     現金を含まず貸方が入金欄の科目 → その行の「現金以外」（借方がコード）
    '''     現金を含まず借方が出金欄の科目 → その行の「現金以外」（貸方がコード）
    '''   事業主貸(32-00)と家事消費(55-02)の仕訳は、家事消費欄へ（fnKaji）。
    '''   それ以外はすべて振替伝票の行にする。日計表に行の無い現金の仕訳は、非表示分科目現金
    '''   （lblNyuGenkin / lblSyutuGenkin）として本日現金残高に入れる（55-02 は fnKaji が入れる）。
    '''   保存はこの範囲の仕訳を、振替伝票・日計表・家事消費から書き直すので、保存して確定すると同じ表になる。
    '''   ただし複数の伝票をまとめた日計表の行（伝票数２以上、ロック行）は、保存しても元の仕訳のまま残す。
    ''' </summary>
    Public Function fnLoadDay() As Integer
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim daDB As New OleDbDataAdapter
        Dim ds As New DataSet("仕訳")
        Dim strSQL As String
        Dim tbSiwake As DataTable
        Dim sheetView As FarPoint.Win.Spread.SheetView
        Dim objFurikae As clsFurikaeData
        Dim sKari, sKasi As String
        Dim iRow As Integer
        Dim wKari, wKasi, wZan As Decimal

        sDenpyouDate = fnConvDate(txtDenpyouTukihi.Text)
        If sDenpyouDate = "" Then Return -1
        ' The box is rewritten to the normalized MM/dd form, so "415" is shown as "04/15".
        txtDenpyouTukihi.Text = Mid(sDenpyouDate, 5, 2) & "/" & Strings.Right(sDenpyouDate, 2)

        '振替伝票の表示範囲
        Select Case cmbHyoujiHani.Text
            Case "月"
                ' DENPYO_DATE is compared as yyyymmdd text, so day 31 serves as an upper bound
                ' that also covers shorter months.
                sFromDate = Strings.Left(sDenpyouDate, 6) & "01"
                sToDate = Strings.Left(sDenpyouDate, 6) & "31"
            Case "年"
                ' Kisyunbi is formatted to four digits as month and day and placed after the
                ' selected year. The end date comes from fnApp_KaikeiLastDate.
                sFromDate = Format(CInt(lblNen.Text), "0000") & Format(objKaiinn.Kisyunbi, "0000")
                sToDate = commonApp.fnApp_KaikeiLastDate(CInt(lblNen.Text))
            Case Else
                ' "日" and any other text load the voucher date alone.
                sFromDate = sDenpyouDate
                sToDate = sDenpyouDate
        End Select

        '日計表の科目、家事消費の税区分
        If fnSetNikkeiKamoku() <> 0 Then Return -1
        ' This must run before the loop below, which indexes cmbKajiSyouhi.Items by tax code.
        ' fnSetNikkeiKamoku must also come first, because it builds the rows and dicKamokuName
        ' that the distribution uses.
        Call fnSetKajiSyouhi()

        '表示範囲の仕訳
        cnDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        strSQL = "Select DENPYO_DATE,DENPYO_SYL,KARI_MKAMOKU_CD,KASI_MKAMOKU_CD,DENPYO_KINGAKU,DENPYO_TEKIYOU,"
        strSQL = strSQL & "AITESAKI_CD,ZEI_KUBUN_CD,TEKIYOU_CD,KEIGENZEIRITU_CD From DAT_SIWAKE"
        strSQL = strSQL & " Where KAIINN_NO = ? And KAIINN_SNO = ? And DENPYO_DATE >= ? And DENPYO_DATE <= ?"
        ' Rows are shown and placed in date order, then in serial order.
        strSQL = strSQL & " Order By DENPYO_DATE, DENPYO_SYL"
        Try
            cnDB.Open()
            cmdDB = New OleDbCommand(strSQL, cnDB)
            cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnNo)
            cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnSno)
            cmdDB.Parameters.AddWithValue("?", sFromDate)
            cmdDB.Parameters.AddWithValue("?", sToDate)
            daDB.SelectCommand = cmdDB
            daDB.Fill(ds, "仕訳")
            tbSiwake = ds.Tables("仕訳")
            cnDB.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        sheetView = sprdFurikae.Sheets(0)
        sheetView.RowCount = 0
        ' State from the previous load is dropped. A pending code change must not clear fields on
        ' the new rows, and dicNikkeiSyl and the cash labels are rebuilt by the loop.
        gChangeKamokuCodeF = 0
        dicNikkeiSyl.Clear()
        txtKajiSyouhi.Text = ""
        lblNyuGenkin.Text = ""
        lblSyutuGenkin.Text = ""

        For Each drSiwake As DataRow In tbSiwake.Rows
            objFurikae = New clsFurikaeData
            objFurikae.日付 = drSiwake("DENPYO_DATE").ToString
            ' The stored yyyymmdd date becomes the MM/dd shown in column 0. For example, yyyy0415
            ' becomes "04/15".
            objFurikae.月日 = Mid(objFurikae.日付, 5, 2) & "/" & Strings.Right(objFurikae.日付, 2)
            objFurikae.伝票シリアル番号 = CLng(common.NCK(drSiwake("DENPYO_SYL").ToString, "0"))
            objFurikae.金額 = CDec(common.NCK(drSiwake("DENPYO_KINGAKU").ToString, "0"))
            objFurikae.摘要 = drSiwake("DENPYO_TEKIYOU").ToString
            objFurikae.相手先コード = CLng(common.NCK(drSiwake("AITESAKI_CD").ToString, "0"))
            objFurikae.税区分コード = CInt(common.NCK(drSiwake("ZEI_KUBUN_CD").ToString, "0"))
            ' fnSetKajiSyouhi places each tax name at the index equal to its code. Codes past the
            ' end of the list get a blank name.
            If objFurikae.税区分コード < cmbKajiSyouhi.Items.Count Then
                objFurikae.税区分 = cmbKajiSyouhi.Items(objFurikae.税区分コード).ToString
            Else
                objFurikae.税区分 = ""
            End If
            objFurikae.摘要コード = CLng(common.NCK(drSiwake("TEKIYOU_CD").ToString, "0"))
            objFurikae.軽減税率コード = common.NCK(drSiwake("KEIGENZEIRITU_CD").ToString, "")
            ' Rows loaded from the database count as already checked (0).
            objFurikae.LeaveCellFlg = 0
            ' Codes are padded to four digits, so 1100 stays "1100" and 500 becomes "0500".
            sKari = Format(CInt(common.NCK(drSiwake("KARI_MKAMOKU_CD").ToString, "0")), "0000")
            sKasi = Format(CInt(common.NCK(drSiwake("KASI_MKAMOKU_CD").ToString, "0")), "0000")
            objFurikae.借方4桁コード = sKari
            objFurikae.貸方4桁コード = sKasi

            ' Only journals dated on the voucher day itself can go to 日計表 or the 家事消費 box. Other
            ' days in the range always become sprdFurikae rows.
            If objFurikae.日付 = sDenpyouDate Then
                '家事消費
                If sKari = "5502" Or sKasi = "5502" Then
                    fnKaji(Strings.Left(sKari, 2), Strings.Right(sKari, 2), Strings.Left(sKasi, 2), Strings.Right(sKasi, 2), _
                           objFurikae.金額, objFurikae.税区分コード)
                    If sKari = "3200" Or sKasi = "3200" Then GoTo loop_fnLoadDay
                ElseIf fnSetNikkeiSiwake(objFurikae) = 1 Then
                    GoTo loop_fnLoadDay
                ElseIf sKari = "1100" Then
                    '日計表に行の無い科目の現金
                    lblNyuGenkin.Text = Format(CLng(common.NCK(Trim(lblNyuGenkin.Text), "0")) + objFurikae.金額, "#,##0")
                ElseIf sKasi = "1100" Then
                    lblSyutuGenkin.Text = Format(CLng(common.NCK(Trim(lblSyutuGenkin.Text), "0")) + objFurikae.金額, "#,##0")
                End If
            End If

            '振替伝票の行
            iRow = sheetView.RowCount
            sheetView.RowCount = iRow + 1
            Call fnSetFurikaeRow(iRow, objFurikae)
loop_fnLoadDay:
        Next drSiwake
        '入力用の空の行
        sheetView.RowCount = sheetView.RowCount + 1

        '前日現金残高
        If commonApp.fnApp_ZenZan(objKaiinn.KaiinnSno, "1100", sDenpyouDate, wKari, wKasi, wZan, 0) <> 0 Then
            ' On failure the sheets stay filled, but the previous-day balance and today's cash are
            ' not updated.
            Return -1
        End If
        lblZenGenkinZandaka.Text = Format(wZan, "#,##0")
        Call fnCalcHonjituGenkin()

        Return 0
    End Function

    ''' <summary>
    ''' 日計表に会員の科目を並べる。入力順（KAMOKU_INPGNO が 0 より大きい科目）に、残高が貸方の科目を
    ''' 入金欄（0 ～ glInpRow-1、合計 glInpRow）、借方の科目を出金欄（～ glOutRow-1、合計 glOutRow）へ。
    ''' 現金(1100)、家事消費(5502)、補助のある親科目は並べない。
    ''' </summary>
    Private Function fnSetNikkeiKamoku() As Integer
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim daDB As New OleDbDataAdapter
        Dim ds As New DataSet("科目マスタ")
        Dim strSQL As String
        Dim tbKamoku As DataTable
        Dim sheetView As FarPoint.Win.Spread.SheetView
        Dim lstInp As New List(Of DataRow)
        Dim lstOut As New List(Of DataRow)
        Dim sCode As String
        Dim iRow As Integer

        cnDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        ' Sorting by KAMOKU_INPGNO, then by code, sets the order of rows within each section.
        strSQL = "Select MKAMOKU_CD,KAMOKU_NAME,KAMOKU_ZAN,KAMOKU_HOJYO,KAMOKU_INPGNO From MST_KAMOKU"
        strSQL = strSQL & " Where KAIINN_NO = ? And KAIINN_SNO = ? And KAMOKU_YOBI5 = 0"
        strSQL = strSQL & " Order By KAMOKU_INPGNO, MKAMOKU_CD"
        Try
            cnDB.Open()
            cmdDB = New OleDbCommand(strSQL, cnDB)
            cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnNo)
            cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnSno)
            daDB.SelectCommand = cmdDB
            daDB.Fill(ds, "科目マスタ")
            tbKamoku = ds.Tables("科目マスタ")
            cnDB.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        dicKamokuName.Clear()
        For Each drKamoku As DataRow In tbKamoku.Rows
            sCode = Format(CInt(common.NCK(drKamoku("MKAMOKU_CD").ToString, "0")), "0000")
            ' Every account gets a name entry, including ones not placed as rows, so fnKamokuName
            ' can name any code in a sprdFurikae row.
            dicKamokuName(sCode) = drKamoku("KAMOKU_NAME").ToString
            ' And does not short-circuit, so all four tests are evaluated for every account.
            If CInt(common.NCK(drKamoku("KAMOKU_INPGNO").ToString, "0")) > 0 And _
               common.NCK(drKamoku("KAMOKU_HOJYO").ToString, "0") <> "1" And _
               sCode <> "1100" And sCode <> "5502" Then
                If common.NCK(drKamoku("KAMOKU_ZAN").ToString, "0") = "1" Then
                    lstInp.Add(drKamoku)
                Else
                    lstOut.Add(drKamoku)
                End If
            End If
        Next

        ' Layout example: with 3 入金 and 4 出金 accounts, glInpRow is 3 and glOutRow is 8. Rows 0 to
        ' 2 are 入金, row 3 is 入金合計, rows 4 to 7 are 出金 and row 8 is 出金合計.
        glInpRow = lstInp.Count
        glOutRow = glInpRow + 1 + lstOut.Count
        sheetView = sprdNikkei.Sheets(0)
        ' Setting RowCount to 0 first drops the previous cell contents before the new rows are
        ' created.
        sheetView.RowCount = 0
        sheetView.RowCount = glOutRow + 1
        iRow = 0
        For Each drKamoku As DataRow In lstInp.Concat(lstOut)
            ' This steps over the 入金合計 row. When there are no 入金 accounts, glInpRow is 0 and the
            ' first account goes to row 1.
            If iRow = glInpRow Then iRow = iRow + 1
            sCode = Format(CInt(common.NCK(drKamoku("MKAMOKU_CD").ToString, "0")), "0000")
            sheetView.Cells(iRow, 3).Value = drKamoku("KAMOKU_NAME").ToString
            ' The code is split into its two halves. fnNikkeiRow and SetNikkeiObj join columns 5
            ' and 6 back into the four-digit code.
            sheetView.Cells(iRow, 5).Value = Strings.Left(sCode, 2)
            sheetView.Cells(iRow, 6).Value = Strings.Right(sCode, 2)
            ' Column 8 keeps the row's own account name. Column 3 is restored from it whenever the
            ' 現金以外 code is cleared.
            sheetView.Cells(iRow, 8).Value = drKamoku("KAMOKU_NAME").ToString
            iRow = iRow + 1
        Next
        sheetView.Cells(glInpRow, 3).Value = "入金合計"
        ' Only columns 0 to 4 of the total rows are locked.
        sheetView.Cells(glInpRow, 0, glInpRow, 4).Locked = True
        sheetView.Cells(glOutRow, 3).Value = "出金合計"
        sheetView.Cells(glOutRow, 0, glOutRow, 4).Locked = True

        Return 0
    End Function

    ''' <summary>
    ''' 家事消費の税区分（cmbKajiSyouhi）。fnKaji が税区分コードをそのまま SelectedIndex にするので、
    ''' 項目の位置を税区分コードに合わせる（無いコードの位置は空欄）。
    ''' </summary>
    Private Sub fnSetKajiSyouhi()
        Dim tbZeikubun As DataTable = Nothing
        Dim tbHojyo As DataTable = Nothing

        cmbKajiSyouhi.Items.Clear()
        ' The call fills tbZeikubun, which is then filtered to the member's own tax category.
        commonApp.fnApp_GetZeikubunInfo(tbZeikubun)
        For Each drZei As DataRow In tbZeikubun.Rows
            If common.NCK(drZei("KAIINN_ZEIKUBUN").ToString, "0") = CStr(objKaiinn.Zeikubun) Then
                ' Blanks are padded until the count reaches the code, so the name lands at index =
                ' code. For codes 1 and 3 the list is "", name1, "", name3. This holds only when
                ' the rows come in ascending code order.
                Do While cmbKajiSyouhi.Items.Count < CInt(common.NCK(drZei("ZEI_KUBUN_CD").ToString, "0"))
                    cmbKajiSyouhi.Items.Add("")
                Loop
                cmbKajiSyouhi.Items.Add(drZei("ZEI_KUBUN").ToString)
            End If
        Next
        ' At least one item is kept so that SelectedIndex 0 below is valid.
        If cmbKajiSyouhi.Items.Count = 0 Then
            cmbKajiSyouhi.Items.Add("")
        End If
        cmbKajiSyouhi.SelectedIndex = 0

        '家事消費明細：売上(55)の補助科目の数（２以上で家事消費 55-02 がある）
        commonApp.fnApp_Hojyoselect("5500", tbHojyo)
        lblKajiSyouhiMeisai.Text = CStr(tbHojyo.Rows.Count)
    End Sub

    '４桁コードの表示（補助 00 は２桁、9800 は空欄）
    Private Function fnDispCode(ByVal sCode As String) As String
        ' For example, "5500" shows as "55" and "5502" shows as "5502". "9800" is what
        ' fnSaveSiwake writes for a blank 現金以外 code, so it reloads as an empty cell.
        If sCode = "9800" Then Return ""
        If Strings.Right(sCode, 2) = "00" Then Return Strings.Left(sCode, 2)
        Return sCode
    End Function

    Private Function fnKamokuName(ByVal sCode As String) As String
        If sCode = "9800" Or dicKamokuName.ContainsKey(sCode) = False Then Return ""
        Return dicKamokuName(sCode)
    End Function

    ''' <summary>
    ''' 仕訳１件を日計表の行へ移す（振り分けは fnLoadDay の説明のとおり）。1:移した 0:行が無い
    ''' </summary>
    Private Function fnSetNikkeiSiwake(ByVal objFurikae As clsFurikaeData) As Integer
        Dim sKari As String = objFurikae.借方4桁コード
        Dim sKasi As String = objFurikae.貸方4桁コード
        Dim iRow As Integer = -1

        ' Cash on the debit side looks for the credit account among the 入金 rows only, and cash on
        ' the credit side looks for the debit account among the 出金 rows only.
        If sKari = "1100" And sKasi <> "1100" Then
            iRow = fnNikkeiRow(sKasi, 0, glInpRow - 1)
            If iRow >= 0 Then Dataset(Strings.Left(sKasi, 2), Strings.Right(sKasi, 2), "11", "00", "", objFurikae, iRow, iRow)
        ElseIf sKasi = "1100" And sKari <> "1100" Then
            iRow = fnNikkeiRow(sKari, glInpRow + 1, glOutRow - 1)
            If iRow >= 0 Then Dataset(Strings.Left(sKari, 2), Strings.Right(sKari, 2), "11", "00", "", objFurikae, iRow, iRow)
        ElseIf sKari <> "1100" And sKasi <> "1100" Then
            iRow = fnNikkeiRow(sKasi, 0, glInpRow - 1)
            If iRow >= 0 Then
                Dataset(Strings.Left(sKasi, 2), Strings.Right(sKasi, 2), Strings.Left(sKari, 2), Strings.Right(sKari, 2), fnKamokuName(sKari), objFurikae, iRow, iRow)
            Else
                iRow = fnNikkeiRow(sKari, glInpRow + 1, glOutRow - 1)
                If iRow >= 0 Then Dataset(Strings.Left(sKari, 2), Strings.Right(sKari, 2), Strings.Left(sKasi, 2), Strings.Right(sKasi, 2), fnKamokuName(sKasi), objFurikae, iRow, iRow)
            End If
        End If
        If iRow < 0 Then Return 0

        ' Serials are collected per row. fnSaveSiwake keeps the journals of every row whose list
        ' has two or more entries, instead of rewriting them.
        If dicNikkeiSyl.ContainsKey(iRow) = False Then
            dicNikkeiSyl(iRow) = New List(Of Long)
        End If
        dicNikkeiSyl(iRow).Add(objFurikae.伝票シリアル番号)
        Return 1
    End Function

    '日計表の Start ～ last 行で科目（４桁）の行。無ければ -1
    Private Function fnNikkeiRow(ByVal sCode As String, ByVal Start As Integer, ByVal last As Integer) As Integer
        Dim iRow As Integer

        For iRow = Start To last
            ' The two code halves are joined and compared with the four-digit code. Total rows
            ' have empty code cells and never match. An empty range, such as 0 to -1, returns -1.
            If common.NCK(sprdNikkei.Sheets(0).Cells(iRow, 5).Value, "") & common.NCK(sprdNikkei.Sheets(0).Cells(iRow, 6).Value, "") = sCode Then
                Return iRow
            End If
        Next
        Return -1
    End Function

    '振替伝票の１行に仕訳を表示する
    Private Sub fnSetFurikaeRow(ByVal iRow As Integer, ByVal objFurikae As clsFurikaeData)
        Dim sheetView As FarPoint.Win.Spread.SheetView = sprdFurikae.Sheets(0)

        sheetView.Cells(iRow, 0).Value = objFurikae.月日
        sheetView.Cells(iRow, 1).Value = objFurikae.金額
        sheetView.Cells(iRow, 3).Value = fnDispCode(objFurikae.借方4桁コード)
        sheetView.Cells(iRow, 4).Value = fnKamokuName(objFurikae.借方4桁コード)
        sheetView.Cells(iRow, 5).Value = fnDispCode(objFurikae.貸方4桁コード)
        sheetView.Cells(iRow, 6).Value = fnKamokuName(objFurikae.貸方4桁コード)
        sheetView.Cells(iRow, 7).Value = objFurikae.摘要
        sheetView.Cells(iRow, 8).Value = objFurikae.軽減税率コード
        ' Zero values are left blank. SetFurikaeObj reads a blank back as 0, so the values survive
        ' the round trip.
        If objFurikae.相手先コード <> 0 Then sheetView.Cells(iRow, 10).Value = objFurikae.相手先コード
        If objFurikae.税区分コード <> 0 Then sheetView.Cells(iRow, 11).Value = objFurikae.税区分コード
        sheetView.Cells(iRow, 12).Value = objFurikae.税区分
        If objFurikae.摘要コード <> 0 Then sheetView.Cells(iRow, 13).Value = objFurikae.摘要コード
        ' Columns 14 to 16 carry the check flag, the full date and the serial number, and
        ' SetFurikaeObj reads them back from there.
        sheetView.Cells(iRow, 14).Value = objFurikae.LeaveCellFlg
        sheetView.Cells(iRow, 15).Value = objFurikae.日付
        sheetView.Cells(iRow, 16).Value = objFurikae.伝票シリアル番号
    End Sub
#End Region

#Region "日計表"
    ''' <summary>
    ''' 日計表の１行をオブジェクトに移す。コードは４桁（"13" は "1300"）、空欄は ""、数値の空欄は 0。
    ''' </summary>
    Public Sub SetNikkeiObj(ByVal iRow As Integer, ByVal objNikkei As clsNikkeiData)
        Dim sheetView As FarPoint.Win.Spread.SheetView = sprdNikkei.Sheets(0)
        Dim sCode As String

        objNikkei.現金 = CDec(common.NCK(sheetView.Cells(iRow, 0).Value, "0"))
        objNikkei.現金以外 = CDec(common.NCK(sheetView.Cells(iRow, 1).Value, "0"))
        sCode = Trim(common.NCK(sheetView.Cells(iRow, 2).Value, ""))
        ' Two-digit codes are widened, as in fnKamoku4, so "13" becomes "1300".
        If sCode <> "" And Len(sCode) <= 2 Then
            sCode = sCode & "00"
        End If
        objNikkei.現金以外4桁コード = sCode
        objNikkei.左端科目4桁コード = common.NCK(sheetView.Cells(iRow, 5).Value, "") & common.NCK(sheetView.Cells(iRow, 6).Value, "")
        ' Column 9 is the count that fnNikkeiInputRow and fnSaveSiwake test against 2.
        objNikkei.伝票数 = CInt(common.NCK(sheetView.Cells(iRow, 9).Value, "0"))
        objNikkei.相手先コード = CLng(common.NCK(sheetView.Cells(iRow, 10).Value, "0"))
        objNikkei.税区分コード = CInt(common.NCK(sheetView.Cells(iRow, 11).Value, "0"))
    End Sub

    Private Sub sprdNikkei_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprdNikkei.LeaveCell
        Dim sheetView As FarPoint.Win.Spread.SheetView = sprdNikkei.Sheets(0)
        Dim objNikkei As New clsNikkeiData
        Dim tCheck As String

        If e.Row < 0 Then Exit Sub

        '現金以外のコード：科目名を表示（空欄なら本来の科目名に戻す）
        If e.Column = 2 Then
            tCheck = common.NCK(sheetView.Cells(e.Row, 2).Value, "")
            If tCheck <> "" Then
                ' The lookup uses the member number and branch shown on screen, and on success it
                ' fills commonApp.objKamoku, which is read just below.
                If commonApp.fnApp_GetKamokuInfo_Not_Oyakamoku(lblKaiinnNo.Text, txtSNo.Text, tCheck) <> 0 Then
                    MessageBox.Show("科目コードが存在しません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    sheetView.Cells(e.Row, 2).Value = ""
                    sheetView.Cells(e.Row, 3).Value = sheetView.Cells(e.Row, 8).Value
                    ' Cancelling keeps the cursor in the emptied code cell.
                    e.Cancel = True
                    Exit Sub
                End If
                sheetView.Cells(e.Row, 3).Value = commonApp.objKamoku.Kamoku_Name
            Else
                sheetView.Cells(e.Row, 3).Value = sheetView.Cells(e.Row, 8).Value
            End If
        End If

        '行を離れるときは行のチェック（合計行は除く）
        If e.Row <> e.NewRow And e.Row <> glInpRow And e.Row < glOutRow Then
            ' Only leaving the row triggers the check, and total rows are skipped. A failing row
            ' keeps the cursor.
            SetNikkeiObj(e.Row, objNikkei)
            If fnCheckNikkeiRow2(e.Row, objNikkei) = -1 Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' The cursor colour is moved even when the row check does not run, including for the total
        ' rows.
        Spread.sbSetActiveCell(sheetView, e.Row, e.Column, e.NewRow, e.NewColumn, ColorTranslator.FromOle(RGB(249, 255, 227)))
    End Sub

    Private Sub sprdNikkei_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprdNikkei.Change
        Call fnCalcHonjituGenkin()
    End Sub

    '日計表の入力できる科目の行か（合計行と伝票数２以上の行は除く）
    Private Function fnNikkeiInputRow(ByVal iRow As Integer) As Boolean
        ' This excludes negative rows, the 入金合計 row, and the 出金合計 row with anything below it.
        If iRow < 0 Or iRow = glInpRow Or iRow >= glOutRow Then Return False
        Return CInt(common.NCK(sprdNikkei.Sheets(0).Cells(iRow, 9).Value, "0")) < 2
    End Function

    ''' <summary>
    ''' 日計表の行の入力（現金・現金以外・コードと科目名・摘要・相手先・税区分）を消し、本日現金残高を計算し直す。
    ''' 行は科目ごとに決まっているので残す。合計行と伝票数２以上の行はそのまま。
    ''' </summary>
    Private Sub fnClearNikkeiRow(ByVal iRow As Integer)
        Dim sheetView As FarPoint.Win.Spread.SheetView = sprdNikkei.Sheets(0)

        If fnNikkeiInputRow(iRow) = False Then Exit Sub
        ' Columns 5, 6, 8 and 9 (the row's account, its own name and its journal count) are kept,
        ' so the row still belongs to its account.
        For Each iCol As Integer In New Integer() {0, 1, 2, 4, 10, 11, 12, 13}
            sheetView.Cells(iRow, iCol).Value = ""
        Next
        sheetView.Cells(iRow, 3).Value = sheetView.Cells(iRow, 8).Value
        ' Column 2 is unlocked so that a new 現金以外 code can be typed.
        sheetView.Cells(iRow, 2, iRow, 2).Locked = False
        Call fnCalcHonjituGenkin()
    End Sub
#End Region

#Region "保存・削除"
    Private Sub cmdUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        Dim erRow As Integer
        Dim iRow As Integer
        Dim objNikkei As New clsNikkeiData

        '振替伝票のチェック
        If fnCheckFurikae(erRow) = -1 Then
            ' The failing sprdFurikae row is shown in red with the cursor on it, and nothing is
            ' saved.
            TabControl1.SelectedIndex = 1
            sprdFurikae.Sheets(0).Cells(erRow, 0, erRow, 7).ForeColor = Color.Red
            sprdFurikae.Sheets(0).SetActiveCell(erRow, 0)
            sprdFurikae.ShowRow(0, erRow, FarPoint.Win.Spread.VerticalPosition.Center)
            Exit Sub
        End If

        '日計表のチェック
        For iRow = 0 To glOutRow - 1
            ' The loop stops before glOutRow and skips glInpRow, so neither total row is checked.
            If iRow <> glInpRow Then
                SetNikkeiObj(iRow, objNikkei)
                If fnCheckNikkeiRow2(iRow, objNikkei) = -1 Then
                    TabControl1.SelectedIndex = 0
                    sprdNikkei.Sheets(0).SetActiveCell(iRow, 0)
                    sprdNikkei.ShowRow(0, iRow, FarPoint.Win.Spread.VerticalPosition.Center)
                    Exit Sub
                End If
            End If
        Next

        Me.Cursor = Cursors.WaitCursor
        If fnSaveSiwake() = 0 Then
            ' Reloading rebuilds both sheets from the database, picking up the new serial numbers
            ' that the save assigned.
            fnLoadDay()
            ContorolEnabled("初期")
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' 表示範囲の仕訳を、振替伝票・日計表・家事消費の内容に置き換える（１トランザクション）。
    ''' 伝票数２以上の日計表の行の仕訳は置き換えずに残す。0:正常 -1:エラー
    ''' </summary>
    Private Function fnSaveSiwake() As Integer
        Dim cnDB As New OleDbConnection
        Dim tran As OleDbTransaction = Nothing
        Dim cmdDB As OleDbCommand
        Dim drDB As OleDbDataReader
        Dim strSQL As String
        Dim lSyl As Long
        Dim iRow As Integer
        Dim objFurikae As New clsFurikaeData
        Dim objNikkei As New clsNikkeiData
        Dim sheetView As FarPoint.Win.Spread.SheetView = sprdNikkei.Sheets(0)
        Dim sCode, sTekiyou As String
        Dim lTekiyouCd As Long
        Dim dKaji As Decimal

        cnDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        Try
            cnDB.Open()
            ' Every delete and insert below shares this transaction, so a failure leaves the
            ' stored journals unchanged.
            tran = cnDB.BeginTransaction

            '表示範囲の仕訳を削除（伝票数２以上の日計表の行の仕訳を除く）
            Dim lstKeep As New List(Of Long)
            ' Rows that hold two or more journals are not rewritten, so their serials are excluded
            ' from the delete.
            For Each iRow In dicNikkeiSyl.Keys
                If dicNikkeiSyl(iRow).Count >= 2 Then
                    lstKeep.AddRange(dicNikkeiSyl(iRow))
                End If
            Next
            strSQL = "Delete From DAT_SIWAKE Where KAIINN_NO = ? And KAIINN_SNO = ? And DENPYO_DATE >= ? And DENPYO_DATE <= ?"
            For Each lKeep As Long In lstKeep
                ' One "<> ?" is added per kept serial, and the parameters below follow in the same
                ' order. With serials 12 and 15 kept, the parameters are member, branch, from, to,
                ' 12, 15.
                strSQL = strSQL & " And DENPYO_SYL <> ?"
            Next
            cmdDB = New OleDbCommand(strSQL, cnDB)
            cmdDB.Transaction = tran
            cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnNo)
            cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnSno)
            cmdDB.Parameters.AddWithValue("?", sFromDate)
            cmdDB.Parameters.AddWithValue("?", sToDate)
            For Each lKeep As Long In lstKeep
                cmdDB.Parameters.AddWithValue("?", lKeep)
            Next
            cmdDB.ExecuteNonQuery()

            '伝票シリアル番号
            cmdDB = New OleDbCommand("Select MAX(DENPYO_SYL) As SYL From DAT_SIWAKE", cnDB)
            cmdDB.Transaction = tran
            drDB = cmdDB.ExecuteReader
            If drDB.Read Then
                lSyl = CLng(common.NCK(drDB("SYL").ToString, "0"))
            End If
            drDB.Close()

            '振替伝票（最後の空の行を除く）
            For iRow = 0 To sprdFurikae.Sheets(0).RowCount - 2
                SetFurikaeObj(iRow, objFurikae)
                ' A row with an amount of 0 is dropped even when it has codes.
                If objFurikae.金額 <> 0 Then
                    ' The date is derived again from the displayed MM/dd with the current year,
                    ' for example "04/15" to yyyy0415. A blank reduced-rate code is stored as 0.
                    fnInsertSiwake(cnDB, tran, lSyl, fnConvDate(objFurikae.月日), objFurikae.借方4桁コード, objFurikae.貸方4桁コード, _
                                   objFurikae.金額, objFurikae.摘要, objFurikae.相手先コード, objFurikae.税区分コード, _
                                   objFurikae.摘要コード, CInt(common.NCK(objFurikae.軽減税率コード, "0")))
                End If
            Next

            '日計表：入金欄は現金（現金以外はコードの科目）が借方、出金欄は貸方
            For iRow = 0 To glOutRow - 1
                If iRow <> glInpRow Then
                    SetNikkeiObj(iRow, objNikkei)
                    sTekiyou = common.NCK(sheetView.Cells(iRow, 4).Value, "")
                    lTekiyouCd = CLng(common.NCK(sheetView.Cells(iRow, 13).Value, "0"))
                    ' Rows with two or more journals are skipped, because their journals survived
                    ' the delete. On a 入金 row, cash is the debit: for row account 4100 with 5000
                    ' in cash, this gives 1100/4100 5000. On a 出金 row the sides are swapped.
                    If objNikkei.伝票数 < 2 And objNikkei.現金 <> 0 Then
                        If iRow < glInpRow Then
                            fnInsertSiwake(cnDB, tran, lSyl, sDenpyouDate, "1100", objNikkei.左端科目4桁コード, objNikkei.現金, sTekiyou, _
                                           objNikkei.相手先コード, objNikkei.税区分コード, lTekiyouCd, 0)
                        Else
                            fnInsertSiwake(cnDB, tran, lSyl, sDenpyouDate, objNikkei.左端科目4桁コード, "1100", objNikkei.現金, sTekiyou, _
                                           objNikkei.相手先コード, objNikkei.税区分コード, lTekiyouCd, 0)
                        End If
                    End If
                    If objNikkei.伝票数 < 2 And objNikkei.現金以外 <> 0 Then
                        sCode = objNikkei.現金以外4桁コード
                        If sCode = "" Then
                            ' A blank 現金以外 code is stored as 9800, and fnDispCode shows it as
                            ' blank again on reload.
                            sCode = "9800"
                        End If
                        If iRow < glInpRow Then
                            fnInsertSiwake(cnDB, tran, lSyl, sDenpyouDate, sCode, objNikkei.左端科目4桁コード, objNikkei.現金以外, sTekiyou, _
                                           objNikkei.相手先コード, objNikkei.税区分コード, lTekiyouCd, 0)
                        Else
                            fnInsertSiwake(cnDB, tran, lSyl, sDenpyouDate, objNikkei.左端科目4桁コード, sCode, objNikkei.現金以外, sTekiyou, _
                                           objNikkei.相手先コード, objNikkei.税区分コード, lTekiyouCd, 0)
                        End If
                    End If
                End If
            Next

            '家事消費：事業主貸(32-00)／家事消費(55-02)
            dKaji = CDec(common.NCK(Trim(txtKajiSyouhi.Text), "0"))
            ' A negative amount swaps the sides and stores the positive value, so -3000 becomes
            ' 5502/3200 3000. Math.Max turns a SelectedIndex of -1 into tax code 0.
            If dKaji > 0 Then
                fnInsertSiwake(cnDB, tran, lSyl, sDenpyouDate, "3200", "5502", dKaji, "", 0, Math.Max(cmbKajiSyouhi.SelectedIndex, 0), 0, 0)
            ElseIf dKaji < 0 Then
                fnInsertSiwake(cnDB, tran, lSyl, sDenpyouDate, "5502", "3200", -dKaji, "", 0, Math.Max(cmbKajiSyouhi.SelectedIndex, 0), 0, 0)
            End If

            tran.Commit()
        Catch ex As Exception
            If tran IsNot Nothing Then
                ' The rollback undoes the delete and any inserts already made, so the stored range
                ' stays as it was before the save.
                tran.Rollback()
            End If
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Return -1
        End Try

        cnDB.Close()
        Return 0
    End Function

    '仕訳１件の追加（伝票シリアル番号は lSyl の次）
    Private Sub fnInsertSiwake(ByVal cnDB As OleDbConnection, ByVal tran As OleDbTransaction, ByRef lSyl As Long, _
                               ByVal sDate As String, ByVal sKari As String, ByVal sKasi As String, ByVal dKingaku As Decimal, _
                               ByVal sTekiyou As String, ByVal lAitesaki As Long, ByVal iZeikubun As Integer, _
                               ByVal lTekiyouCd As Long, ByVal iKeigen As Integer)
        Dim strSQL As String
        Dim cmdDB As OleDbCommand

        ' lSyl is ByRef, so each insert advances the caller's counter and serials stay consecutive
        ' within one save.
        lSyl = lSyl + 1
        strSQL = "Insert Into DAT_SIWAKE (KAIINN_NO,KAIINN_SNO,DENPYO_NEN,DENPYO_TUKI,DENPYO_HI,DENPYO_DATE,DENPYO_SYL,"
        strSQL = strSQL & "KARI_MKAMOKU_CD,KARI_KAMOKU_CD,KARI_HOJYO_CD,KASI_MKAMOKU_CD,KASI_KAMOKU_CD,KASI_HOJYO_CD,"
        strSQL = strSQL & "DENPYO_KINGAKU,DENPYO_TEKIYOU,AITESAKI_CD,ZEI_KUBUN_CD,TEKIYOU_CD,KEIGENZEIRITU_CD)"
        strSQL = strSQL & " Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        cmdDB = New OleDbCommand(strSQL, cnDB)
        cmdDB.Transaction = tran
        cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnNo)
        cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnSno)
        ' sDate is yyyyMMdd, and it is split into the year, month and day columns. The codes below
        ' are split the same way, into their two halves.
        cmdDB.Parameters.AddWithValue("?", Strings.Left(sDate, 4))
        cmdDB.Parameters.AddWithValue("?", Mid(sDate, 5, 2))
        cmdDB.Parameters.AddWithValue("?", Strings.Right(sDate, 2))
        cmdDB.Parameters.AddWithValue("?", sDate)
        cmdDB.Parameters.AddWithValue("?", lSyl)
        cmdDB.Parameters.AddWithValue("?", sKari)
        cmdDB.Parameters.AddWithValue("?", Strings.Left(sKari, 2))
        cmdDB.Parameters.AddWithValue("?", Strings.Right(sKari, 2))
        cmdDB.Parameters.AddWithValue("?", sKasi)
        cmdDB.Parameters.AddWithValue("?", Strings.Left(sKasi, 2))
        cmdDB.Parameters.AddWithValue("?", Strings.Right(sKasi, 2))
        cmdDB.Parameters.AddWithValue("?", dKingaku)
        cmdDB.Parameters.AddWithValue("?", sTekiyou)
        cmdDB.Parameters.AddWithValue("?", lAitesaki)
        cmdDB.Parameters.AddWithValue("?", iZeikubun)
        cmdDB.Parameters.AddWithValue("?", lTekiyouCd)
        cmdDB.Parameters.AddWithValue("?", iKeigen)
        cmdDB.ExecuteNonQuery()
    End Sub

    Private Sub cmdDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand

        If MessageBox.Show(txtDenpyouTukihi.Text & " の仕訳をすべて削除します。よろしいですか？", "青色会計ソフトVer6.0", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Exit Sub
        End If

        cnDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        Try
            cnDB.Open()
            ' Only the voucher date is deleted, whatever the display range, and rows with two or
            ' more journals are deleted too. This single statement runs without a transaction.
            cmdDB = New OleDbCommand("Delete From DAT_SIWAKE Where KAIINN_NO = ? And KAIINN_SNO = ? And DENPYO_DATE = ?", cnDB)
            cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnNo)
            cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnSno)
            cmdDB.Parameters.AddWithValue("?", sDenpyouDate)
            cmdDB.ExecuteNonQuery()
            cnDB.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            Exit Sub
        End Try

        ' The sheets are reloaded from the database so that they show what is left.
        fnLoadDay()
        ContorolEnabled("初期")
    End Sub
#End Region

End Class
