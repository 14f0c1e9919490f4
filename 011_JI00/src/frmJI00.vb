Imports System.Data.OleDb
Imports System.Globalization

''' <summary>
''' 売掛帳・買掛帳・銀行勘定帳（起動時の引数 "0"/"1"/"2"、Rep_06 も同じ引数を読む）。
''' 枝番、勘定科目、月の範囲を指定して、相手先ごとの元帳を REP_06 に作成し、プレビューまたは印刷する。
''' </summary>
Public Class frmJI00

    ''' <summary>
    ''' Holds the branch the account list was last loaded for, so txtSNo_Validating reloads the list
    ''' only when the branch actually changes.
    ''' </summary>
    Dim strKamokuSno As String                          'lstKamoku を設定した枝番

    ''' <summary>
    ''' 相手先の登録がある勘定科目を lstKamoku に「科目コード:科目名」で設定する。
    ''' </summary>
    Sub fnSetKamoku(ByVal sno As String)

        Dim cn As New OleDbConnection
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim sql As String

        strKamokuSno = sno
        lstKamoku.Items.Clear()

        sql = ""
        ' Distinct gives one entry per account that has at least one registered partner. The join
        ' supplies the account name and keeps only accounts with KAMOKU_YOBI5 = 0.
        sql = sql & "Select Distinct A.KAMOKU_CD, B.KAMOKU_NAME"
        sql = sql & " From MST_AITESAKI A, MST_KAMOKU B"
        sql = sql & " Where A.KAIINN_NO = ?"
        sql = sql & " And A.KAIINN_SNO = ?"
        sql = sql & " And B.KAIINN_NO = A.KAIINN_NO"
        sql = sql & " And B.KAIINN_SNO = A.KAIINN_SNO"
        sql = sql & " And B.MKAMOKU_CD = A.KAMOKU_CD"
        sql = sql & " And B.KAMOKU_YOBI5 = 0"
        sql = sql & " Order By A.KAMOKU_CD"

        Try
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            cn.Open()
            cmd = New OleDbCommand(sql, cn)
            cmd.Parameters.AddWithValue("?", objKaiinn.KaiinnNo)
            cmd.Parameters.AddWithValue("?", sno)
            dr = cmd.ExecuteReader()
            Do While dr.Read
                ' Entries look like "1300:name". fnReportDataInsert takes the first four
                ' characters of lstKamoku.Text as the account code, so this format must stay.
                lstKamoku.Items.Add(Format(CInt(dr("KAMOKU_CD")), "0000") & ":" & NCK(dr("KAMOKU_NAME").ToString, ""))
            Loop
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        ' The connection is closed after the Try whether or not the read failed.
        If cn.State = ConnectionState.Open Then cn.Close()

    End Sub

    ''' <summary>
    ''' REP_06 を１行追加する（呼出し側の接続とトランザクション）。strDate は yyyymmdd で、年号・年・月・日に分ける。
    ''' 金額の０は NULL（空欄）で書く。ZANDAKA は Rep_06 が全行で読むので常に書く。戻り値 0 / -1。
    ''' </summary>
    Function fnInsertData(ByVal cn As OleDbConnection, ByVal tran As OleDbTransaction, ByVal sylalNo As Integer, ByVal strDate As String,
                          ByVal aiteName As String, ByVal nyuukin As Decimal, ByVal syukkinn As Decimal, ByVal zandaka As Decimal,
                          ByVal kflg As Integer, ByVal kurikosi As Decimal, ByVal aitesakiCd As String, ByVal aitesakiName As String) As Integer

        Dim cmd As OleDbCommand
        Dim sql As String
        ' Indexed by JapaneseCalendar.GetEra - 1, since the era numbers start at 1 for 明治, e.g.
        ' era 5 gives 令和.
        Dim Wareki() As String = {"明治", "大正", "昭和", "平成", "令和"}
        Dim JpCal As New JapaneseCalendar
        Dim d As Date

        ' strDate must be yyyymmdd. Example: "20240415" gives 2024-04-15, which GetYear turns into
        ' 6 and GetEra into 5 (令和).
        d = New Date(CInt(Strings.Left(strDate, 4)), CInt(Mid(strDate, 5, 2)), CInt(Strings.Right(strDate, 2)))

        sql = ""
        sql = sql & "Insert Into REP_06("
        sql = sql & "SYLAL_NO,"                 'シーケンシャルNo
        sql = sql & "DENPYO_NEN,"               '伝票年（和暦）
        sql = sql & "NENGOU,"                   '年号
        sql = sql & "DENPYO_TUKI,"              '伝票月
        sql = sql & "DENPYO_HI,"                '伝票日
        sql = sql & "AITE_NAME,"                '相手科目名
        sql = sql & "NYUUKIN,"                  '借方金額
        sql = sql & "SYUKKINN,"                 '貸方金額
        sql = sql & "ZANDAKA,"                  '残高
        sql = sql & "KFLG,"                     '0:明細 2:合計 3:小計
        sql = sql & "KURIKOSI,"                 '繰越
        sql = sql & "AITESAKI_NAME,"            '相手先名
        sql = sql & "AITESAKI_CD"               '相手先コード
        ' The thirteen placeholders are positional, so the AddWithValue calls below must keep this
        ' column order.
        sql = sql & ") VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?)"

        Try
            cmd = New OleDbCommand(sql, cn)
            cmd.Transaction = tran
            cmd.Parameters.AddWithValue("?", sylalNo)
            cmd.Parameters.AddWithValue("?", JpCal.GetYear(d))
            cmd.Parameters.AddWithValue("?", Wareki(JpCal.GetEra(d) - 1))
            cmd.Parameters.AddWithValue("?", d.Month)
            cmd.Parameters.AddWithValue("?", d.Day)
            cmd.Parameters.AddWithValue("?", aiteName)
            ' Zero amounts become DBNull so they print blank; ZANDAKA and KURIKOSI are written
            ' even when zero.
            cmd.Parameters.AddWithValue("?", If(nyuukin = 0, CObj(DBNull.Value), nyuukin))
            cmd.Parameters.AddWithValue("?", If(syukkinn = 0, CObj(DBNull.Value), syukkinn))
            cmd.Parameters.AddWithValue("?", zandaka)
            cmd.Parameters.AddWithValue("?", kflg)
            cmd.Parameters.AddWithValue("?", kurikosi)
            cmd.Parameters.AddWithValue("?", aitesakiName)
            cmd.Parameters.AddWithValue("?", aitesakiCd)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try

        ' The serial number comes from the caller, which advances it only after this returns 0.
        Return 0

    End Function

    ''' <summary>
    ''' REP_06 を空にする（挿入のトランザクションの外で確定する）。戻り値 0 / -1。
    ''' </summary>
    Function fnReportDataDelete() As Integer

        Dim cnUpdate As New OleDbConnection       'DB接続
        Dim cmdUpdate As OleDbCommand             'コマンド

        Try
            ' The delete uses its own connection and commits at once, so a later rollback of the
            ' inserts leaves REP_06 empty.
            cnUpdate.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            cnUpdate.Open()
            cmdUpdate = New OleDbCommand("Delete From REP_06", cnUpdate)
            cmdUpdate.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnUpdate.State = ConnectionState.Open Then cnUpdate.Close()
            Return -1
        End Try

        cnUpdate.Close()
        Return 0

    End Function

    ''' <summary>
    ''' 選んだ勘定科目の相手先ごとに、繰越残高（KURIKOSI）、仕訳１件ごとの明細（KFLG 0、借方は NYUUKIN、
    ''' 貸方は SYUKKINN、ZANDAKA は差引残高）、月ごとの小計（KFLG 3）、合計（KFLG 2）を REP_06 に書く。
    ''' 戻り値 0:正常 1:相手先なし -1:エラー
    ''' </summary>
    Function fnReportDataInsert(ByVal cn As OleDbConnection, ByVal tran As OleDbTransaction, ByVal strFromDate As String, ByVal strToDate As String) As Integer

        ' Journal reads go through their own connection because cn carries the open insert
        ' transaction.
        Dim cnRead As New OleDbConnection       '明細読込用
        Dim cmdRead As OleDbCommand
        Dim drRead As OleDbDataReader
        Dim dtAite As DataTable = Nothing
        Dim sql As String
        Dim intI As Integer
        ' The serial number runs across all partners, starting at 1.
        Dim intSylal As Integer = 1
        Dim intCnt As Integer
        Dim intTuki As Integer
        Dim strKamokuCD As String
        Dim strAitesakiCD As String
        Dim strAitesakiName As String
        Dim strHi As String
        Dim strNen As String
        Dim strTukiFrom As String
        Dim strTukiTo As String
        Dim decKari As Decimal
        Dim decKasi As Decimal
        Dim decKurikosi As Decimal
        Dim decZandaka As Decimal
        Dim decKingaku As Decimal
        Dim decTukiNyuukin As Decimal       '月計
        Dim decTukiSyukkinn As Decimal
        Dim decNyuukin As Decimal           '合計
        Dim decSyukkinn As Decimal

        ' Takes the code from "code:name". With no selection, Text is "" and the code is "".
        strKamokuCD = Strings.Left(lstKamoku.Text, 4)

        '相手先の一覧
        intI = commonApp.fnApp_CreateAiteTable(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, strKamokuCD, dtAite)
        ' A nonzero result from fnApp_CreateAiteTable is passed straight up. fnReportControl
        ' reports 1 as "no data" and treats other values as errors.
        If intI <> 0 Then Return intI

        strHi = Strings.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)

        sql = ""
        sql = sql & "Select A.DENPYO_DATE, A.KARI_MKAMOKU_CD, A.DENPYO_KINGAKU,"
        sql = sql & " B.KAMOKU_NAME AS KARI_NAME, C.KAMOKU_NAME AS KASI_NAME"
        sql = sql & " From DAT_SIWAKE A, MST_KAMOKU B, MST_KAMOKU C"
        sql = sql & " Where A.KAIINN_NO = ?"
        sql = sql & " And A.KAIINN_SNO = ?"
        sql = sql & " And A.AITESAKI_CD = ?"
        ' Journals are matched on the chosen account on either side, but only those tagged with
        ' the current partner.
        sql = sql & " And (A.KARI_MKAMOKU_CD = ? Or A.KASI_MKAMOKU_CD = ?)"
        sql = sql & " And A.DENPYO_DATE >= ?"
        sql = sql & " And A.DENPYO_DATE <= ?"
        ' MST_KAMOKU is joined twice to get the debit and credit account names. A journal is
        ' listed only if both of its accounts exist for the same member and branch.
        sql = sql & " And B.KAIINN_NO = A.KAIINN_NO And B.KAIINN_SNO = A.KAIINN_SNO And B.MKAMOKU_CD = A.KARI_MKAMOKU_CD"
        sql = sql & " And C.KAIINN_NO = A.KAIINN_NO And C.KAIINN_SNO = A.KAIINN_SNO And C.MKAMOKU_CD = A.KASI_MKAMOKU_CD"
        sql = sql & " Order By A.DENPYO_DATE, A.DENPYO_SYL"

        cnRead.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        cnRead.Open()

        ' Each partner gets its own carry-forward, monthly subtotals and total. A partner with no
        ' journals still gets a total row.
        For Each rowAite As DataRow In dtAite.Rows

            strAitesakiCD = rowAite("AITESAKI_CD").ToString
            strAitesakiName = NCK(rowAite("AITESAKI_NAME").ToString, "")

            '繰越（開始日の前日までの残高）。objKamoku にこの科目が読まれる
            intI = commonApp.fnApp_AiteZenZan(strKamokuCD, strAitesakiCD, strFromDate, Format(objKaiinn.Nen, "0000") & Format(objKaiinn.Kisyunbi, "0000"),
                                              decKari, decKasi, decKurikosi, 1)
            ' Only the read connection is closed here; fnReportControl rolls back the transaction
            ' on -1.
            If intI <> 0 Then
                cnRead.Close()
                Return -1
            End If
            ' The running balance starts from the partner's carry-forward, and the partner totals
            ' reset.
            decZandaka = decKurikosi
            decNyuukin = 0
            decSyukkinn = 0

            '開始月から終了月まで１か月ずつ
            intTuki = CInt(txtTuki.Text)
            ' Walks the months from txtTuki to txtTuki2, wrapping 12 to 1: 04, 05, …, 12, 01, 02,
            ' 03. When both months are the same, it makes one pass.
            Do
                ' The year is resolved for each month, so the range can cross a calendar year
                ' within the fiscal year. The month runs from day strHi to the date from
                ' fnApp_TukiLastDate.
                strNen = commonApp.fnApp_ConvNen(objKaiinn.Kisyunbi, objKaiinn.Nen, Format(intTuki, "00") & strHi)
                strTukiFrom = strNen & Format(intTuki, "00") & strHi
                strTukiTo = commonApp.fnApp_TukiLastDate(CInt(strNen), intTuki)

                Try
                    ' A new command is built each month on the same read connection, with only the
                    ' dates changing.
                    cmdRead = New OleDbCommand(sql, cnRead)
                    cmdRead.Parameters.AddWithValue("?", objKaiinn.KaiinnNo)
                    cmdRead.Parameters.AddWithValue("?", objKaiinn.KaiinnSno)
                    cmdRead.Parameters.AddWithValue("?", strAitesakiCD)
                    cmdRead.Parameters.AddWithValue("?", strKamokuCD)
                    cmdRead.Parameters.AddWithValue("?", strKamokuCD)
                    cmdRead.Parameters.AddWithValue("?", strTukiFrom)
                    cmdRead.Parameters.AddWithValue("?", strTukiTo)
                    drRead = cmdRead.ExecuteReader()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    cnRead.Close()
                    Return -1
                End Try

                ' The monthly sums and the row count reset for each month.
                decTukiNyuukin = 0
                decTukiSyukkinn = 0
                intCnt = 0
                Do While drRead.Read
                    decKingaku = CDec(NCK(drRead("DENPYO_KINGAKU").ToString, "0"))
                    ' 残高区分 0（借方残）は借方で増え貸方で減る。1（貸方残）はその逆
                    If CInt(drRead("KARI_MKAMOKU_CD")) = CInt(strKamokuCD) Then
                        ' Example: with ZanKubun 0, a balance of 10000 and a debit of 2000, the
                        ' balance becomes 12000; with ZanKubun 1 it becomes 8000.
                        If objKamoku.ZanKubun = 0 Then decZandaka += decKingaku Else decZandaka -= decKingaku
                        decTukiNyuukin += decKingaku
                        ' On a debit row the amount goes to NYUUKIN and the counter name is the
                        ' credit account. A journal with this account on both sides takes only
                        ' this branch.
                        intI = fnInsertData(cn, tran, intSylal, drRead("DENPYO_DATE").ToString, NCK(drRead("KASI_NAME").ToString, ""),
                                            decKingaku, 0, decZandaka, 0, decKurikosi, strAitesakiCD, strAitesakiName)
                    Else
                        ' On a credit row the amount goes to SYUKKINN and the counter name is the
                        ' debit account.
                        If objKamoku.ZanKubun = 0 Then decZandaka -= decKingaku Else decZandaka += decKingaku
                        decTukiSyukkinn += decKingaku
                        intI = fnInsertData(cn, tran, intSylal, drRead("DENPYO_DATE").ToString, NCK(drRead("KARI_NAME").ToString, ""),
                                            0, decKingaku, decZandaka, 0, decKurikosi, strAitesakiCD, strAitesakiName)
                    End If
                    ' Any failed insert stops the whole run with -1.
                    If intI <> 0 Then
                        cnRead.Close()
                        Return -1
                    End If
                    intSylal += 1
                    intCnt += 1
                Loop
                ' The reader must be closed before the next month's command runs on cnRead.
                drRead.Close()

                '小計（明細のある月だけ）
                If intCnt > 0 Then
                    ' The subtotal is dated on the month's last day and written only for months
                    ' that had rows. It carries the balance as of that day.
                    intI = fnInsertData(cn, tran, intSylal, strTukiTo, "小    計", decTukiNyuukin, decTukiSyukkinn, decZandaka, 3, decKurikosi, strAitesakiCD, strAitesakiName)
                    If intI <> 0 Then
                        cnRead.Close()
                        Return -1
                    End If
                    intSylal += 1
                End If
                ' The partner totals add up the monthly sums, excluding the carry-forward.
                decNyuukin += decTukiNyuukin
                decSyukkinn += decTukiSyukkinn

                ' The exit is tested before advancing, so the end month itself is included.
                If intTuki = CInt(txtTuki2.Text) Then Exit Do
                If intTuki = 12 Then intTuki = 1 Else intTuki += 1
            Loop

            '合計
            intI = fnInsertData(cn, tran, intSylal, strToDate, "合    計", decNyuukin, decSyukkinn, decZandaka, 2, decKurikosi, strAitesakiCD, strAitesakiName)
            ' The total row is dated strToDate and carries the final balance.
            If intI <> 0 Then
                cnRead.Close()
                Return -1
            End If
            intSylal += 1
        Next

        ' The read connection is closed only after every partner is written.
        cnRead.Close()
        Return 0

    End Function

    ''' <summary>
    ''' 枝番の会員を読み直し、REP_06 を作り直して、Idx 0 は印刷、それ以外はプレビューする。
    ''' 戻り値 0:正常 1:開始月、終了月の範囲が不正 2:相手先なし（メッセージ表示済み） -1:エラー
    ''' </summary>
    Function fnReportControl(ByVal Idx As Integer) As Integer

        Dim rep As Rep_06
        Dim cn As New OleDbConnection
        Dim tran As OleDbTransaction
        Dim intI As Integer
        Dim strHi As String
        Dim strSNen As String
        Dim strENen As String
        Dim strFromDate As String
        Dim strToDate As String

        '会員情報取得
        intI = commonApp.fnApp_GetKaiinnInfo(objKaiinn.KaiinnNo, txtSNo.Text)
        ' A return of 1 from the lookup means the branch was not found. The message is shown here
        ' and -1 is returned, so sbReport adds nothing.
        If intI = 1 Then
            MessageBox.Show("指定した枝番はありません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtSNo.SelectAll()
            txtSNo.Focus()
            Return -1
        ElseIf intI <> 0 Then
            Return -1
        End If

        '開始日（開始月の会計月初日）、終了日（終了月の会計月末日）
        strHi = Strings.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)
        ' The years are resolved separately for the start and end months, so a range such as 10 to
        ' 03 can span two calendar years.
        strSNen = commonApp.fnApp_ConvNen(objKaiinn.Kisyunbi, objKaiinn.Nen, Format(CInt(txtTuki.Text), "00") & strHi)
        strENen = commonApp.fnApp_ConvNen(objKaiinn.Kisyunbi, objKaiinn.Nen, Format(CInt(txtTuki2.Text), "00") & strHi)
        strFromDate = strSNen & Format(CInt(txtTuki.Text), "00") & strHi
        strToDate = commonApp.fnApp_TukiLastDate(CInt(strENen), CInt(txtTuki2.Text))
        ' Both are yyyymmdd strings, so comparing them as text orders them as dates.
        If strFromDate > strToDate Then Return 1

        ' The old rows are removed and committed before the insert transaction begins.
        intI = fnReportDataDelete()
        If intI <> 0 Then Return -1

        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        cn.Open()
        tran = cn.BeginTransaction()

        ' A failure rolls back every REP_06 insert of this run.
        intI = fnReportDataInsert(cn, tran, strFromDate, strToDate)
        If intI <> 0 Then
            tran.Rollback()
            cn.Close()
            ' 1 means fnApp_CreateAiteTable found no partners for the account, so the no-data
            ' message is shown and 2 is returned.
            If intI = 1 Then
                MessageBox.Show("印字対象データはありません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return 2
            End If
            Return -1
        End If

        tran.Commit()
        cn.Close()

        ' The report is created only after the commit, so it reads the finished REP_06.
        rep = New Rep_06
        If Idx = 0 Then
            ' Run(False), then print directly without the viewer.
            rep.Run(False)

            ' プレビューせず、印刷
            GrapeCity.ActiveReports.PrintExtension.Print(rep.Document, False, False, False)
        Else
            rep.Run()

            ' The preview is shown modally in frmPreview's viewer.
            frmPreview.ARViewer1.Document = rep.Document
            frmPreview.Refresh()
            frmPreview.ShowDialog()
        End If

        rep.Dispose()
        rep = Nothing

        Return 0

    End Function

    Private Sub frmJI00_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        'Enter で次の項目へ
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If

    End Sub

    Private Sub frmJI00_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim intI As Integer

        ' 起動時の引数（メニューが渡す）で帳票を決める。Rep_06 も同じ引数を読む
        Select Case System.Environment.GetCommandLineArgs()(1)
            ' Element 0 of GetCommandLineArgs is the program path, so (1) is the first argument. A
            ' value other than 0, 1 or 2 leaves the title unchanged.
            Case "0"
                Me.Text = "青色会計ソフトVer6.0<売掛帳>"
            Case "1"
                Me.Text = "青色会計ソフトVer6.0<買掛帳>"
            Case "2"
                Me.Text = "青色会計ソフトVer6.0<銀行勘定帳>"
        End Select

        ' KeyPreview lets the form's KeyPress handle Enter before the focused control does.
        Me.KeyPreview = True

        '二重起動チェック
        If System.Diagnostics.Process.GetProcessesByName( _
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

        ' Branch "1" and its account list are loaded first, and strKamokuSno records "1".
        txtSNo.Text = "1"
        fnSetKamoku(txtSNo.Text)

        '印刷範囲の初期値は会計年度の最初の月から最後の月
        txtTuki.Text = Strings.Left(Format(objKaiinn.Kisyunbi, "0000"), 2)
        ' Characters 5 and 6 of the yyyymmdd result are the month.
        txtTuki2.Text = Mid(commonApp.fnApp_KaikeiLastDate(objKaiinn.Nen), 5, 2)

        Me.ActiveControl = txtSNo
        txtSNo.SelectAll()

    End Sub

    Private Sub txtSNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSNo.KeyPress
        commonApp.fnAppChkTextBox(txtSNo, e, 1, 0)
    End Sub

    Private Sub txtSNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSNo.MouseDown, txtTuki.MouseDown, txtTuki2.MouseDown
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub txtSNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSNo.Validating
        '枝番が変わったときだけ、枝番の勘定科目に入れ替える（選んだ勘定科目を残す）
        If txtSNo.Text <> strKamokuSno Then fnSetKamoku(txtSNo.Text)
    End Sub

    Private Sub txtTuki_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTuki.KeyPress
        commonApp.fnAppChkTextBox(txtTuki, e, 2, 0)
    End Sub

    Private Sub txtTuki_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTuki.Validating, txtTuki2.Validating
        '月を２桁にする（"4" は "04"）
        If CType(sender, TextBox).Text <> "" Then
            CType(sender, TextBox).Text = Format(CInt(CType(sender, TextBox).Text), "00")
        End If
    End Sub

    Private Sub txtTuki2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTuki2.KeyPress
        commonApp.fnAppChkTextBox(txtTuki2, e, 2, 0)
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        sbReport(1)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        sbReport(0)
    End Sub

    ''' <summary>
    ''' チェックの後、帳票を作る（Idx 0: 印刷、1: プレビュー）。範囲と勘定科目の誤りはここで知らせる。
    ''' </summary>
    Sub sbReport(ByVal Idx As Integer)

        If commonApp.fnAppChkTukiSNo(txtTuki, txtTuki2, txtSNo) = False Then Exit Sub
        ' Blocks only when accounts exist and none is selected. With an empty list the run
        ' continues, and fnReportDataInsert gets an empty code.
        If lstKamoku.Items.Count > 0 And lstKamoku.SelectedIndex < 0 Then
            MessageBox.Show("勘定科目が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            lstKamoku.Focus()
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        ' Only result 1 gets a message here; results 2 and -1 were already reported or are silent.
        If fnReportControl(Idx) = 1 Then
            Cursor = Cursors.Default
            MessageBox.Show("開始月、終了月の入力が不正です。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTuki.SelectAll()
            txtTuki.Focus()
        End If
        ' Resets the cursor for every result.
        Cursor = Cursors.Default

    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

End Class
