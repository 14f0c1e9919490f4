' Builds a monthly income and expense summary for the chosen year and branch number, writes it as
' rows of the REP_05 table and then prints or previews the Rep_05 report. A button click calls
' fnReportControl, which clears REP_05, resets serialNo and runs fnReportDataInsert twice inside
' one transaction, once for each six-month half. fnReportDataInsert reads the account master, gets
' each account's figures from fnkei and passes every row to fnInsertData. The shared objKaiinn and
' objKamoku objects are created in the Load handler, before any report is built.
Imports System.Data.OleDb
Public Class frmJ800
    ''' <summary>
    ''' Running REP_05 row number. It is reset to 1 only in fnReportControl, so rows from the second
    ''' half-year continue the first half's numbering.
    ''' </summary>
    Dim serialNo As Integer
    Public swnengou As String '年号

    ''' <summary>
    ''' Inserts one REP_05 row inside the caller's transaction. kei is read at indexes 1 to 8 (six
    ''' months, six-month total, yearly total), and index 0 is ignored. In this file wrflg is 2 for
    ''' account rows, 3 for totals and some account rows, and 5 for the difference, 8800 and profit
    ''' rows. On failure it shows the error and returns -1, and each caller then returns -1, so
    ''' fnReportControl rolls back.
    ''' </summary>
    Function fnInsertData(ByVal cn As OleDbConnection, ByVal tran As OleDbTransaction, ByVal serialNo As Integer, ByVal kei() As Decimal, ByVal kamokucd As String, ByVal kamokuname As String, ByVal wrflg As Integer) As Integer
        Dim sSQL As String = ""

        sSQL = "" : sSQL += "Insert Into REP_05("
        sSQL += "SYLAL_NO,"            'No
        sSQL += "MKAMOKU_CD,"          'コード
        sSQL += "KAMOKU,"              '科目
        sSQL += "KINGAKU1,"            '1月目
        sSQL += "KINGAKU2,"            '2月目
        sSQL += "KINGAKU3,"            '3月目
        sSQL += "KINGAKU4,"            '4月目
        sSQL += "KINGAKU5,"            '5月目
        sSQL += "KINGAKU6,"            '6月目
        sSQL += "KINGAKUMT,"           '計
        sSQL += "KINGAKURT,"           '計（年間）
        sSQL += "LAYOUT_FLG"           'レイアウトフラグ
        sSQL += ") VALUES ("
        sSQL += serialNo & ","           'No
        ' kamokucd is placed in the SQL without quotes; callers pass an MKAMOKU_CD value or "0".
        sSQL += kamokucd & ","           'コード
        sSQL += VC2(kamokuname) & ","    '科目
        sSQL += ZCK(kei(1), "NULL") & "," '1月目
        sSQL += ZCK(kei(2), "NULL") & "," '2月目
        sSQL += ZCK(kei(3), "NULL") & "," '3月目
        sSQL += ZCK(kei(4), "NULL") & "," '4月目
        sSQL += ZCK(kei(5), "NULL") & "," '5月目
        sSQL += ZCK(kei(6), "NULL") & "," '6月目
        sSQL += ZCK(kei(7), "NULL") & "," '計
        sSQL += ZCK(kei(8), "NULL") & "," '計（年間）
        sSQL &= wrflg                    'レイアウトフラグ
        sSQL += ")"

        Try
            Dim cm As New OleDbCommand(sSQL, cn)
            ' OleDb will not run a command on a connection with a pending local transaction unless
            ' the command is enlisted in that transaction.
            cm.Transaction = tran
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try

        Return 0
    End Function

    '　出力される金額（当年の年を含むy年の1月～mm月までの残高（マイナス残高）を求める
    Public Function fnkei(ByVal TaisyouNen As String, ByVal taisyouIndex As Integer, ByVal workKaisiBi As String, ByVal workSyuuryouBi As String, _
                          ByVal swKey As String, ByRef lwZangaku() As Decimal, ByVal OyaFlg As Integer) As Integer
        ' Fills lwZangaku(1..8) for key swKey: six consecutive monthly balances starting at
        ' workKaisiBi's year and month, their sum in index 7 and a yearly figure in index 8.
        ' workKaisiBi must be compact yyyyMMdd, because the year and month are cut from characters
        ' 1-4 and 5-6. Every successful path overwrites all eight entries, so callers can reuse
        ' one array. A failed lookup returns -1 with the array partly filled.
        Dim Index As Integer
        Dim zenkeiKin As Decimal
        Dim zenkeiKin2 As Decimal
        Dim retCode As Integer
        Dim calcNen As Integer
        Dim taisyouTuki As Integer

        lwZangaku(7) = 0
        calcNen = Microsoft.VisualBasic.Left(workKaisiBi, 4)
        taisyouTuki = Mid(workKaisiBi, 5, 2)

        For Index = 1 To 6
            ' Both amounts are cleared each month before the lookup fills them, so a month never
            ' carries the previous month's figures.
            zenkeiKin = 0
            zenkeiKin2 = 0
            '前計（基点年月から～年月）
            retCode = fnApp_ZenKei2(swKey, calcNen, taisyouTuki, workKaisiBi, workSyuuryouBi, zenkeiKin, zenkeiKin2, 1, OyaFlg)
            If retCode <> 0 Then
                Return -1
            End If

            '残額区分が貸方の場合、プラスと貸方マイナスを逆にする
            If objKamoku.ZanKubun = 0 Then
                ' ZanKubun on the shared objKamoku sets the sign. With 0 the result is zenkeiKin
                ' minus zenkeiKin2, and with any other value it is the reverse. For example, 500
                ' and 200 give 300 or -300.
                lwZangaku(Index) = 0 + zenkeiKin - zenkeiKin2
            Else
                lwZangaku(Index) = 0 - zenkeiKin + zenkeiKin2
            End If

            '合計金額
            lwZangaku(7) = lwZangaku(7) + lwZangaku(Index)

            '次月
            If taisyouTuki = 12 Then
                ' Month rollover: a start in October gives Oct, Nov and Dec of calcNen, then Jan,
                ' Feb and Mar of calcNen+1.
                taisyouTuki = 1
                calcNen = calcNen + 1
            Else
                taisyouTuki = taisyouTuki + 1
            End If
        Next Index

        '合計１年間の金額
        If taisyouIndex = 0 Then
            '当年の場合は合計（6ヶ月分）
            lwZangaku(8) = lwZangaku(7)
        Else
            '次年の場合（帳簿上の年分）
            retCode = fnApp_ZenKeiNenkan(swKey, TaisyouNen, zenkeiKin, zenkeiKin2, OyaFlg)
            ' For taisyouIndex 0 the yearly column repeats the six-month total. Otherwise it comes
            ' from a whole-year lookup for TaisyouNen, signed by ZanKubun in the same way.
            If retCode <> 0 Then
                Return -1
            End If

            '残額区分が貸方の場合、プラスと貸方マイナスを逆にする
            If objKamoku.ZanKubun = 0 Then
                lwZangaku(8) = 0 + zenkeiKin - zenkeiKin2
            Else
                lwZangaku(8) = 0 - zenkeiKin + zenkeiKin2
            End If
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Writes all REP_05 rows for one half-year: TaisyouIndex 0 is the six months from the fiscal
    ''' start day, and 1 is the following six months. Rows go through the caller's cn/tran, while
    ''' the account master is read on a second connection, cn1. Accounts are added into group
    ''' arrays, and subtotal and account rows are written as the records arrive. Four summary rows
    ''' close the half. Every failure closes cn1 and returns -1.
    ''' </summary>
    Public Function fnReportDataInsert(ByVal cn As OleDbConnection, ByVal tran As OleDbTransaction, ByVal TaisyouIndex As Integer) As Integer
        'レポートテーブル作成用変数
        Dim cn1 As New OleDbConnection
        Dim cm As OleDbCommand
        Dim dr As OleDbDataReader
        Dim sSQL As String
        Dim retCode As Integer
        Dim swKamokuCd As String
        Dim swHojyoCd As String
        ' lwZangaku1 holds the current account and is refilled by fnkei. Arrays 2, 3 and 4 are
        ' running group totals. Arrays 5, 6 and 7 hold the difference, the 8800 figures and the
        ' estimated profit. Only indexes 1 to 8 are used.
        Dim lwZangaku1(8) As Decimal
        Dim lwZangaku2(8) As Decimal
        Dim lwZangaku3(8) As Decimal
        Dim lwZangaku4(8) As Decimal
        Dim lwZangaku5(8) As Decimal
        Dim lwZangaku6(8) As Decimal
        Dim lwZangaku7(8) As Decimal
        Dim Index As Integer

        '対象年分
        Dim taisyouNen As String
        Dim workKaisiBi As String
        Dim workSyuuryouBi As String
        Dim k_date As DateTime
        Dim workdate1 As String
        Dim workdate2 As String
        Dim workdate3 As String
        Dim nengou() As String = {"明治", "大正", "昭和", "平成"}
        Dim wadatebase As DateTime
        Dim gJpCalendar As New System.Globalization.JapaneseCalendar
        Dim tbHojyo As DataTable = Nothing

        cn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        cn1.Open()

        For Index = 1 To 8
            lwZangaku1(Index) = Nothing
            lwZangaku2(Index) = Nothing
            lwZangaku3(Index) = Nothing
            lwZangaku4(Index) = Nothing
            lwZangaku5(Index) = Nothing
            lwZangaku6(Index) = Nothing
            lwZangaku7(Index) = Nothing
        Next Index

        '会員情報を取得する
        retCode = fnApp_GetKaiinnInfo(objKaiinn.KaiinnNo, txtSNo.Text)
        ' Called with the member number and txtSNo's branch number before the objKaiinn fields
        ' below are read; a non-zero result aborts this half.
        If retCode <> 0 Then
            If cn1.State = ConnectionState.Open Then
                cn1.Close()
            End If
            Return -1
        End If

        '対象年
        If cmbTaisyouNen.SelectedIndex = 0 Then
            '当年
            taisyouNen = CStr(objKaiinn.Nen)
        Else
            '次年
            taisyouNen = CStr(objKaiinn.Nen + 1)
        End If

        '当年の開始日
        workdate1 = Format(CInt(taisyouNen), "0000") & "/" & Microsoft.VisualBasic.Left(Format(objKaiinn.Kisyunbi, "0000"), 2) & "/" & Microsoft.VisualBasic.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)

        ' The year comes from the combo box, not from TaisyouIndex. workdate1 joins that year with
        ' the four-digit Kisyunbi, so 2020 and 401 give "2020/04/01". For TaisyouIndex 0 the range
        ' runs from "20200401" to six months later minus one day, "20200930". Otherwise it starts
        ' at "20201001" and ends at fnApp_KaikeiLastDate's date.
        If TaisyouIndex = 0 Then
            workKaisiBi = workdate1
            '当年
            workSyuuryouBi = Format(CInt(taisyouNen), "0000") & Format(objKaiinn.Kisyunbi, "0000")
            k_date = DateAdd(DateInterval.Month, 6, CDate(workKaisiBi))
            k_date = DateAdd(DateInterval.Day, -1, k_date)
            workdate3 = Format(Year(k_date), "0000") & Format(Month(k_date), "00") & Format(DateAndTime.Day(k_date), "00")
            workdate2 = Microsoft.VisualBasic.Left(workdate3, 4) & "/" & Mid(workdate3, 5, 2) & "/" & Microsoft.VisualBasic.Right(workdate3, 2)
        Else
            '次年
            k_date = DateAdd(DateInterval.Month, 6, CDate(workdate1))
            workSyuuryouBi = Format(Year(k_date), "0000") & Format(Month(k_date), "00") & Format(DateAndTime.Day(k_date), "00")
            workKaisiBi = Format(Year(k_date), "0000") & "/" & Format(Month(k_date), "00") & "/" & Format(DateAndTime.Day(k_date), "00")
            workdate3 = fnApp_KaikeiLastDate(CInt(taisyouNen))
            workdate2 = Microsoft.VisualBasic.Left(workdate3, 4) & "/" & Mid(workdate3, 5, 2) & "/" & Microsoft.VisualBasic.Right(workdate3, 2)
        End If

        '対象年分の変換（日付型から和暦変換）
        wadatebase = New DateTime(CInt(taisyouNen), Month(CDate(workdate1)), DateAndTime.Day(CDate(workdate1)))

        swnengou = "999999"

        '科目マスタ(大項目）
        sSQL = "" : sSQL += "Select "
        sSQL += "MKAMOKU_CD,"
        sSQL += "KAMOKU_CD,"
        sSQL += "KAMOKU_NAME,"
        sSQL += "KAMOKU_HOJYO,"
        sSQL += "KAMOKU_YOBI4"
        sSQL += " From MST_KAMOKU"
        ' Member and branch numbers are concatenated unquoted. The KAMOKU_SYUGNO order decides
        ' when groups fill and where subtotal rows fall.
        sSQL += " Where KAIINN_NO = " & objKaiinn.KaiinnNo
        sSQL += " And KAIINN_SNO = " & objKaiinn.KaiinnSno
        sSQL += " And KAMOKU_YOBI5 = 0"
        sSQL += " And KAMOKU_SYUGNO > 0"
        sSQL += " Order By KAMOKU_SYUGNO"

        Try
            cm = New OleDbCommand(sSQL, cn1)
            dr = cm.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cn1.State = ConnectionState.Open Then
                cn1.Close()
            End If
            Return -1
        End Try

        '出金額
        While dr.Read()
            '科目ごとに計算されてきた値をそれぞれに集計する
            swKamokuCd = Format(CInt(NCK(dr.Item("MKAMOKU_CD").ToString(), "0")), "0000")
            ' MKAMOKU_CD is padded to four digits as the key, so 52 becomes "0052". The compact
            ' workSyuuryouBi is fnkei's start and workdate3 its end. OyaFlg is 1 here and 0 for
            ' sub-accounts.
            retCode = fnkei(taisyouNen, TaisyouIndex, workSyuuryouBi, workdate3, swKamokuCd, lwZangaku1, 1)
            If retCode <> 0 Then
                If cn1.State = ConnectionState.Open Then
                    cn1.Close()
                End If
                Return -1
            End If

            '以降の金額集計は本科目レベルで行う
            If (objKaiinn.Div = "0" And NCK(dr.Item("KAMOKU_CD").ToString(), "0") = "55") Or
                (objKaiinn.Div = "1" And (NCK(dr.Item("KAMOKU_CD").ToString(), "0") >= "55" And NCK(dr.Item("KAMOKU_CD").ToString(), "0") <= "57")) Then
                ' Only the first matching rule applies. Under Div "0", code 55 goes to group 2 and
                ' code 57 to group 3. Under Div "1", codes 55 to 57 (compared as text) go to group
                ' 2. Otherwise an account with KAMOKU_YOBI4 "2" goes to group 4. Accounts matching
                ' none of these still get rows but are not totalled.
                For Index = 1 To 8
                    lwZangaku2(Index) = lwZangaku2(Index) + lwZangaku1(Index)
                Next Index
            ElseIf (objKaiinn.Div = "0" And NCK(dr.Item("KAMOKU_CD").ToString(), "0") = "57") Then
                For Index = 1 To 8
                    lwZangaku3(Index) = lwZangaku3(Index) + lwZangaku1(Index)
                Next Index
            ElseIf NCK(dr.Item("KAMOKU_YOBI4").ToString(), "0") = "2" Then
                For Index = 1 To 8
                    lwZangaku4(Index) = lwZangaku4(Index) + lwZangaku1(Index)
                Next Index
            End If

            ' A group-2 subtotal is written at code 57 under Div "0" with sub-accounts shown, or
            ' at code 59 under Div "1". A group-3 subtotal is written at code 59 under Div "0"
            ' with sub-accounts shown. In each case the subtotal row comes before that record's
            ' own row.
            If (objKaiinn.Div = "0" And chkHojyo.Checked = True And NCK(dr.Item("KAMOKU_CD").ToString(), "0") = "57") Or
                (objKaiinn.Div = "1" And NCK(dr.Item("KAMOKU_CD").ToString(), "0") = "59") Then

                retCode = fnInsertData(cn, tran, serialNo, lwZangaku2, "0", "合    計", 3)
                If retCode <> 0 Then
                    If cn1.State = ConnectionState.Open Then
                        cn1.Close()
                    End If
                    Return -1
                End If
                serialNo = serialNo + 1
            ElseIf objKaiinn.Div = 0 And chkHojyo.Checked = True And NCK(dr.Item("KAMOKU_CD").ToString(), "0") = "59" Then
                retCode = fnInsertData(cn, tran, serialNo, lwZangaku3, "0", "合    計", 3)
                If retCode <> 0 Then
                    If cn1.State = ConnectionState.Open Then
                        cn1.Close()
                    End If
                    Return -1
                End If
                serialNo = serialNo + 1
            End If

            ' Code "88" accounts get no row here, though their amounts may already have joined a
            ' group; a separate "8800" row follows the loop.
            If dr.Item("KAMOKU_CD").ToString() <> "88" Then
                ' Without sub-accounts each account gets one row. Under Div "0", codes 55 and 57
                ' use flag 3, and the Div "0" subtotal rows above are not written in this mode.
                If chkHojyo.Checked = False Then
                    '補助科目を出さない場合
                    If objKaiinn.Div = "0" And (dr.Item("KAMOKU_CD").ToString() = "55" Or dr.Item("KAMOKU_CD").ToString() = "57") Then
                        retCode = fnInsertData(cn, tran, serialNo, lwZangaku1, NCK(dr.Item("MKAMOKU_CD").ToString(), ""), NCK(dr.Item("KAMOKU_NAME").ToString(), ""), 3)
                    Else
                        retCode = fnInsertData(cn, tran, serialNo, lwZangaku1, NCK(dr.Item("MKAMOKU_CD").ToString(), ""), NCK(dr.Item("KAMOKU_NAME").ToString(), ""), 2)
                    End If
                    If retCode <> 0 Then
                        If cn1.State = ConnectionState.Open Then
                            cn1.Close()
                        End If
                        Return -1
                    End If
                    serialNo = serialNo + 1
                Else
                    If dr.Item("KAMOKU_HOJYO").ToString() = "1" Then
                        '補助科目あり
                        retCode = fnApp_Hojyoselect(swKamokuCd, tbHojyo)
                        ' An account with KAMOKU_HOJYO "1" is replaced by one row per sub-account
                        ' from tbHojyo. The parent's own row is skipped, but its amounts were
                        ' already added to the groups.
                        If retCode <> 0 Then
                            If cn1.State = ConnectionState.Open Then
                                cn1.Close()
                            End If
                            Return -1
                        End If

                        For I = 0 To tbHojyo.Rows.Count - 1
                            swHojyoCd = Format(CInt(NCK(tbHojyo.Rows(I).Item("MKAMOKU_CD").ToString(), "0")), "0000")
                            retCode = fnkei(TaisyouNen, TaisyouIndex, workSyuuryouBi, workdate3, swHojyoCd, lwZangaku1, 0)
                            If retCode <> 0 Then
                                If cn1.State = ConnectionState.Open Then
                                    cn1.Close()
                                End If
                                Return -1
                            End If

                            retCode = fnInsertData(cn, tran, serialNo, lwZangaku1, NCK(tbHojyo.Rows(I).Item("MKAMOKU_CD").ToString(), ""), NCK(tbHojyo.Rows(I).Item("KAMOKU_NAME").ToString(), ""), 2)
                            If retCode <> 0 Then
                                If cn1.State = ConnectionState.Open Then
                                    cn1.Close()
                                End If
                                Return -1
                            End If
                            serialNo = serialNo + 1
                        Next I
                    Else

                        retCode = fnInsertData(cn, tran, serialNo, lwZangaku1, NCK(dr.Item("MKAMOKU_CD").ToString(), ""), NCK(dr.Item("KAMOKU_NAME").ToString(), ""), 2)
                        If retCode <> 0 Then
                            If cn1.State = ConnectionState.Open Then
                                cn1.Close()
                            End If
                            Return -1
                        End If
                        serialNo = serialNo + 1
                    End If
                End If
            End If
            ' This second increment per master record leaves gaps, but the numbers stay unique and
            ' increasing.
            serialNo = serialNo + 1
        End While

        '合計（計）
        retCode = fnInsertData(cn, tran, serialNo, lwZangaku4, "0", "合    計", 3)
        If retCode <> 0 Then
            If cn1.State = ConnectionState.Open Then
                cn1.Close()
            End If
            Return -1
        End If
        serialNo = serialNo + 1

        '差引金額
        For Index = 1 To 8
            ' The difference is group 2 minus group 3 minus group 4, for example 1,000,000 -
            ' 200,000 - 300,000 = 500,000. Index 8 combines the yearly figures the same way.
            lwZangaku5(Index) = (lwZangaku2(Index) - lwZangaku3(Index)) - lwZangaku4(Index)
        Next Index

        retCode = fnInsertData(cn, tran, serialNo, lwZangaku5, "0", "  差引金額", 5)
        If retCode <> 0 Then
            If cn1.State = ConnectionState.Open Then
                cn1.Close()
            End If
            Return -1
        End If
        serialNo = serialNo + 1

        '専従者給与
        retCode = fnkei(taisyouNen, TaisyouIndex, workSyuuryouBi, workdate3, "8800", lwZangaku6, 1)
        ' The "8800" figures are fetched directly with fnkei, written as their own row and then
        ' subtracted below.
        If retCode <> 0 Then
            If cn1.State = ConnectionState.Open Then
                cn1.Close()
            End If
            Return -1
        End If

        retCode = fnInsertData(cn, tran, serialNo, lwZangaku6, "0", "専従者給与", 5)
        If retCode <> 0 Then
            If cn1.State = ConnectionState.Open Then
                cn1.Close()
            End If
            Return -1
        End If
        serialNo = serialNo + 1

        '概算利益
        For Index = 1 To 8
            ' Estimated profit is the difference minus the 8800 figures, for example 500,000 -
            ' 100,000 = 400,000.
            lwZangaku7(Index) = lwZangaku5(Index) - lwZangaku6(Index)
        Next Index

        retCode = fnInsertData(cn, tran, serialNo, lwZangaku7, "0", "  概算利益", 5)
        If retCode <> 0 Then
            If cn1.State = ConnectionState.Open Then
                cn1.Close()
            End If
            Return -1
        End If
        serialNo = serialNo + 1

        If cn1.State = ConnectionState.Open Then
            cn1.Close()
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Deletes every REP_05 row on its own connection, outside the insert transaction. A later
    ''' rollback therefore leaves the table empty rather than restoring earlier rows.
    ''' </summary>
    Public Function fnReportDataDelete() As Integer
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim sSQL As String

        sSQL = "" : sSQL += "Delete From REP_05"

        Try
            '接続文字列の生成
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
            '接続
            cn.Open()
            cm = New OleDbCommand(sSQL, cn)
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
            Return -1
        End Try
        '切断
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If

        Return 0
    End Function

    '帳票出力
    Public Function fnReportControl(ByVal Idx As Integer) As Integer
        ' Rebuilds the report data and then outputs it. Idx 0 prints directly, and any other value
        ' shows the report modally in frmPreview.
        Dim rpt As New Rep_05
        Dim retCode As Integer
        Dim cn As New OleDbConnection
        Dim tran As OleDbTransaction
        Dim i As Integer

        '帳票用のテーブルのデータを削除
        retCode = fnReportDataDelete()
        If retCode <> 0 Then
            Exit Function
        End If

        'シリアルNo
        serialNo = 1

        'レポートテーブル作成用の接続設定
        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"
        cn.Open()
        ' One transaction spans both half-year passes, so a failure in either rolls back every row
        ' written and nothing is output.
        tran = cn.BeginTransaction

        For i = 0 To 1 Step 1
            retCode = fnReportDataInsert(cn, tran, i)
            If retCode <> 0 Then
                tran.Rollback()
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
                Exit Function
            End If
        Next i
        tran.Commit()
        '切断
        If cn.State = ConnectionState.Open Then
            cn.Close()
        End If

        If Idx = 0 Then
            rpt.Run(False)
            GrapeCity.ActiveReports.PrintExtension.Print(rpt.Document, False, False, False)
        Else
            rpt.Run()
            frmPreview.ARViewer1.Document = rpt.Document
            frmPreview.Refresh()
            '印刷プレビュー画面
            frmPreview.ShowDialog()
        End If
        rpt.Dispose()
        rpt = Nothing
    End Function
    Private Sub frmJ800_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    End Sub
    ''' <summary>
    ''' Enter (character 13) moves focus to the next tab stop and wraps at the end. Setting Handled
    ''' stops the key from reaching the control. KeyPreview, set in Load, lets the form see keys
    ''' typed into child controls.
    ''' </summary>
    Private Sub frmJ800_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        'Enter押下時の処理
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Ends the application if another process has the same name or the member lookup fails. It
    ''' then sets the year choices, turns on sub-account output and puts branch number 1 in txtSNo.
    ''' </summary>
    Private Sub frmJ800_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim retCode As Integer
        Dim Msg As String

        'タイトルを設定する
        Me.Text = "青色会計ソフトVer6.0<月別収支集計表>"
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
        ' fnReportDataInsert and fnkei read these objects, so they must exist before any report is
        ' built.
        objKamoku = New clsKamoku

        '会員情報を取得する
        Me.Cursor = Cursors.WaitCursor
        retCode = fnApp_GetKaiinnInfo("", "")
        Me.Cursor = Cursors.Default
        ' A result of 1 means no member data and shows a message; any other non-zero result ends
        ' the application without one.
        If retCode = 1 Then
            Beep()
            Msg = "会員情報がありません。"
            MessageBox.Show(Msg, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            'アプリケーションを終了する
            End
        ElseIf retCode <> 0 Then
            End
        End If

        '対象年の設定
        cmbTaisyouNen.Items.Add("1:当年")
        cmbTaisyouNen.Items.Add("2:次年")
        ' fnReportDataInsert reads index 0 as objKaiinn.Nen and any other index as the next year.
        cmbTaisyouNen.SelectedIndex = 0

        '補助科目の表示
        chkHojyo.Checked = True

        '枝番初期表示
        txtSNo.Text = "1"

        'オートピント移動
        Me.ActiveControl = txtSNo
    End Sub

    Private Sub txtSNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSNo.KeyPress
        fnAppChkTextBox(txtSNo, e, 1, 0)
    End Sub

    ''' <summary>
    ''' A blank branch number is rejected before any report data is rebuilt; otherwise the report is
    ''' built and previewed.
    ''' </summary>
    Private Sub cmdPrev_Click(sender As Object, e As EventArgs) Handles cmdPrev.Click
        If Trim(Me.txtSNo.Text) = "" Then
            MessageBox.Show("枝番が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtSNo.SelectAll()
            txtSNo.Focus()
        Else
            Me.Cursor = Cursors.WaitCursor
            fnReportControl(1)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        If Trim(Me.txtSNo.Text) = "" Then
            MessageBox.Show("枝番が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtSNo.SelectAll()
            txtSNo.Focus()
        Else
            Me.Cursor = Cursors.WaitCursor
            fnReportControl(0)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub
    '枝番テキストマウスダウン時に反転させる
    Private Sub txtSNo_MouseDown(sender As Object, e As MouseEventArgs) Handles txtSNo.MouseDown
        txtSNo.SelectAll()
    End Sub

    Private Sub txtSNo_TextChanged(sender As Object, e As EventArgs) Handles txtSNo.TextChanged

    End Sub
End Class
