Imports System.Data.OleDb

''' <summary>
''' fnReportControl sets the date range, tbZeikubun and serialNo, clears REP_02, then fills it in
''' one transaction through fnReportDataInsert, fnKamokuInsert and fnInsertData, and finally runs
''' Rep_02. These shared fields must be set before any insert runs.
''' </summary>
Public Class FrmJ500

    ''' <summary>
    ''' Rep_02 が既定のインスタンスから読む。1: 元帳（KAMOKU_CD で集計）、2: 補助元帳（KAMOKU_HOJYO_CD で集計）
    ''' </summary>
    Public kamoku_flg As Integer

    'REP_02 の連番
    Dim serialNo As Integer
    '印刷範囲（yyyymmdd）
    Dim strFromDate As String
    ''' <summary>
    ''' Both dates are yyyymmdd strings, so they compare correctly as text, both in the SQL and in
    ''' the from-after-to check in fnReportControl.
    ''' </summary>
    Dim strToDate As String
    '税区分マスタ（仕訳の税区分名を引く）
    Dim tbZeikubun As DataTable

    ''' <summary>
    ''' REP_02 を空にして、すぐに確定する（登録のトランザクションの外）。0 か -1 を返す。
    ''' </summary>
    Function fnReportDataDelete() As Integer

        Dim cnUpdate As New OleDbConnection       'DB接続
        Dim cmdUpdate As OleDbCommand             'コマンド

        Try
            ' The delete uses its own connection, outside the insert transaction. If the later
            ' inserts roll back, REP_02 stays empty rather than keeping the previous report.
            cnUpdate.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            cnUpdate.Open()
            cmdUpdate = New OleDbCommand("Delete From REP_02", cnUpdate)
            cmdUpdate.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The connection is closed only if Open succeeded before the failure.
            If cnUpdate.State = ConnectionState.Open Then cnUpdate.Close()
            Return -1
        End Try

        cnUpdate.Close()
        Return 0

    End Function

    ''' <summary>
    ''' REP_02 に１行追加する（呼び出し元の接続とトランザクション）。借方・貸方の 0 は NULL、
    ''' 残高と繰越は 0 でも書く（Rep_02 が全行の残高を読むため）。税区分名と軽減税率の印（※）は明細の行だけ。0 か -1 を返す。
    ''' </summary>
    Function fnInsertData(ByVal cn As OleDbConnection, ByVal tran As OleDbTransaction, ByVal strMKamoku As String, ByVal strKamokuName As String,
                          ByVal tuki As Object, ByVal hi As Object, ByVal strTekiyou As String, ByVal strAite As String,
                          ByVal kari As Decimal, ByVal kasi As Decimal, ByVal zandaka As Decimal, ByVal kurikosi As Decimal, ByVal kflg As Integer,
                          Optional ByVal strZei As String = "", Optional ByVal strKeigen As String = "") As Integer
        Dim sSQL As String
        Dim cm As OleDbCommand

        ' OleDb parameters are positional (?), so the AddWithValue calls below must follow this
        ' exact column order.
        sSQL = "Insert Into REP_02("
        sSQL &= "SYLAL_NO,SYOUGOU,DENPYO_NEN,DENPYO_TUKI,DENPYO_HI,NENGOU,KAMOKU_CD,KAMOKU_HOJYO_CD,KAMOKU,"
        sSQL &= "TEKIYOU_NAME,AITE_NAME,NYUUKIN,SYUKKINN,ZANDAKA,KURIKOSI,KFLG,ZEI_KUBUN,REP02_KEIGENZEIRITU_NAME"
        sSQL &= ") VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

        Try
            cm = New OleDbCommand(sSQL, cn)
            cm.Transaction = tran
            cm.Parameters.AddWithValue("?", serialNo)                                   'No
            cm.Parameters.AddWithValue("?", objKaiinn.Syougou)                          '商号
            ' 年と年号は他の帳票と同じく 99 / '99'
            cm.Parameters.AddWithValue("?", 99)                                         '伝票年
            cm.Parameters.AddWithValue("?", tuki)                                       '伝票月
            cm.Parameters.AddWithValue("?", hi)                                         '伝票日
            cm.Parameters.AddWithValue("?", "99")                                       '年号
            ' 科目コードは２桁（Rep_02 のページヘッダーが親科目名を引く）、補助は４桁
            cm.Parameters.AddWithValue("?", Strings.Left(strMKamoku, 2))                '科目コード
            cm.Parameters.AddWithValue("?", strMKamoku)                                 '補助科目コード
            cm.Parameters.AddWithValue("?", strKamokuName)                              '科目名
            cm.Parameters.AddWithValue("?", strTekiyou)                                 '摘要
            cm.Parameters.AddWithValue("?", strAite)                                    '相手科目
            ' Zero amounts become DBNull so they print blank. CObj gives both branches of If the
            ' common type Object.
            cm.Parameters.AddWithValue("?", If(kari = 0, CObj(DBNull.Value), kari))     '借方
            cm.Parameters.AddWithValue("?", If(kasi = 0, CObj(DBNull.Value), kasi))     '貸方
            cm.Parameters.AddWithValue("?", zandaka)                                    '残高
            cm.Parameters.AddWithValue("?", kurikosi)                                   '繰越
            cm.Parameters.AddWithValue("?", kflg)                                       '0:明細 3:月計 2:合計
            cm.Parameters.AddWithValue("?", strZei)                                     '税区分
            cm.Parameters.AddWithValue("?", strKeigen)                                  '軽減税率
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try

        ' The counter moves only after a successful insert. fnReportControl reads a value still at
        ' 1 as "nothing was written".
        serialNo = serialNo + 1
        Return 0

    End Function

    ''' <summary>
    ''' １科目（元帳は親科目、補助元帳は補助科目。strMKamoku は４桁）の行を REP_02 に書く。
    ''' 繰越残高も範囲内の仕訳も無い科目は書かない。0 か -1 を返す。
    ''' </summary>
    Function fnKamokuInsert(ByVal cn As OleDbConnection, ByVal tran As OleDbTransaction, ByVal strMKamoku As String, ByVal strKamokuName As String) As Integer
        Dim cnDB As New OleDbConnection
        Dim cmdDB As OleDbCommand
        Dim daDB As New OleDbDataAdapter
        Dim ds As New DataSet("仕訳")
        Dim tbSiwake As DataTable
        Dim row As DataRow
        Dim strKey As String
        Dim strCode As String
        Dim strSQL As String
        Dim strDate As String
        Dim strAite As String
        Dim strZei As String
        Dim intI As Integer
        Dim zanKubun As Integer
        Dim kurikosi As Decimal
        Dim zandaka As Decimal
        Dim kari As Decimal
        Dim kasi As Decimal
        Dim wKari As Decimal
        Dim wKasi As Decimal
        Dim tukiKari As Decimal
        Dim tukiKasi As Decimal
        Dim goukeiKari As Decimal
        Dim goukeiKasi As Decimal
        ' -1 means no journal row has been seen yet. It suppresses a monthly subtotal before the
        ' first row and when the account has no rows in range.
        Dim intTuki As Integer = -1
        Dim wTuki As Integer
        ' These stay DBNull when there are no rows but the carry-forward is nonzero, so the total
        ' row then has no month or day.
        Dim tuki As Object = DBNull.Value
        Dim hi As Object = DBNull.Value

        '元帳は２桁の科目コード、補助元帳は４桁の科目コードで仕訳を見る
        If kamoku_flg = 1 Then
            strKey = "KAMOKU_CD"
            strCode = Strings.Left(strMKamoku, 2)
        Else
            strKey = "MKAMOKU_CD"
            strCode = strMKamoku
        End If

        '繰越残高（開始日の前日までの残高）。imode 1 は２桁、それ以外は４桁で集計する
        intI = commonApp.fnApp_ZenZan(objKaiinn.KaiinnSno, strMKamoku, strFromDate, wKari, wKasi, kurikosi, kamoku_flg)
        If intI <> 0 Then Return -1
        ' The balance side is read here, before the loop, because fnApp_GetKamokuInfo inside the
        ' loop overwrites objKamoku with the counter-account.
        zanKubun = objKamoku.ZanKubun

        '範囲内の仕訳
        strSQL = "Select DENPYO_TUKI,DENPYO_HI,DENPYO_DATE,KARI_MKAMOKU_CD,KARI_KAMOKU_CD,KASI_MKAMOKU_CD,KASI_KAMOKU_CD,DENPYO_KINGAKU,DENPYO_TEKIYOU,"
        strSQL &= "ZEI_KUBUN_CD,KEIGENZEIRITU_CD From DAT_SIWAKE"
        strSQL &= " Where KAIINN_NO = ? And KAIINN_SNO = ?"
        strSQL &= " And DENPYO_DATE >= ? And DENPYO_DATE <= ?"
        strSQL &= " And (KARI_" & strKey & " = ? Or KASI_" & strKey & " = ?)"
        ' The date-then-DENPYO_SYL order drives both the running balance and the month breaks.
        strSQL &= " Order By DENPYO_DATE,DENPYO_SYL"
        Try
            cnDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            cnDB.Open()
            cmdDB = New OleDbCommand(strSQL, cnDB)
            cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnNo)
            cmdDB.Parameters.AddWithValue("?", objKaiinn.KaiinnSno)
            cmdDB.Parameters.AddWithValue("?", strFromDate)
            cmdDB.Parameters.AddWithValue("?", strToDate)
            cmdDB.Parameters.AddWithValue("?", strCode)
            cmdDB.Parameters.AddWithValue("?", strCode)
            daDB.SelectCommand = cmdDB
            daDB.Fill(ds, "仕訳")
            tbSiwake = ds.Tables("仕訳")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then cnDB.Close()
            Return -1
        End Try
        ' The read connection is closed before any insert; the rows are kept in tbSiwake.
        cnDB.Close()

        ' An account is skipped only when the carry is 0 and there are no rows. A nonzero carry
        ' with no rows still writes a total row.
        If kurikosi = 0 And tbSiwake.Rows.Count = 0 Then Return 0

        zandaka = kurikosi
        For Each row In tbSiwake.Rows
            strDate = row("DENPYO_DATE").ToString

            '会計月が変わったら前の月の月計
            wTuki = commonApp.fnApp_KaikeiTuki(CInt(Strings.Left(strDate, 4)), CInt(Mid(strDate, 5, 2)), CInt(Strings.Right(strDate, 2)))
            ' The subtotal is written before the first row of the new month. At that point
            ' zandaka, tuki and hi still hold the values of the previous month's last row.
            If intTuki <> -1 And wTuki <> intTuki Then
                If fnInsertData(cn, tran, strMKamoku, strKamokuName, tuki, hi, "月    計", "", tukiKari, tukiKasi, zandaka, kurikosi, 3) <> 0 Then Return -1
                tukiKari = 0
                tukiKasi = 0
            End If
            intTuki = wTuki

            ' 同じ科目どうしの仕訳（補助科目間の振替など）は借方・貸方の両方に入る
            kari = 0
            kasi = 0
            ' Codes are compared as integers, so a leading-zero difference between the column and
            ' strCode does not matter.
            If CInt(NCK(row("KARI_" & strKey).ToString, "0")) = CInt(strCode) Then
                kari = CDec(NCK(row("DENPYO_KINGAKU").ToString, "0"))
                ' When both sides match strCode, kari and kasi are both set, strAite is the credit
                ' side, and the balance change is kari - kasi = 0. For example, 5000 on both sides
                ' shows 5000 in each column with the balance unchanged.
                strAite = row("KASI_MKAMOKU_CD").ToString
            Else
                strAite = row("KARI_MKAMOKU_CD").ToString
            End If
            If CInt(NCK(row("KASI_" & strKey).ToString, "0")) = CInt(strCode) Then
                kasi = CDec(NCK(row("DENPYO_KINGAKU").ToString, "0"))
            End If

            '相手科目名
            If commonApp.fnApp_GetKamokuInfo(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, Format(CInt(NCK(strAite, "0")), "0000")) = 0 Then
                strAite = objKamoku.Kamoku_Name
            Else
                strAite = ""
            End If

            '税区分名（会員の消費税区分の税区分マスタ）
            strZei = ""
            ' The filter is built from integers. The loop keeps the last match, and the name stays
            ' "" when there is none.
            For Each drZei As DataRow In tbZeikubun.Select("KAIINN_ZEIKUBUN = " & objKaiinn.Zeikubun & " And ZEI_KUBUN_CD = " & CInt(NCK(row("ZEI_KUBUN_CD").ToString, "0")))
                strZei = drZei("ZEI_KUBUN").ToString
            Next

            '残高は残額区分の側で計算する（0:借方残）
            If zanKubun = 0 Then
                zandaka = zandaka + kari - kasi
            Else
                zandaka = zandaka - kari + kasi
            End If
            tukiKari = tukiKari + kari
            tukiKasi = tukiKasi + kasi
            goukeiKari = goukeiKari + kari
            goukeiKasi = goukeiKasi + kasi

            ' The month and day of this row are kept for the following subtotal and total rows.
            tuki = row("DENPYO_TUKI")
            hi = row("DENPYO_HI")
            ' The reduced-rate mark "※" is written only when KEIGENZEIRITU_CD is nonzero.
            If fnInsertData(cn, tran, strMKamoku, strKamokuName, tuki, hi, row("DENPYO_TEKIYOU").ToString, strAite, kari, kasi, zandaka, kurikosi, 0,
                            strZei, If(CInt(NCK(row("KEIGENZEIRITU_CD").ToString, "0")) <> 0, "※", "")) <> 0 Then Return -1
        Next

        '最後の月の月計と、科目の合計
        If intTuki <> -1 Then
            If fnInsertData(cn, tran, strMKamoku, strKamokuName, tuki, hi, "月    計", "", tukiKari, tukiKasi, zandaka, kurikosi, 3) <> 0 Then Return -1
        End If
        ' The totals add up only the rows in range, not the carry-forward, while ZANDAKA is the
        ' final running balance.
        If fnInsertData(cn, tran, strMKamoku, strKamokuName, tuki, hi, "合    計", "", goukeiKari, goukeiKasi, zandaka, kurikosi, 2) <> 0 Then Return -1

        Return 0

    End Function

    ''' <summary>
    ''' 科目コード順に、元帳は親科目ごと、補助元帳は補助科目を持つ科目の補助科目ごとに REP_02 を書く。
    ''' 0 か -1 を返す。
    ''' </summary>
    Function fnReportDataInsert(ByVal cnUpdate As OleDbConnection, ByVal tran As OleDbTransaction) As Integer
        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim tbHojyo As DataTable = Nothing
        Dim strSQL As String
        Dim strMKamoku As String
        Dim intI As Integer
        Dim i As Integer

        '親科目（補助コード 0）
        strSQL = "Select MKAMOKU_CD,KAMOKU_NAME,KAMOKU_HOJYO From MST_KAMOKU"
        strSQL &= " Where KAIINN_NO = ? And KAIINN_SNO = ? And KAMOKU_YOBI5 = 0 And HOJYO_CD = 0"
        strSQL &= " Order By MKAMOKU_CD"
        Try
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            cn.Open()
            cmd = New OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", objKaiinn.KaiinnNo)
            cmd.Parameters.AddWithValue("?", objKaiinn.KaiinnSno)
            ' The reader stays open on cn for the whole loop while the inserts go through cnUpdate
            ' and tran.
            dr = cmd.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cn.State = ConnectionState.Open Then cn.Close()
            Return -1
        End Try

        Do While dr.Read
            strMKamoku = Format(CInt(NCK(dr("MKAMOKU_CD").ToString, "0")), "0000")
            intI = 0
            ' In ledger mode every parent gets its own section. In any other mode only parents
            ' with KAMOKU_HOJYO "1" are expanded into their sub-accounts, and the other parents
            ' write nothing.
            If kamoku_flg = 1 Then
                intI = fnKamokuInsert(cnUpdate, tran, strMKamoku, NCK(dr("KAMOKU_NAME").ToString, ""))
            ElseIf dr("KAMOKU_HOJYO").ToString = "1" Then
                '補助科目あり（1 は補助科目を持つ親科目）
                intI = commonApp.fnApp_Hojyoselect(strMKamoku, tbHojyo)
                If intI = 1 Then intI = 0
                For i = 0 To tbHojyo.Rows.Count - 1
                    ' The first failure stops the loop and carries -1 to the check below.
                    If intI <> 0 Then Exit For
                    intI = fnKamokuInsert(cnUpdate, tran, Format(CInt(NCK(tbHojyo.Rows(i).Item("MKAMOKU_CD").ToString, "0")), "0000"),
                                          NCK(tbHojyo.Rows(i).Item("KAMOKU_NAME").ToString, ""))
                Next
            End If
            ' Returning -1 makes fnReportControl roll back every insert of this run.
            If intI <> 0 Then
                cn.Close()
                Return -1
            End If
        Loop

        cn.Close()
        Return 0

    End Function

    ''' <summary>
    ''' REP_02 を作り直し、Idx 0 は印刷、それ以外はプレビュー。0: 正常、-1: エラー、
    ''' 1: 開始月が終了月より後、2: 枝番の会員情報なし、3: 印字対象データなし。
    ''' </summary>
    Function fnReportControl(ByVal Idx As Integer) As Integer
        Dim rep As New Rep_02
        Dim intI As Integer
        Dim cn As New OleDbConnection
        Dim tran As OleDbTransaction
        Dim strNen As String
        Dim strHi As String

        '会員情報取得（入力した枝番）
        intI = commonApp.fnApp_GetKaiinnInfo(objKaiinn.KaiinnNo, txtSNo.Text)
        ' A return of 1 from the member lookup becomes 2 so sbReport can point the user at the
        ' branch box. Any other nonzero value becomes -1.
        If intI = 1 Then Return 2
        If intI <> 0 Then Return -1

        '開始月の初日から終了月の末日まで（年は会計年度の中で決まる）
        strHi = Strings.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)
        ' fnApp_ConvNen picks the calendar year of the given MMDD within the fiscal year, so the
        ' start and end years are resolved separately.
        strNen = commonApp.fnApp_ConvNen(objKaiinn.Kisyunbi, objKaiinn.Nen, Format(CInt(txtTuki.Text), "00") & strHi)
        strFromDate = strNen & Format(CInt(txtTuki.Text), "00") & strHi
        strNen = commonApp.fnApp_ConvNen(objKaiinn.Kisyunbi, objKaiinn.Nen, Format(CInt(txtTuki2.Text), "00") & strHi)
        strToDate = commonApp.fnApp_TukiLastDate(CInt(strNen), CInt(txtTuki2.Text))
        ' Both strings have the same yyyymmdd form, so comparing them as text orders them as
        ' dates.
        If strFromDate > strToDate Then Return 1

        ' The delete is committed before the transaction starts.
        intI = fnReportDataDelete()
        If intI <> 0 Then Return -1

        ' The tax table must be loaded before the inserts, because fnKamokuInsert filters it for
        ' every row.
        If commonApp.fnApp_GetZeikubunInfo(tbZeikubun) = -1 Then Return -1
        ' SYLAL_NO restarts at 1 on each run.
        serialNo = 1
        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        cn.Open()
        tran = cn.BeginTransaction()
        intI = fnReportDataInsert(cn, tran)
        ' Only the inserts are undone; the earlier delete stays committed.
        If intI <> 0 Then
            tran.Rollback()
            cn.Close()
            Return -1
        End If
        tran.Commit()
        cn.Close()
        ' If the counter was never advanced, no row was written, so the report is not run.
        If serialNo = 1 Then Return 3

        If Idx = 0 Then
            ' Run(False), then print directly without the viewer.
            rep.Run(False)

            ' プレビューせず、印刷
            GrapeCity.ActiveReports.PrintExtension.Print(rep.Document, False, False, False)
        Else
            ' For preview, the document is shown modally in FrmPreview's viewer.
            rep.Run()
            FrmPreview.ARViewer1.Document = rep.Document
            FrmPreview.Refresh()
            FrmPreview.ShowDialog()
        End If

        rep.Dispose()
        rep = Nothing

        Return 0

    End Function

    ''' <summary>
    ''' チェックの後、帳票を作る（Idx 0: 印刷、1: プレビュー）。範囲と枝番の誤りはここで知らせる。
    ''' </summary>
    Sub sbReport(ByVal Idx As Integer)
        Dim intI As Integer

        ' Nothing happens when the month or branch check fails.
        If commonApp.fnAppChkTukiSNo(txtTuki, txtTuki2, txtSNo) = False Then Exit Sub

        Cursor = Cursors.WaitCursor
        intI = fnReportControl(Idx)
        Cursor = Cursors.Default
        ' -1 gets no message here, because the functions in this form that return -1 after
        ' catching an exception have already shown one.
        If intI = 1 Then
            MessageBox.Show("開始月、終了月の入力が不正です。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTuki.SelectAll()
            txtTuki.Focus()
        ElseIf intI = 2 Then
            MessageBox.Show("会員情報がありません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtSNo.SelectAll()
            txtSNo.Focus()
        ElseIf intI = 3 Then
            MessageBox.Show("印字対象データはありません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub FrmJ500_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        'Enter は Tab と同じく次のコントロールへ
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If

    End Sub

    Private Sub FrmJ500_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim intI As Integer
        Dim intTuki As Integer

        Me.Text = "青色会計ソフトVer6.0<元帳>"

        ' KeyPreview lets the form's KeyPress see Enter before the focused control does.
        Me.KeyPreview = True

        'プロセスチェック（End はアプリケーションごと終わる）
        If System.Diagnostics.Process.GetProcessesByName(
                    System.Diagnostics.Process.GetCurrentProcess().ProcessName).Length > 1 Then
            ' A second process with the same name ends this one immediately.
            MessageBox.Show("アプリケーションは既に起動されています。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        '会員情報を取得する
        objKaiinn = New clsKaiinn
        objKamoku = New clsKamoku

        Cursor = Cursors.WaitCursor
        intI = commonApp.fnApp_GetKaiinnInfo("", "")
        Cursor = Cursors.Default
        If intI = 1 Then
            Beep()
            MessageBox.Show("会員情報がありません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        ElseIf intI <> 0 Then
            End
        End If

        '印刷範囲は会計年度の最初の月から最後の月
        intTuki = CInt(Strings.Left(Format(objKaiinn.Kisyunbi, "0000"), 2))
        ' Example: Kisyunbi 401 gives month 4, so the range is "04" to "03". Kisyunbi 101 gives
        ' "01" to "12".
        txtTuki.Text = Format(intTuki, "00")
        txtTuki2.Text = Format(If(intTuki = 1, 12, intTuki - 1), "00")

        txtSNo.Text = "1"

        Me.ActiveControl = txtTuki

    End Sub

    ''' <summary>
    ''' Both option buttons share this handler. Any value other than 1 takes the sub-ledger paths in
    ''' fnKamokuInsert and fnReportDataInsert.
    ''' </summary>
    Private Sub optMoto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMoto.CheckedChanged, optHojyo.CheckedChanged
        If optMoto.Checked = True Then
            kamoku_flg = 1
        Else
            kamoku_flg = 2
        End If
    End Sub

    Private Sub txtTuki_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTuki.KeyPress
        commonApp.fnAppChkTextBox(txtTuki, e, 2, 0)
    End Sub

    Private Sub txtTuki2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTuki2.KeyPress
        commonApp.fnAppChkTextBox(txtTuki2, e, 2, 0)
    End Sub

    Private Sub txtSNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSNo.KeyPress
        commonApp.fnAppChkTextBox(txtSNo, e, 1, 0)
    End Sub

    Private Sub txtTuki_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTuki.MouseDown, txtTuki2.MouseDown, txtSNo.MouseDown
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub txtTuki_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTuki.Validating, txtTuki2.Validating
        '月を２桁にする（"4" は "04"）
        If CType(sender, TextBox).Text <> "" Then
            ' Pads the month, so "4" becomes "04", which keeps the date strings built later in
            ' yyyymmdd form.
            CType(sender, TextBox).Text = Format(CInt(CType(sender, TextBox).Text), "00")
        End If
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        ' 1 is preview and 0 is print, as tested in fnReportControl.
        sbReport(1)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        sbReport(0)
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

End Class
