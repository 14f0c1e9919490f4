' Builds the balance-sheet table REP_04 from the member's chart of accounts and then prints or
' previews it. A button handler checks the month range and branch number and calls
' fnReportControl. fnReportControl empties REP_04, opens one connection with a transaction, and
' calls fnReportDataInsert once per month in monthly mode or once for the whole year. Each insert
' call pairs left-side and right-side accounts row by row, writes one row per pair and then a
' totals row. The rows are committed only if every call succeeds. The shared objKaiinn member
' data, loaded at form load and reloaded by each insert call, drives every date and filter.
Imports System.Data.OleDb
Imports System.Globalization

Public Class frmJ700

    ''' <summary>
    ''' Returns the non-negative difference of the two amounts whatever their order, e.g. (3, 5) and
    ''' (5, 3) both give 2; used to size the balancing debit or credit on the special right-hand
    ''' row.
    ''' </summary>
    Function fnAbs(ByVal data1 As Decimal, ByVal data2 As Decimal) As Decimal


        If data1 > data2 Then
            fnAbs = data1 - data2
        Else
            fnAbs = data2 - data1
        End If

    End Function

    ''' <summary>
    ''' Empties REP_04 completely on its own connection and outside any transaction, so the delete
    ''' stays done even if the later inserts are rolled back. Returns 0 on success, or shows the
    ''' error and returns -1.
    ''' </summary>
    Function fnReportDataDelete() As Integer

        Dim cnUpdate As New OleDbConnection       'DB接続
        Dim cmdUpdate As New OleDbCommand         'コマンド
        Dim strSQL As String                      'SQL作成用
        strSQL = ""
        strSQL = strSQL & "Delete From REP_04"
        Try
            ' The database is aoiro6_h.mdb in the application's start-up folder, opened through
            ' the Jet OLE DB provider; every method here uses the same file.
            cnUpdate.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            cnUpdate.Open()
            cmdUpdate = New OleDbCommand(strSQL, cnUpdate)
            cmdUpdate.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnUpdate.State = ConnectionState.Open Then cnUpdate.Close()
            Return -1
        End Try
        fnReportDataDelete = 0

        cnUpdate.Close()

    End Function

    ''' <summary>
    ''' Writes one month's rows, or the whole year's, into REP_04 through the caller's connection
    ''' and transaction, so the caller alone decides commit or rollback. Returns 0 on success and -1
    ''' after a failure. Returns 2 when the member data has Out = 0. It never rolls back itself.
    ''' </summary>
    Function fnReportDataInsert(ByVal cnUpdate As OleDbConnection, ByVal tran As OleDbTransaction, ByVal tuki As Integer) As Integer

        'データベース接続用
        Dim cn As New OleDbConnection        'DB接続
        ' A second connection is needed because the left and right readers stay open together, and
        ' an OleDbConnection serves only one open DataReader at a time.
        Dim cn2 As New OleDbConnection       'DB接続
        Dim cmdUpdate As OleDbCommand         'コマンド
        Dim drDB1 As OleDbDataReader          'DataReader
        Dim drDB2 As OleDbDataReader          'DataReader

        Dim sql As String                    'データベース

        '戻り値、連番
        Dim intI As Integer
        Dim intJ As Integer

        'ワークデータ
        Dim strFromDate As String
        Dim strToDate As String
        Dim strWKMonth As String
        Dim strHyoujiMonth As String
        Dim strKISYUNBI As String
        Dim strLastDay As String
        Dim sngWCASH_SEISAN As Decimal
        Dim sngWCASH_SEISAN_ZANDAKA As Decimal
        Dim sngWCASH_NYUUKIN As Decimal
        Dim sngWCASH_SEISAN_1 As Decimal
        Dim sngWCASH_SEISAN_ZANDAKA_1 As Decimal
        Dim sngWCASH_NYUUKIN_1 As Decimal
        Dim sngWCASH_NYUUKIN_ZANDAKA_1 As Decimal
        ' Right-side counterparts: sngWCASH_NYUUKIN_2 is written as the right opening balance, and
        ' sngWCASH_NYUUKIN_1 and sngWCASH_NYUUKIN_ZANDAKA_1 as its debit and credit; on the left,
        ' sngWCASH_NYUUKIN, sngWCASH_SEISAN_1 and sngWCASH_SEISAN_ZANDAKA_1 play the same roles.
        Dim sngWCASH_SEISAN_2 As Decimal
        Dim sngWCASH_SEISAN_ZANDAKA_2 As Decimal
        Dim sngWCASH_NYUUKIN_2 As Decimal

        'レポーティング用
        Dim nStartYear As String
        Dim Wareki() As String = {"明治", "大正", "昭和", "平成"}
        Dim d As Date
        Dim JpCal As New JapaneseCalendar

        '合計
        Dim sng1_SEISAN1 As Decimal
        ' Running totals across all pairs, written as the final totals row. The sng1_ values and
        ' sngGOUKEI1 sum the left opening, debit, credit and balance columns, and the sng2_ values
        ' and sngGOUKEI2 sum the right ones. They are reset to zero just before the loop.
        Dim sng1_SEISAN_ZANDAKA1 As Decimal
        Dim sng1_NYUUKIN1 As Decimal
        Dim sng1_ZANDAKA1 As Decimal
        Dim sng2_SEISAN2 As Decimal
        Dim sng2_SEISAN_ZANDAKA2 As Decimal
        Dim sng2_NYUUKIN2 As Decimal
        Dim sng2_ZANDAKA2 As Decimal

        Dim sngGOUKEI1 As Decimal
        Dim sngGOUKEI2 As Decimal
        '----------------------------------------


        '会員情報取得
        intI = commonApp.fnApp_GetKaiinnInfo(objKaiinn.KaiinnNo, txtSNo.Text)
        ' Member data is reloaded for the branch number typed in txtSNo on every call, so
        ' objKaiinn reflects that branch for all dates and filters below. A failed lookup returns
        ' -1 and Out = 0 returns 2, both before any connection is opened.
        If intI <> 0 Then
            fnReportDataInsert = -1
            Exit Function
        Else
            If objKaiinn.Out = 0 Then
                fnReportDataInsert = 2
                Exit Function
            End If
        End If

        ' Monthly mode: the year comes from fnApp_ConvNen for this month, and the period starts on
        ' the fiscal start day of month tuki. E.g. Kisyunbi 101, tuki 4 and a converted year of
        ' 2020 give strWKMonth "2020/04/01" and strKISYUNBI "20200401". strLastDay must be an
        ' eight-digit yyyyMMdd string, since its parts are cut out by position.
        If optTuki.Checked = True Then
            '開始期間、終了期間取得
            nStartYear = commonApp.fnApp_ConvNen(objKaiinn.Kisyunbi, objKaiinn.Nen, tuki & Strings.Right(objKaiinn.Kisyunbi, 2))
            strWKMonth = Format(CInt(nStartYear), "0000") & "/" & Format(tuki, "00") & "/" & Strings.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)
            strKISYUNBI = Format(CInt(nStartYear), "0000") & Format(tuki, "00") & Strings.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)
            strLastDay = commonApp.fnApp_TukiLastDate(nStartYear, tuki)
            strToDate = Strings.Left(strLastDay, 4) & "/" & Mid(strLastDay, 5, 2) & "/" & Strings.Right(strLastDay, 2)
        Else
            '開始期間、終了期間取得
            nStartYear = objKaiinn.Nen
            ' Annual mode: the period runs from the fiscal start date in year Nen to the end date
            ' from fnApp_KaikeiLastDate. E.g. Nen 2020 and Kisyunbi 401 give "2020/04/01" and
            ' "20200401".
            strWKMonth = Format(CInt(nStartYear), "0000") & "/" & Strings.Left(Format(objKaiinn.Kisyunbi, "0000"), 2) & "/" & Strings.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)
            strKISYUNBI = Format(CInt(nStartYear), "0000") & Format(objKaiinn.Kisyunbi, "0000")
            strLastDay = commonApp.fnApp_KaikeiLastDate(nStartYear)
            strToDate = Strings.Left(strLastDay, 4) & "/" & Mid(strLastDay, 5, 2) & "/" & Strings.Right(strLastDay, 2)
            ' tuki is replaced by the fiscal start month ("04" becomes 4), so the opening-balance
            ' date built in the loop is the fiscal start date; the caller's value is not used in
            ' this mode.
            tuki = Strings.Left(Format(objKaiinn.Kisyunbi, "0000"), 2)
        End If

        ' Building these Dates makes both strWKMonth and strToDate parse as dates; a string that
        ' cannot parse throws here, before any connection is opened.
        d = New Date(Year(strWKMonth), Month(strWKMonth), DateAndTime.Day(strWKMonth))
        strFromDate = "999999"

        d = New Date(Year(strToDate), Month(strToDate), DateAndTime.Day(strToDate))
        ' With strHyoujiMonth set to "999999", every row's DENPYO_NEN is built from its third and
        ' fourth characters "99", and DENPYO_NENGO from its first two, also "99".
        strHyoujiMonth = "999999"

        'データベースオープン

        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        cn.Open()

        cn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        cn2.Open()

        '左借方データ取得

        sql = ""
        ' Left-side accounts: this member and branch, KAMOKU_ZAN = 0, KAMOKU_YOBI5 = 0 and a
        ' positive KAMOKU_TAIGNO, in KAMOKU_TAIGNO order.
        sql = sql & "Select "
        sql = sql & "MKAMOKU_CD,"        '勘定科目コード
        sql = sql & "KAMOKU_CD,"         '小科目コード
        sql = sql & "KAMOKU_TAINAME"     '科目名
        sql = sql & " From MST_KAMOKU"
        sql = sql & " Where KAIINN_NO = " & objKaiinn.KaiinnNo
        sql = sql & " And KAIINN_SNO = " & objKaiinn.KaiinnSno
        sql = sql & " And KAMOKU_YOBI5 = 0"
        sql = sql & " And KAMOKU_TAIGNO > 0"
        sql = sql & " And KAMOKU_ZAN = 0"
        sql = sql & " Order By KAMOKU_TAIGNO"

        'レコードセット取得
        Try
            cmdUpdate = New OleDbCommand(sql, cn)
            ' If either account query fails, both connections are closed and -1 is returned before
            ' any row is written.
            drDB1 = cmdUpdate.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cn.State = ConnectionState.Open Then cn.Close()
            If cn2.State = ConnectionState.Open Then cn2.Close()
            fnReportDataInsert = -1
            Exit Function
        End Try

        '右貸方データ取得
        sql = ""
        ' Right-side accounts use the same filter and order but KAMOKU_ZAN = 1, so the n-th left
        ' account is printed beside the n-th right account.
        sql = sql & "Select "
        sql = sql & "MKAMOKU_CD,"           '勘定科目コード
        sql = sql & "KAMOKU_CD,"            '小科目コード
        sql = sql & "KAMOKU_TAINAME"        '科目名
        sql = sql & " From MST_KAMOKU"
        sql = sql & " Where KAIINN_NO = " & objKaiinn.KaiinnNo
        sql = sql & " And KAIINN_SNO = " & objKaiinn.KaiinnSno
        sql = sql & " And KAMOKU_YOBI5 = 0"
        sql = sql & " And KAMOKU_TAIGNO > 0"
        sql = sql & " And KAMOKU_ZAN = 1"
        sql = sql & " Order By KAMOKU_TAIGNO"

        'レコードセット取得
        Try
            cmdUpdate = New OleDbCommand(sql, cn2)
            drDB2 = cmdUpdate.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cn.State = ConnectionState.Open Then cn.Close()
            If cn2.State = ConnectionState.Open Then cn2.Close()
            fnReportDataInsert = -1
            Exit Function
        End Try

        ' intJ numbers rows from 1 within this call only. In a multi-month run each month's rows
        ' start again at 1 and differ by DENPYO_TUKI and DENPYO_DATE.
        intJ = 1

        sng1_SEISAN1 = 0
        sng1_SEISAN_ZANDAKA1 = 0
        sng1_NYUUKIN1 = 0
        sngGOUKEI1 = 0
        sng2_SEISAN2 = 0
        sng2_SEISAN_ZANDAKA2 = 0
        sng2_NYUUKIN2 = 0
        sngGOUKEI2 = 0


        ' The two readers advance in step, and the loop ends as soon as either side runs out.
        ' Accounts beyond the shorter list are neither written nor added to the totals.
        Do While drDB1.Read

            If drDB2.Read = False Then Exit Do

            '左
            '前前期残取得

            Dim ZenZan_L_kaMoku_cd As String
            ' The small account code is formatted to two digits (5 becomes "05"). The
            ' opening-balance date passed on is the period start: year, tuki and the fiscal start
            ' day.
            ZenZan_L_kaMoku_cd = Format(CInt(NCK(drDB1("KAMOKU_CD").ToString, "0")), "00")
            intI = commonApp.fnApp_ZenZan(objKaiinn.KaiinnSno, ZenZan_L_kaMoku_cd, Format(CInt(nStartYear), "0000") & Format(tuki, "00") & Strings.Right(Format(objKaiinn.Kisyunbi, "0000"), 2), _
                                        sngWCASH_SEISAN, sngWCASH_SEISAN_ZANDAKA, sngWCASH_NYUUKIN, 1)
            If intI <> 0 Then
                fnReportDataInsert = -1
                If cn.State = ConnectionState.Open Then cn.Close()
                If cn2.State = ConnectionState.Open Then cn2.Close()
                Exit Function
            End If

            '個別前計取得
            If optNen.Checked = True Then
                ' Debit and credit movements for the period: the whole fiscal year in annual mode,
                ' or month tuki bounded by strKISYUNBI and strLastDay in monthly mode.
                intI = commonApp.fnApp_ZenKeiNenkan(ZenZan_L_kaMoku_cd, nStartYear, sngWCASH_SEISAN_1, sngWCASH_SEISAN_ZANDAKA_1, 1)
            Else
                intI = commonApp.fnApp_ZenKei2(ZenZan_L_kaMoku_cd, nStartYear, tuki, strKISYUNBI, strLastDay, sngWCASH_SEISAN_1, sngWCASH_SEISAN_ZANDAKA_1, 1, 1)
            End If
            If intI <> 0 Then
                fnReportDataInsert = -1
                If cn.State = ConnectionState.Open Then cn.Close()
                If cn2.State = ConnectionState.Open Then cn2.Close()
                Exit Function
            End If

            ' Left balance = opening + debit - credit, e.g. 100 + 30 - 20 = 110.
            sng1_ZANDAKA1 = sngWCASH_NYUUKIN + sngWCASH_SEISAN_1 - sngWCASH_SEISAN_ZANDAKA_1

            '右
            '前前期残取得
            Dim ZenZan_R_kaMoku_cd As String
            ZenZan_R_kaMoku_cd = Format(CInt(NCK(drDB2("KAMOKU_CD").ToString, "0")), "00")
            intI = commonApp.fnApp_ZenZan(objKaiinn.KaiinnSno, ZenZan_R_kaMoku_cd, Format(CInt(nStartYear), "0000") & Format(tuki, "00") & Strings.Right(Format(objKaiinn.Kisyunbi, "0000"), 2), _
                                        sngWCASH_SEISAN_2, sngWCASH_SEISAN_ZANDAKA_2, sngWCASH_NYUUKIN_2, 1)
            If intI <> 0 Then
                fnReportDataInsert = -1
                If cn.State = ConnectionState.Open Then cn.Close()
                If cn2.State = ConnectionState.Open Then cn2.Close()
                Exit Function
            End If

            '個別前計取得
            If optNen.Checked = True Then
                intI = commonApp.fnApp_ZenKeiNenkan(ZenZan_R_kaMoku_cd, nStartYear, sngWCASH_NYUUKIN_1, sngWCASH_NYUUKIN_ZANDAKA_1, 1)
            Else
                intI = commonApp.fnApp_ZenKei2(ZenZan_R_kaMoku_cd, nStartYear, tuki, strKISYUNBI, strLastDay, sngWCASH_NYUUKIN_1, sngWCASH_NYUUKIN_ZANDAKA_1, 1, 1)
            End If
            If intI <> 0 Then
                fnReportDataInsert = -1
                If cn.State = ConnectionState.Open Then cn.Close()
                If cn2.State = ConnectionState.Open Then cn2.Close()
                Exit Function
            End If

            ' Right balance uses the reverse sign: opening - debit + credit, e.g. 200 - 10 + 50 =
            ' 240.
            sng2_ZANDAKA2 = sngWCASH_NYUUKIN_2 - sngWCASH_NYUUKIN_1 + sngWCASH_NYUUKIN_ZANDAKA_1
            ' When the right account's MKAMOKU_CD is 5400, its lookup figures are replaced so the
            ' right side balances the left. Its opening becomes the left opening total minus the
            ' right opening total before this row. Its balance becomes the left balance total
            ' minus the right balance total before this row. The left totals are updated first, so
            ' they include this pair's left row.
            If NCK(drDB2("MKAMOKU_CD").ToString, "") = "5400" Then

                sng1_SEISAN1 = sng1_SEISAN1 + sngWCASH_NYUUKIN
                sng1_SEISAN_ZANDAKA1 = sng1_SEISAN_ZANDAKA1 + sngWCASH_SEISAN_1
                sng1_NYUUKIN1 = sng1_NYUUKIN1 + sngWCASH_SEISAN_ZANDAKA_1
                sngGOUKEI1 = sngGOUKEI1 + sng1_ZANDAKA1

                sngWCASH_NYUUKIN_2 = sng1_SEISAN1 - sng2_SEISAN2
                sng2_ZANDAKA2 = sngGOUKEI1 - sngGOUKEI2

                ' The gap between opening and balance is posted as a debit when the balance is
                ' lower and as a credit when it is higher. E.g. opening 300 and balance 400 give
                ' debit 0 and credit 100; equal values give 0 and 0.
                If sngWCASH_NYUUKIN_2 > sng2_ZANDAKA2 Then
                    sngWCASH_NYUUKIN_1 = fnAbs(sngWCASH_NYUUKIN_2, sng2_ZANDAKA2)
                    sngWCASH_NYUUKIN_ZANDAKA_1 = 0
                Else
                    If sngWCASH_NYUUKIN_2 < sng2_ZANDAKA2 Then
                        sngWCASH_NYUUKIN_1 = 0
                        sngWCASH_NYUUKIN_ZANDAKA_1 = fnAbs(sngWCASH_NYUUKIN_2, sng2_ZANDAKA2)
                    Else
                        sngWCASH_NYUUKIN_1 = 0
                        sngWCASH_NYUUKIN_ZANDAKA_1 = 0
                    End If
                End If
                ' After these additions, the right opening and balance totals equal the left ones
                ' as they stand at this row, e.g. 700 + 300 = 1000 and 800 + 400 = 1200.
                sng2_SEISAN2 = sng2_SEISAN2 + sngWCASH_NYUUKIN_2
                sng2_SEISAN_ZANDAKA2 = sng2_SEISAN_ZANDAKA2 + sngWCASH_NYUUKIN_1
                sng2_NYUUKIN2 = sng2_NYUUKIN2 + sngWCASH_NYUUKIN_ZANDAKA_1
                sngGOUKEI2 = sngGOUKEI2 + sng2_ZANDAKA2

            Else

                ' Ordinary pairs: each side's figures are added to its own running totals
                ' unchanged.
                sng1_SEISAN1 = sng1_SEISAN1 + sngWCASH_NYUUKIN
                sng1_SEISAN_ZANDAKA1 = sng1_SEISAN_ZANDAKA1 + sngWCASH_SEISAN_1
                sng1_NYUUKIN1 = sng1_NYUUKIN1 + sngWCASH_SEISAN_ZANDAKA_1
                sngGOUKEI1 = sngGOUKEI1 + sng1_ZANDAKA1

                sng2_SEISAN2 = sng2_SEISAN2 + sngWCASH_NYUUKIN_2
                sng2_SEISAN_ZANDAKA2 = sng2_SEISAN_ZANDAKA2 + sngWCASH_NYUUKIN_1
                sng2_NYUUKIN2 = sng2_NYUUKIN2 + sngWCASH_NYUUKIN_ZANDAKA_1
                sngGOUKEI2 = sngGOUKEI2 + sng2_ZANDAKA2
            End If

            ' All values are concatenated into the SQL text. DENPYO_TUKI and DENPYO_HI are cut
            ' from strLastDay, and DENPYO_DATE is the unquoted eight-digit strLastDay itself.
            sql = ""
            sql = sql & "Insert Into REP_04("
            sql = sql & "SYLAL_NO,"                 'シーケンシャルNo
            sql = sql & "KAIINN_NO,"                '会員NO
            sql = sql & "KAIINN_SNO,"               '会員支所NO
            sql = sql & "DENPYO_NEN,"               '伝票年
            sql = sql & "DENPYO_TUKI,"              '伝票月
            sql = sql & "DENPYO_HI,"                '伝票日
            sql = sql & "DENPYO_DATE,"              '伝票日付
            sql = sql & "SYOGO,"                    '称号
            sql = sql & "NAME_01,"                  '名称1
            sql = sql & "ZENZAN_01,"                '前残1
            sql = sql & "KARI_01,"                  '借方1
            sql = sql & "KASI_01,"                  '貸方1
            sql = sql & "ZAN_01,"                   '残高1
            sql = sql & "NAME_02,"                  '名称2
            sql = sql & "ZENZAN_02,"                '前残2
            sql = sql & "KARI_02,"                  '借方2
            sql = sql & "KASI_02,"                  '貸方2
            sql = sql & "ZAN_02,"                   '残高2
            sql = sql & "DENPYO_NENGO"              '伝票年号
            sql = sql & ") VALUES ("
            sql = sql & intJ & ","
            sql = sql & objKaiinn.KaiinnNo & ","
            sql = sql & objKaiinn.KaiinnSno & ","
            sql = sql & NCK(Trim(Mid(strHyoujiMonth, 3, 2)), "NULL") & ","
            sql = sql & Mid(strLastDay, 5, 2) & ","
            sql = sql & Strings.Right(strLastDay, 2) & ","
            sql = sql & strLastDay & ","
            sql = sql & VC2(objKaiinn.Syougou) & ","
            sql = sql & VC2(NCK(drDB1("KAMOKU_TAINAME").ToString, "")) & ","
            sql = sql & CStr(ZCK(sngWCASH_NYUUKIN, "NULL")) & ","
            sql = sql & CStr(ZCK(sngWCASH_SEISAN_1, "NULL")) & ","
            sql = sql & CStr(ZCK(sngWCASH_SEISAN_ZANDAKA_1, "NULL")) & ","
            sql = sql & CStr(ZCK(sng1_ZANDAKA1, "NULL")) & ","
            sql = sql & VC2(NCK(drDB2("KAMOKU_TAINAME").ToString, "")) & ","
            sql = sql & CStr(ZCK(sngWCASH_NYUUKIN_2, "NULL")) & ","
            sql = sql & CStr(ZCK(sngWCASH_NYUUKIN_1, "NULL")) & ","
            sql = sql & CStr(ZCK(sngWCASH_NYUUKIN_ZANDAKA_1, "NULL")) & ","
            sql = sql & CStr(ZCK(sng2_ZANDAKA2, "NULL")) & ","
            sql = sql & VC2(Strings.Left(strHyoujiMonth, 2))
            sql = sql & ")"

            'データ追加
            Try
                ' The command must carry the caller's transaction, because ADO.NET rejects a
                ' command on a connection that has a pending local transaction unless the command
                ' is given that transaction.
                cmdUpdate = New OleDbCommand(sql, cnUpdate)
                cmdUpdate.Transaction = tran
                cmdUpdate.ExecuteNonQuery()
            Catch ex As Exception
                ' Only the two reader connections are closed here; cnUpdate and the transaction
                ' stay with the caller, which rolls back when it sees -1.
                MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                fnReportDataInsert = -1
                If cn.State = ConnectionState.Open Then cn.Close()
                If cn2.State = ConnectionState.Open Then cn2.Close()
                Exit Function
            End Try
            intJ = intJ + 1
        Loop

        ' The totals row takes the next intJ after the last pair and carries the label '合    計' in
        ' both name columns.
        sql = ""
        sql = sql & "Insert Into REP_04("
        sql = sql & "SYLAL_NO,"                 'シーケンシャルNo
        sql = sql & "KAIINN_NO,"                '会員NO
        sql = sql & "KAIINN_SNO,"               '会員支所NO
        sql = sql & "DENPYO_NEN,"               '伝票年
        sql = sql & "DENPYO_TUKI,"              '伝票月
        sql = sql & "DENPYO_HI,"                '伝票日
        sql = sql & "DENPYO_DATE,"              '伝票日付
        sql = sql & "SYOGO,"                    '称号
        sql = sql & "NAME_01,"                  '名称1
        sql = sql & "ZENZAN_01,"                '前残1
        sql = sql & "KARI_01,"                  '借方1
        sql = sql & "KASI_01,"                  '貸方1
        sql = sql & "ZAN_01,"                   '残高1
        sql = sql & "NAME_02,"                  '名称2
        sql = sql & "ZENZAN_02,"                '前残2
        sql = sql & "KARI_02,"                  '借方2
        sql = sql & "KASI_02,"                  '貸方2
        sql = sql & "ZAN_02,"                   '残高2
        sql = sql & "DENPYO_NENGO"              '伝票年号
        sql = sql & ") VALUES ("
        sql = sql & intJ & ","
        sql = sql & objKaiinn.KaiinnNo & ","
        sql = sql & objKaiinn.KaiinnSno & ","
        sql = sql & NCK(Trim(Mid(strHyoujiMonth, 3, 2)), "NULL") & ","
        sql = sql & Mid(strLastDay, 5, 2) & ","
        sql = sql & Strings.Right(strLastDay, 2) & ","
        sql = sql & strLastDay & ","
        sql = sql & VC2(objKaiinn.Syougou) & ","                         '称号
        sql = sql & "'合    計',"                                         '名称1
        sql = sql & CStr(ZCK(sng1_SEISAN1, "NULL")) & ","
        sql = sql & CStr(ZCK(sng1_SEISAN_ZANDAKA1, "NULL")) & ","
        sql = sql & CStr(ZCK(sng1_NYUUKIN1, "NULL")) & ","
        sql = sql & CStr(ZCK(sngGOUKEI1, "NULL")) & ","
        sql = sql & "'合    計',"                                         '名称2
        sql = sql & CStr(ZCK(sng2_SEISAN2, "NULL")) & ","
        sql = sql & CStr(ZCK(sng2_SEISAN_ZANDAKA2, "NULL")) & ","
        sql = sql & CStr(ZCK(sng2_NYUUKIN2, "NULL")) & ","
        sql = sql & CStr(ZCK(sngGOUKEI2, "NULL")) & ","
        sql = sql & VC2(Strings.Left(strHyoujiMonth, 2))
        sql = sql & ")"

        'データ追加
        Try
            cmdUpdate = New OleDbCommand(sql, cnUpdate)
            cmdUpdate.Transaction = tran
            cmdUpdate.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fnReportDataInsert = -1
            If cn.State = ConnectionState.Open Then cn.Close()
            If cn2.State = ConnectionState.Open Then cn2.Close()
            Exit Function
        End Try

        If cn.State = ConnectionState.Open Then cn.Close()
        If cn2.State = ConnectionState.Open Then cn2.Close()


        fnReportDataInsert = 0

    End Function

    ''' <summary>
    ''' Rebuilds REP_04 and outputs the report; Idx 0 prints directly and any other value previews.
    ''' Returns 0 on success and 1 when the month range is not usable, leaving the message to the
    ''' caller. Returns -1 after a failure, in which case the inserts are rolled back.
    ''' </summary>
    Function fnReportControl(ByVal Idx As Integer) As Integer
        Dim rep As New Rep_04
        Dim intI As Integer
        Dim cn As New OleDbConnection
        Dim intTuki As Integer
        Dim strSTuki As String
        Dim strETuki As String


        'レポートデータ取得SQL作成
        intI = fnReportDataDelete()
        ' The delete runs first, outside the transaction opened below, so a failure there stops
        ' everything before any insert.
        If intI <> 0 Then Return -1

        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        cn.Open()
        ' One transaction covers every month's inserts, so either all months are written or, on
        ' the first failure, all are rolled back.
        Dim tran As OleDbTransaction = cn.BeginTransaction()                'Tran取得

        If optTuki.Checked = True Then

            ' Start and end months are each converted with fnApp_ConvNen using day "01", and the
            ' two results are compared as strings to choose how the months are walked.
            strSTuki = commonApp.fnApp_ConvNen(objKaiinn.Kisyunbi, objKaiinn.Nen, Format(CInt(txtTuki.Text), "00") & "01")
            strETuki = commonApp.fnApp_ConvNen(objKaiinn.Kisyunbi, objKaiinn.Nen, Format(CInt(txtTuki2.Text), "00") & "01")

            ' A later end result means the range wraps past December, e.g. start 10 and end 3 run
            ' months 10, 11, 12, then 1, 2, 3.
            If strETuki > strSTuki Then
                For intTuki = CInt(txtTuki.Text) To 12
                    intI = fnReportDataInsert(cn, tran, intTuki)
                    If intI <> 0 Then
                        tran.Rollback()
                        If cn.State = ConnectionState.Open Then cn.Close()
                        Return -1
                    End If
                Next
                For intTuki = 1 To CInt(txtTuki2.Text)
                    intI = fnReportDataInsert(cn, tran, intTuki)
                    If intI <> 0 Then
                        tran.Rollback()
                        If cn.State = ConnectionState.Open Then cn.Close()
                        Return -1
                    End If
                Next
            Else
                ' Equal results mean the months run straight from start to end. A start month
                ' after the end month, or an end result before the start, returns 1 after closing
                ' the connection without committing anything.
                If strETuki = strSTuki Then
                    If CInt(txtTuki.Text) > CInt(txtTuki2.Text) Then
                        If cn.State = ConnectionState.Open Then cn.Close()
                        Return 1
                    Else
                        For intTuki = CInt(txtTuki.Text) To CInt(txtTuki2.Text)
                            intI = fnReportDataInsert(cn, tran, intTuki)
                            If intI <> 0 Then
                                tran.Rollback()
                                If cn.State = ConnectionState.Open Then cn.Close()
                                Return -1
                            End If
                        Next
                    End If
                Else
                    If cn.State = ConnectionState.Open Then cn.Close()
                    Return 1
                End If
            End If


        Else

            ' Annual mode makes a single call; the month passed here is replaced inside
            ' fnReportDataInsert by the fiscal start month.
            intI = fnReportDataInsert(cn, tran, 1)
            If intI <> 0 Then
                tran.Rollback()
                If cn.State = ConnectionState.Open Then cn.Close()
                Return -1
            End If

        End If

        ' Rows are committed, and the report run, only after every call has succeeded.
        tran.Commit()
        cn.Close()

        If Idx = 0 Then
            ' Idx 0: the report is run and sent straight to the printer through the ActiveReports
            ' print extension, with no preview.
            rep.Run(False)

            ' プレビューせず、印刷
            GrapeCity.ActiveReports.PrintExtension.Print(rep.Document, False, False, False)

        Else
            ' Otherwise the finished document is shown modally in frmPreview's viewer, and rep is
            ' disposed only after that dialog closes.
            rep.Run()

            frmPreview.ARViewer1.Document = rep.Document

            frmPreview.Refresh()
            frmPreview.ShowDialog()

        End If

        rep.Dispose()
        rep = Nothing

        fnReportControl = 0

    End Function

    Private Sub frmJ700_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub frmJ700_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Enter moves focus to the next control in tab order instead of reaching the focused
        ' control. This covers child controls because Load sets KeyPreview, so the form sees their
        ' keys first.
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If

    End Sub

    Private Sub frmJ700_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim intI As Integer

        Me.Text = "青色会計ソフトVer6.0<貸借対照表>"

        '-----------------------------------------------------
        Me.KeyPreview = True

        ' Another running process with this executable's name means a second copy is open, so the
        ' message is shown and the application ends.
        If System.Diagnostics.Process.GetProcessesByName( _
                    System.Diagnostics.Process.GetCurrentProcess().ProcessName).Length > 1 Then
            MessageBox.Show("アプリケーションは既に起動されています。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        '会員情報を取得する
        objKaiinn = New clsKaiinn
        objKamoku = New clsKamoku

        Cursor = Cursors.WaitCursor
        ' fnApp_GetKaiinnInfo fills the shared objKaiinn. It returns 1 when no member exists,
        ' which shows a message first; any other non-zero result ends the application silently.
        intI = commonApp.fnApp_GetKaiinnInfo("", "")
        Cursor = Cursors.Default
        If intI = 1 Then
            Beep()
            Dim strMsg As String
            strMsg = "会員情報がありません。"
            MessageBox.Show(strMsg, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        ElseIf intI <> 0 Then
            End
        End If

        ' The branch number defaults to 1, and fnReportDataInsert reloads the member data for
        ' whatever this box holds when a report is made.
        txtSNo.Text = "1"

        Me.ActiveControl = txtTuki

    End Sub

    Private Sub txtTuki_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTuki.KeyPress
        commonApp.fnAppChkTextBox(txtTuki, e, 2, 0)
    End Sub

    Private Sub txtTuki_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTuki.MouseDown
        txtTuki.SelectAll()
    End Sub

    Private Sub txtTuki_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTuki.TextChanged

    End Sub

    Private Sub txtSNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSNo.KeyPress
        commonApp.fnAppChkTextBox(txtSNo, e, 1, 0)
    End Sub

    Private Sub txtSNo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSNo.MouseDown
        txtSNo.SelectAll()
    End Sub

    Private Sub txtSNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSNo.TextChanged

    End Sub


    Private Sub txtTuki_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTuki.Validating
        If txtTuki.Text <> "" Then
            ' Normalizes the start month to two digits when focus leaves, e.g. "3" becomes "03".
            txtTuki.Text = Format(CInt(txtTuki.Text), "00")
        End If
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click

        Dim intI As Integer

        ' Month fields are checked only in monthly mode: both must be filled and each must be 1 to
        ' 12. Their order is checked later in fnReportControl, which returns 1 for a bad range.
        If optTuki.Checked = True Then
            If txtTuki.Text = "" Then
                MessageBox.Show("開始月が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtTuki.SelectAll()
                txtTuki.Focus()
                Exit Sub
            ElseIf txtTuki2.Text = "" Then
                MessageBox.Show("終了月が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtTuki2.SelectAll()
                txtTuki2.Focus()
                Exit Sub
            ElseIf CInt(txtTuki.Text) < 1 Or CInt(txtTuki.Text) > 12 Then
                MessageBox.Show("開始月の入力が不正です。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtTuki.SelectAll()
                txtTuki.Focus()
                Exit Sub
            End If
            If CInt(txtTuki2.Text) < 1 Or CInt(txtTuki2.Text) > 12 Then
                MessageBox.Show("終了月の入力が不正です。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtTuki2.SelectAll()
                txtTuki2.Focus()
                Exit Sub
            End If
        End If

        If Trim(txtSNo.Text) = "" Then
            MessageBox.Show("枝番が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtSNo.SelectAll()
            txtSNo.Focus()
        Else
            Cursor = Cursors.WaitCursor
            ' Idx 1 previews. A -1 result is not reported here, and only the range result 1 gets a
            ' message.
            intI = fnReportControl(1)
            If intI = 1 Then
                MessageBox.Show("開始月、終了月の入力が不正です。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtTuki.SelectAll()
                txtTuki.Focus()
                Cursor = Cursors.Default
            Else
                Cursor = Cursors.Default
            End If
        End If

    End Sub

    Private Sub optTuki_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTuki.CheckedChanged, optNen.CheckedChanged

    End Sub

    ''' <summary>
    ''' Handles clicks on both options. Monthly mode enables the month fields. Annual mode disables
    ''' and clears them, because the annual report does not read them.
    ''' </summary>
    Private Sub optNen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optNen.Click, optTuki.Click
        Dim sSimeDate As String
        Dim sSimeTuki As String

        sSimeDate = commonApp.fnApp_KaikeiLastDate(objKaiinn.Nen)
        sSimeTuki = Mid(sSimeDate, 5, 2)

        If optTuki.Checked = True Then
            lblTuki.Enabled = True
            txtTuki.Enabled = True
            txtTuki2.Enabled = True
            txtTuki.Focus()
        Else
            lblTuki.Enabled = False
            txtTuki.Enabled = False
            txtTuki2.Enabled = False
            txtTuki.Text = ""
            txtTuki2.Text = ""
            txtSNo.Focus()
        End If
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        Dim intI As Integer

        ' Same checks as the preview button in one chain, with the month checks applied only while
        ' monthly mode is selected. fnReportControl(0) then prints without preview.
        If optTuki.Checked = True AndAlso txtTuki.Text = "" Then
            MessageBox.Show("開始月が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTuki.SelectAll()
            txtTuki.Focus()
        ElseIf optTuki.Checked = True AndAlso txtTuki2.Text = "" Then
            MessageBox.Show("終了月が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTuki2.SelectAll()
            txtTuki2.Focus()
        ElseIf optTuki.Checked = True AndAlso (CInt(txtTuki.Text) < 1 Or CInt(txtTuki.Text) > 12) Then
            MessageBox.Show("開始月の入力が不正です。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTuki.SelectAll()
            txtTuki.Focus()
        ElseIf optTuki.Checked = True AndAlso (CInt(txtTuki2.Text) < 1 Or CInt(txtTuki2.Text) > 12) Then
            MessageBox.Show("終了月の入力が不正です。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtTuki2.SelectAll()
            txtTuki2.Focus()
        ElseIf Trim(txtSNo.Text) = "" Then
            MessageBox.Show("枝番が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtSNo.SelectAll()
            txtSNo.Focus()
        Else
            Cursor = Cursors.WaitCursor
            intI = fnReportControl(0)
            If intI = 1 Then
                MessageBox.Show("開始月、終了月の入力が不正です。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtTuki.SelectAll()
                txtTuki.Focus()
                Cursor = Cursors.Default
            Else
                Cursor = Cursors.Default
            End If
        End If

    End Sub

    Private Sub txtTuki2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTuki2.KeyPress
        commonApp.fnAppChkTextBox(txtTuki2, e, 2, 0)
    End Sub

    Private Sub txtTuki2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTuki2.MouseDown
        txtTuki2.SelectAll()
    End Sub

    Private Sub txtTuki2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTuki2.Validating
        If txtTuki2.Text <> "" Then
            ' Pads the end month to two digits the same way as txtTuki, e.g. "12" stays "12" and
            ' "7" becomes "07".
            txtTuki2.Text = Format(CInt(txtTuki2.Text), "00")
        End If
    End Sub
End Class
