' Builds the rental income report for one member branch. Form events collect the branch number,
' the target year and the layout option, and the print and preview buttons call fnReportControl.
' That method empties the work table and opens a connection and transaction. fnReportDataInsert
' then fills REP_09 (ledger by counterpart or by month) or REP_092 (breakdown plus a totals row),
' and Rep_09 or Rep_092 is run. Journal rows are read through the two select functions on a second
' connection, and every row is written by fnIns09, fnIns092 or fnInsTotal inside the caller's
' transaction. The form fields spubYear and swnengou, the shared objKaiinn object and the running
' row number wlr connect these steps.
Imports System.Data.OleDb
Imports GrapeCity.ActiveReports

Public Class frmJK00

    ''' <summary>
    ''' Sets the period of every report query; it is set on load and changed by cmbTaisyouNen, which
    ''' adds one for the next year.
    ''' </summary>
    Public spubYear As Integer '会計年
    ''' <summary>
    ''' Set to "999999" by fnReportDataInsert and passed to fnIns09, whose parameter of the same
    ''' name shadows this field inside that method.
    ''' </summary>
    Public swnengou As String '年号
    '----------------------------------------------------------------------------
    '処理概要：合計データ登録
    '戻値　　：0:正常終了 / 0以外:異常発生時のエラーNo
    '----------------------------------------------------------------------------
    Public Function fnInsTotal(cn As OleDbConnection, tran As OleDbTransaction, wlr As Integer, soukei_tintai_kei As Decimal, soukei_reikin_kei As Decimal, soukei_hosyou_kei As Decimal) As Integer

        ' Writes the single totals row of REP_092 after the detail rows. TINTAI_TUKI,
        ' AITESAKI_NAME and JYUSYO are NULL, AITESAKI_CD is 0, and KFLG is 1, where fnIns092
        ' writes 0 for detail rows.
        Dim SQLstring As String
        SQLstring = ""
        SQLstring = SQLstring + "Insert Into REP_092("
        SQLstring = SQLstring + "SYLAL_NO,"
        SQLstring = SQLstring + "TINTAI_TUKI,"
        SQLstring = SQLstring + "TINTAI_NEN,"
        SQLstring = SQLstring + "REIKIN,"
        SQLstring = SQLstring + "HOSYOUKIN,"
        SQLstring = SQLstring + "AITESAKI_CD,"
        SQLstring = SQLstring + "AITESAKI_NAME,"
        SQLstring = SQLstring + "JYUSYO,"
        SQLstring = SQLstring + "KFLG"
        SQLstring = SQLstring + ") VALUES ("
        ' wlr and the amounts are appended unquoted as numeric literals; e.g. wlr 5 and totals
        ' 120000, 50000 and 123000 give "VALUES (5,NULL,120000,50000,123000,0,NULL,NULL,1)".
        SQLstring = SQLstring & wlr & ","
        SQLstring = SQLstring + "NULL,"
        SQLstring = SQLstring & soukei_tintai_kei & ","
        SQLstring = SQLstring & soukei_reikin_kei & ","
        SQLstring = SQLstring & soukei_hosyou_kei & ","
        SQLstring = SQLstring & 0 & ","
        SQLstring = SQLstring + "NULL,"
        SQLstring = SQLstring + "NULL,"
        SQLstring = SQLstring + "1"

        SQLstring = SQLstring + ")"

        Try
            ' The command needs tran attached because cn already has a pending local transaction,
            ' and OleDb refuses to execute a command without it.
            Dim cm As New OleDbCommand(SQLstring, cn)
            cm.Transaction = tran
            cm.ExecuteNonQuery()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rolls back every row written so far in this run, not just this one; fnReportControl
            ' then finds tran.Connection empty and skips its own rollback.
            tran.Rollback()
            Return -1
        End Try
        Return 0
    End Function

    '----------------------------------------------------------------------------
    '処理概要：データ取得
    '        : 月別貸付先別の対象データを取得
    '戻値　　：0:正常終了 / 0以外:異常発生時のエラーNo
    'Arg　　：パラメタ１　コネクション情報
    '　　　　：パラメタ２　レコードセット情報
    '　　　　：パラメタ３　部門科目コード
    '----------------------------------------------------------------------------
    Public Function fnDataSelectTukibetu(cn As OleDbConnection, ByRef reader As OleDbDataReader, _
                                         MKamokuCD As String, ByVal swf As String, ByVal swt As String) As Integer
        ' Returns through reader every DAT_SIWAKE line of the current member and branch, dated swf
        ' to swt, whose debit or credit sub-account equals MKamokuCD. Each line is joined to the
        ' debit account name (B), credit account name (C), counterpart name (D) and matched
        ' account (E). The reader is left open for the caller to walk with Read.
        Dim SQLstring As String
        Dim cm As OleDbCommand
        SQLstring = ""
        SQLstring = SQLstring + "Select "
        SQLstring = SQLstring + "A.KAIINN_NO,"
        SQLstring = SQLstring + "A.KAIINN_SNO,"
        SQLstring = SQLstring + "A.DENPYO_NEN,"
        SQLstring = SQLstring + "A.DENPYO_TUKI,"
        SQLstring = SQLstring + "A.DENPYO_HI,"
        SQLstring = SQLstring + "A.DENPYO_DATE,"
        SQLstring = SQLstring + "A.DENPYO_SYL,"
        SQLstring = SQLstring + "A.KARI_MKAMOKU_CD,"
        SQLstring = SQLstring + "A.KARI_KAMOKU_CD,"
        SQLstring = SQLstring + "A.KARI_HOJYO_CD,"
        SQLstring = SQLstring + "B.KAMOKU_NAME AS KAMOKU_NAMEA,"
        SQLstring = SQLstring + "A.KASI_MKAMOKU_CD,"
        SQLstring = SQLstring + "A.KASI_KAMOKU_CD,"
        SQLstring = SQLstring + "A.KASI_HOJYO_CD,"
        SQLstring = SQLstring + "C.KAMOKU_NAME AS KAMOKU_NAMEB,"

        SQLstring = SQLstring + "E.KAMOKU_CD,"
        SQLstring = SQLstring + "E.HOJYO_CD,"
        SQLstring = SQLstring + "E.MKAMOKU_CD,"
        SQLstring = SQLstring + "E.KAMOKU_NAME AS KAMOKU_NAMEC,"

        SQLstring = SQLstring + "A.DENPYO_KINGAKU,"
        SQLstring = SQLstring + "A.DENPYO_TEKIYOU,"
        SQLstring = SQLstring + "A.AITESAKI_CD,"
        SQLstring = SQLstring + "D.AITESAKI_NAME"


        SQLstring = SQLstring + " From DAT_SIWAKE A,MST_KAMOKU B,MST_KAMOKU C,MST_AITESAKI D,MST_KAMOKU E"
        ' Every table is restricted to the member number and branch held in objKaiinn, which
        ' fnReportDataInsert reloads for the typed branch before calling here.
        SQLstring = SQLstring + " Where B.KAIINN_NO = " & objKaiinn.KaiinnNo
        SQLstring = SQLstring + " And B.KAIINN_SNO = " & objKaiinn.KaiinnSno
        SQLstring = SQLstring + " AND C.KAIINN_NO = " & objKaiinn.KaiinnNo
        SQLstring = SQLstring + " And C.KAIINN_SNO = " & objKaiinn.KaiinnSno
        SQLstring = SQLstring + " AND D.KAIINN_NO = " & objKaiinn.KaiinnNo
        SQLstring = SQLstring + " And D.KAIINN_SNO = " & objKaiinn.KaiinnSno
        ' The counterpart must be registered under this same sub-account; a line whose AITESAKI_CD
        ' has no such MST_AITESAKI row drops out of the inner join.
        SQLstring = SQLstring + " And D.KAMOKU_CD=" & MKamokuCD
        SQLstring = SQLstring + " AND E.KAIINN_NO = " & objKaiinn.KaiinnNo
        SQLstring = SQLstring + " And E.KAIINN_SNO = " & objKaiinn.KaiinnSno
        SQLstring = SQLstring + " And E.MKAMOKU_CD =" & MKamokuCD
        ' Matching either side brings back lines where the sub-account is debited as well as
        ' credited; fnReportDataInsert decides the sign from which side matched.
        SQLstring = SQLstring + " And (A.KARI_MKAMOKU_CD = E.MKAMOKU_CD OR A.KASI_MKAMOKU_CD = E.MKAMOKU_CD)"
        SQLstring = SQLstring + " And A.KAIINN_NO =" & objKaiinn.KaiinnNo
        SQLstring = SQLstring + " And A.KAIINN_SNO = " & objKaiinn.KaiinnSno
        ' swf and swt are appended without quotes, so DENPYO_DATE is compared as a number, e.g.
        ' 20230401 up to the value from fnApp_KaikeiLastDate.
        SQLstring = SQLstring + " And A.DENPYO_DATE >= " & swf
        SQLstring = SQLstring + " And A.DENPYO_DATE <= " & swt
        ' Both account joins are inner, so a line also needs master rows for its debit and its
        ' credit sub-account.
        SQLstring = SQLstring + " And A.KARI_MKAMOKU_CD = B.MKAMOKU_CD"
        SQLstring = SQLstring + " And A.KASI_MKAMOKU_CD = C.MKAMOKU_CD"
        SQLstring = SQLstring + " And A.AITESAKI_CD = D.AITESAKI_CD"
        ' Slip-number order is also the order in which the caller numbers the rows in REP_09.
        SQLstring = SQLstring + " Order By A.DENPYO_SYL"

        Try
            cm = New OleDbCommand(SQLstring, cn)
            ' The open reader holds cn until closed; the caller closes and reopens kycn before its
            ' next query.
            reader = cm.ExecuteReader
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' On failure the caller's connection is closed here, so it has to be reopened before
            ' any later query.
            If cn.State = ConnectionState.Open Then cn.Close()
            Return -1
        End Try
        Return 0
    End Function

    '処理概要：データ登録
    '戻値　　：0:正常終了 / 0以外:異常発生時のエラーNo
    '----------------------------------------------------------------------------
    Public Function fnIns092(cn As OleDbConnection, tran As OleDbTransaction, wlr As Integer, AitesakiCD As Integer, _
                             AitesakiName As String, AitesakiBikou As String, tintai_kei As Decimal, reikin_kei As Decimal, hosyou_kei As Decimal) As Integer
        ' Writes one detail row of REP_092 for a counterpart, holding the three period amounts and
        ' its code, name and note. KFLG 0 marks it as a detail row; fnInsTotal writes 1.
        Dim cm As New OleDbCommand
        Dim SQLstring As String

        SQLstring = ""
        SQLstring = SQLstring + "Insert Into REP_092("
        SQLstring = SQLstring + "SYLAL_NO,"
        SQLstring = SQLstring + "TINTAI_TUKI,"
        SQLstring = SQLstring + "TINTAI_NEN,"
        SQLstring = SQLstring + "REIKIN,"
        SQLstring = SQLstring + "HOSYOUKIN,"
        SQLstring = SQLstring + "AITESAKI_CD,"
        SQLstring = SQLstring + "AITESAKI_NAME,"
        SQLstring = SQLstring + "JYUSYO,"
        SQLstring = SQLstring + "KFLG"
        SQLstring = SQLstring + ") VALUES ("
        SQLstring = SQLstring & wlr & ","
        SQLstring = SQLstring + "NULL,"
        SQLstring = SQLstring & tintai_kei & ","
        SQLstring = SQLstring & reikin_kei & ","
        SQLstring = SQLstring & hosyou_kei & ","
        SQLstring = SQLstring + NCK(AitesakiCD, "0") & ","
        SQLstring = SQLstring + VC2(NCK(AitesakiName, "")) & ","
        ' The note (the BIKOU column of the counterpart table) is stored in the JYUSYO column.
        SQLstring = SQLstring + VC2(NCK(AitesakiBikou, "")) & ","
        SQLstring = SQLstring + "0"

        SQLstring = SQLstring + ")"
        Try
            cm = New OleDbCommand(SQLstring, cn)
            cm.Transaction = tran
            cm.ExecuteNonQuery()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' As in fnInsTotal, a failure rolls back the whole run's transaction, not just this
            ' row.
            tran.Rollback()
            Return -1
        End Try
        Return 0
    End Function

    '処理概要：データ登録
    '戻値　　：0:正常終了 / 0以外:異常発生時のエラーNo
    '----------------------------------------------------------------------------
    Public Function fnIns09(cn As OleDbConnection, tran As OleDbTransaction, wlr As Integer, _
                             readerSiwake As OleDbDataReader, kin As Decimal, AiteKamokuName As String, _
                             swnengou As String, flg As Integer) As Integer
        ' Writes one journal line of REP_09. Member keys, date parts and account codes come from
        ' the current readerSiwake row; kin goes to NYUUKIN, AiteKamokuName to AITE_NAME and flg
        ' to KFLG. readerSiwake must already be on a row, that is, after a Read that returned
        ' True.
        Dim cm As OleDbCommand
        Dim SQLstring As String
        ' Stays 0 unless the account is 55, so TEKIYOU_TUKI is 0 for lines of accounts 56 and 35.
        Dim tuki As Integer



        SQLstring = ""
        SQLstring = SQLstring + "Insert Into REP_09("
        SQLstring = SQLstring + "SYLAL_NO,"
        SQLstring = SQLstring + "KAIINN_NO,"
        SQLstring = SQLstring + "KAIINN_SNO,"
        SQLstring = SQLstring + "DENPYO_NEN,"
        SQLstring = SQLstring + "DENPYO_TUKI,"
        SQLstring = SQLstring + "DENPYO_HI,"
        SQLstring = SQLstring + "DENPYO_DATE,"
        SQLstring = SQLstring + "NENGOU,"
        SQLstring = SQLstring + "SYOUGOU,"
        SQLstring = SQLstring + "KAMOKU_CD,"
        SQLstring = SQLstring + "HOJYO_CD,"
        SQLstring = SQLstring + "KAMOKU_HOJYO_CD,"
        SQLstring = SQLstring + "KAMOKU,"
        SQLstring = SQLstring + "TEKIYOU_NAME,"
        SQLstring = SQLstring + "AITE_NAME,"
        SQLstring = SQLstring + "NYUUKIN,"
        SQLstring = SQLstring + "AITESAKI_CD,"
        SQLstring = SQLstring + "AITESAKI_NAME,"
        SQLstring = SQLstring + "KFLG,"
        SQLstring = SQLstring + "TEKIYOU_TUKI"

        SQLstring = SQLstring + ") VALUES ("
        ' The caller's row counter becomes SYLAL_NO; the caller increments it only after this
        ' insert succeeds.
        SQLstring = SQLstring & wlr & ","
        SQLstring = SQLstring + NCK(readerSiwake.Item("KAIINN_NO").ToString, "0") & ","
        SQLstring = SQLstring + NCK(readerSiwake.Item("KAIINN_SNO").ToString, "0") & ","
        ' DENPYO_NEN and NENGOU come from the swnengou argument, not the reader. With "999999",
        ' Mid(…,3,2) gives "99" for DENPYO_NEN and Left(…,2) gives "99" for NENGOU.
        SQLstring = SQLstring + NCK(Trim(Mid(swnengou, 3, 2)), "NULL") & ","
        SQLstring = SQLstring + NCK(readerSiwake.Item("DENPYO_TUKI").ToString, "0") & ","
        SQLstring = SQLstring + NCK(readerSiwake.Item("DENPYO_HI").ToString, "0") & ","
        SQLstring = SQLstring + NCK(readerSiwake.Item("DENPYO_DATE").ToString, "0") & ","
        SQLstring = SQLstring + VC2(Microsoft.VisualBasic.Left(swnengou, 2)) & ","
        ' The trade name is taken from objKaiinn, i.e. the member loaded for the selected branch.
        SQLstring = SQLstring + VC2(objKaiinn.Syougou) & ","
        ' KAMOKU_CD, HOJYO_CD and MKAMOKU_CD are the columns of the matched account E from the
        ' select, not the debit or credit columns.
        SQLstring = SQLstring + NCK(readerSiwake.Item("KAMOKU_CD").ToString, "0") & ","
        SQLstring = SQLstring + NCK(readerSiwake.Item("HOJYO_CD").ToString, "0") & ","
        SQLstring = SQLstring + NCK(readerSiwake.Item("MKAMOKU_CD").ToString, "0") & ","
        SQLstring = SQLstring + VC2(NCK(readerSiwake.Item("KAMOKU_NAMEC").ToString, "")) & ","

        ' Only lines matched on account 55 get a description and month; for the others
        ' TEKIYOU_NAME is NULL.
        If readerSiwake.Item("KAMOKU_CD").ToString = "55" Then
            Dim li_pos As Integer
            Dim ls_work As String

            ' Keeps the text before "月分". E.g. "4月分家賃" gives li_pos 2, ls_work "4", TEKIYOU_NAME
            ' "4月分" and tuki 4. "家賃4月分" gives ls_work "家賃4", which is not numeric, so tuki is 99.
            li_pos = InStr(NCK(readerSiwake.Item("DENPYO_TEKIYOU").ToString, ""), "月分")
            If li_pos <> 0 Then
                ' Text after "月分" is dropped from the stored description. If "月分" begins the text,
                ' ls_work is empty, IsNumeric fails and tuki becomes 99.
                ls_work = Microsoft.VisualBasic.Left(NCK(readerSiwake.Item("DENPYO_TEKIYOU").ToString, ""), li_pos - 1)
                SQLstring = SQLstring + VC2(ls_work & "月分") & ","

                If IsNumeric(ls_work) Then
                    tuki = CInt(ls_work)
                Else
                    tuki = 99
                End If

            Else
                ' Without "月分", the whole description is kept and the month is set to 99.
                SQLstring = SQLstring + VC2(NCK(readerSiwake.Item("DENPYO_TEKIYOU").ToString, "")) & ","
                tuki = 99
            End If
        Else
            SQLstring = SQLstring + "Null,"
        End If

        SQLstring = SQLstring + VC2(AiteKamokuName) & ","
        ' kin already carries the sign chosen in fnReportDataInsert and is written as a numeric
        ' literal.
        SQLstring = SQLstring & kin & ","
        SQLstring = SQLstring + NCK(readerSiwake.Item("AITESAKI_CD").ToString, "0") & ","
        SQLstring = SQLstring + VC2(NCK(readerSiwake.Item("AITESAKI_NAME").ToString, "")) & ","
        SQLstring = SQLstring & flg & ","

        ' tuki ends the value list, so it has no trailing comma; its value is 0, the parsed month,
        ' or 99 as set above.
        SQLstring = SQLstring & tuki

        SQLstring = SQLstring + ")"

        Try
            cm = New OleDbCommand(SQLstring, cn)
            cm.Transaction = tran
            cm.ExecuteNonQuery()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            tran.Rollback()
            Return -1
        End Try
        Return 0
    End Function


    '処理概要：データ取得
    '戻値　　：0:正常終了 / 0以外:異常発生時のエラーNo
    'Arg　　：パラメタ１　コネクション情報
    '----------------------------------------------------------------------------
    Public Function fnDataSelectFudosanKamoku(cn As OleDbConnection, ByRef reader As OleDbDataReader, MKamokuCD As String, AitesakiCD As String, ByVal swf As String, ByVal swt As String) As Integer
        ' Uses the same joins as fnDataSelectTukibetu but narrows both journal and counterpart to
        ' AitesakiCD. E matches any sub-account of accounts 55, 56 or 35 instead of MKamokuCD
        ' alone. MKamokuCD still picks which counterpart master rows in D qualify.
        Dim SQLstring As String
        Dim cm As OleDbCommand
        Dim w_Hojyo As String

        w_Hojyo = Microsoft.VisualBasic.Right(MKamokuCD, 2)

        SQLstring = ""
        SQLstring = SQLstring + "Select "
        SQLstring = SQLstring + "A.KAIINN_NO,"
        SQLstring = SQLstring + "A.KAIINN_SNO,"
        SQLstring = SQLstring + "A.DENPYO_NEN,"
        SQLstring = SQLstring + "A.DENPYO_TUKI,"
        SQLstring = SQLstring + "A.DENPYO_HI,"
        SQLstring = SQLstring + "A.DENPYO_DATE,"
        SQLstring = SQLstring + "A.DENPYO_SYL,"
        SQLstring = SQLstring + "A.KARI_MKAMOKU_CD,"
        SQLstring = SQLstring + "A.KARI_KAMOKU_CD,"
        SQLstring = SQLstring + "A.KARI_HOJYO_CD,"
        SQLstring = SQLstring + "B.KAMOKU_NAME AS KAMOKU_NAMEA,"
        SQLstring = SQLstring + "A.KASI_MKAMOKU_CD,"
        SQLstring = SQLstring + "A.KASI_KAMOKU_CD,"
        SQLstring = SQLstring + "A.KASI_HOJYO_CD,"
        SQLstring = SQLstring + "C.KAMOKU_NAME AS KAMOKU_NAMEB,"

        SQLstring = SQLstring + "E.KAMOKU_CD,"
        SQLstring = SQLstring + "E.HOJYO_CD,"
        SQLstring = SQLstring + "E.MKAMOKU_CD,"
        SQLstring = SQLstring + "E.KAMOKU_NAME AS KAMOKU_NAMEC,"

        SQLstring = SQLstring + "A.DENPYO_KINGAKU,"
        SQLstring = SQLstring + "A.DENPYO_TEKIYOU,"
        SQLstring = SQLstring + "A.AITESAKI_CD,"
        SQLstring = SQLstring + "D.AITESAKI_NAME"


        SQLstring = SQLstring + " From DAT_SIWAKE A,MST_KAMOKU B,MST_KAMOKU C,MST_AITESAKI D,MST_KAMOKU E"
        SQLstring = SQLstring + " Where B.KAIINN_NO = " & objKaiinn.KaiinnNo
        SQLstring = SQLstring + " And B.KAIINN_SNO = " & objKaiinn.KaiinnSno
        SQLstring = SQLstring + " AND C.KAIINN_NO = " & objKaiinn.KaiinnNo
        SQLstring = SQLstring + " And C.KAIINN_SNO = " & objKaiinn.KaiinnSno
        SQLstring = SQLstring + " AND D.KAIINN_NO = " & objKaiinn.KaiinnNo
        SQLstring = SQLstring + " And D.KAIINN_SNO = " & objKaiinn.KaiinnSno
        SQLstring = SQLstring + " And D.KAMOKU_CD=" & MKamokuCD
        SQLstring = SQLstring + " And D.AITESAKI_CD=" & AitesakiCD
        SQLstring = SQLstring + " AND E.KAIINN_NO = " & objKaiinn.KaiinnNo
        SQLstring = SQLstring + " And E.KAIINN_SNO = " & objKaiinn.KaiinnSno
        ' E is not tied to MKamokuCD here: a line counts if either side is any sub-account of 55,
        ' 56 or 35, the same codes fnReportDataInsert tests to set the sign.
        SQLstring = SQLstring + " And (E.KAMOKU_CD = 55 or E.KAMOKU_CD = 56 or E.KAMOKU_CD = 35)"
        SQLstring = SQLstring + " And (A.KARI_MKAMOKU_CD = E.MKAMOKU_CD OR A.KASI_MKAMOKU_CD = E.MKAMOKU_CD)"
        SQLstring = SQLstring + " And A.KAIINN_NO =" & objKaiinn.KaiinnNo
        SQLstring = SQLstring + " And A.KAIINN_SNO = " & objKaiinn.KaiinnSno
        SQLstring = SQLstring + " And A.DENPYO_DATE >= " & swf
        SQLstring = SQLstring + " And A.DENPYO_DATE <= " & swt
        ' With AITESAKI_CD fixed on both A and D, the ordering below effectively runs by date and
        ' then slip number.
        SQLstring = SQLstring + " And A.AITESAKI_CD=" & AitesakiCD
        SQLstring = SQLstring + " And A.KARI_MKAMOKU_CD = B.MKAMOKU_CD"
        SQLstring = SQLstring + " And A.KASI_MKAMOKU_CD = C.MKAMOKU_CD"
        SQLstring = SQLstring + " And A.AITESAKI_CD = D.AITESAKI_CD"
        SQLstring = SQLstring + " Order By A.AITESAKI_CD,A.DENPYO_DATE,A.DENPYO_SYL"

        Try
            cm = New OleDbCommand(SQLstring, cn)
            reader = cm.ExecuteReader
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cn.State = ConnectionState.Open Then cn.Close()
            Return -1
        End Try
        Return 0
    End Function

    '処理概要：レポート用データの作成
    '戻値　　：0:正常終了 / 0以外:異常発生時のエラーNo
    '----------------------------------------------------------------------------
    Public Function fnReportDataInsert(cn As OleDbConnection, tran As OleDbTransaction) As Integer
        ' Fills the work table for the selected option. Returns 0 when rows were written, 1 when
        ' none were and -1 on any failure. Reads run on kycn, a second connection to the same
        ' file, so they do not share cn with the pending transaction; every insert goes through cn
        ' and tran from fnReportControl.
        Dim li_Ret As Integer
        ' Running row number shared by every branch below. It starts at 0, becomes each row's
        ' SYLAL_NO, and at the end equals the count of written rows.
        Dim wlr As Integer
        Dim swkisyu As String

        Dim dbTuki As Integer
        Dim dbHi As Integer

        Dim swkimatu As String


        '作成年号
        Dim swnengouList() As String = {"明治", "大正", "昭和", "平成"}
        Dim dtTaisyouYear As DateTime
        '和暦の定義
        Dim JpCalendar As New System.Globalization.JapaneseCalendar()
        Dim li_Cnt As Integer
        Dim dtTableMst As New DataTable
        Dim dt As DataTable = New DataTable 'テーブル定義インスタンス生成
        Dim swkamoku As String
        Dim AitesakiCD As String
        Dim dr As OleDbDataReader
        Dim tintai_db As Decimal
        Dim reikin_db As Decimal
        Dim hosyou_db As Decimal

        Dim AitesakiName As String
        Dim AitesakiBikou As String

        Dim curFudosan As Decimal

        Dim zenki_Kari As Decimal
        Dim zenki_Kasi As Decimal
        Dim toki_Kari As Decimal
        Dim toki_Kasi As Decimal

        ' Totals over the printed counterparts in the breakdown option; they start at 0 and are
        ' passed to fnInsTotal.
        Dim soukei_tintai_kei As Decimal
        Dim soukei_reikin_kei As Decimal
        Dim soukei_hosyou_kei As Decimal
        Dim AiteKamokuName As String
        Dim kycn As New OleDbConnection

        'データベースへ接続
        kycn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\aoiro6_h.mdb"
        dr = Nothing

        dtTableMst = Nothing

        '会員情報の取得
        li_Ret = fnApp_GetKaiinnInfo(objKaiinn.KaiinnNo, txtSNo.Text)
        ' The lookup reloads the member for the branch typed in txtSNo, so every query below uses
        ' it. A failure returns -1, and fnReportControl then rolls back the still-open
        ' transaction.
        If li_Ret <> 0 Then
            MessageBox.Show("指定した枝番はありません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End If
        '期首年月
        swkisyu = spubYear & Format(objKaiinn.Kisyunbi, "0000")
        '対象年期末年月の構成

        swkimatu = fnApp_KaikeiLastDate(spubYear)

        '対象年月月
        dbTuki = Microsoft.VisualBasic.Left(Format(objKaiinn.Kisyunbi, "0000"), 2)
        ' Kisyunbi is formatted as four digits, month then day; e.g. spubYear 2023 and Kisyunbi
        ' 401 give swkisyu "20230401", dbTuki 4 and dbHi 1. swkisyu and swkimatu bound DENPYO_DATE
        ' in both select functions.
        dbHi = Microsoft.VisualBasic.Right(Format(objKaiinn.Kisyunbi, "0000"), 2)


        dtTaisyouYear = New DateTime(spubYear, dbTuki, dbHi)

        ' Assigns the form field, which is what fnIns09 receives as swnengou.
        swnengou = "999999"

        ' Lists the sub-accounts under code "5500"; each row's MKAMOKU_CD is handled in turn by
        ' the chosen option.
        li_Ret = fnApp_Hojyoselect("5500", dtTableMst)
        If li_Ret <> 0 Then
            Return -1
        End If

        ' On an empty list nothing runs, wlr stays 0 and the method returns 1.
        For li_Cnt = 0 To dtTableMst.Rows.Count - 1

            swkamoku = dtTableMst.Rows(li_Cnt).Item("MKAMOKU_CD").ToString

            If optKasituke.Checked Then

                ' Ledger by counterpart: one select per counterpart of this sub-account, and one
                ' REP_09 row per journal line.
                li_Ret = fnApp_CreateAiteTable(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, swkamoku, dt)
                If li_Ret = -1 Then
                    Return -1
                End If

                Dim cmn As Integer   '相手先ループカウント

                For cmn = 0 To dt.Rows.Count - 1

                    AitesakiCD = dt.Rows(cmn).Item("AITESAKI_CD").ToString

                    ' Closing before Open lets kycn be reused on every pass, because Open on an
                    ' already open OleDbConnection throws.
                    If kycn.State = ConnectionState.Open Then kycn.Close()

                    kycn.Open()
                    li_Ret = fnDataSelectFudosanKamoku(kycn, dr, swkamoku, AitesakiCD, swkisyu, swkimatu)
                    If li_Ret = -1 Then
                        If kycn.State = ConnectionState.Open Then kycn.Close()
                        Return -1
                    End If

                    tintai_db = 0
                    reikin_db = 0
                    hosyou_db = 0
                    curFudosan = 0


                    Do While dr.Read

                        AiteKamokuName = ""

                        ' A credit on account 55, 56 or 35 counts as a positive amount, with the
                        ' debit account's name as counterpart. A debit counts as negative, with
                        ' the credit account's name. If neither side matches, curFudosan keeps its
                        ' last value and AiteKamokuName stays empty.
                        If dr.Item("KASI_KAMOKU_CD").ToString = "55" Or
                            dr.Item("KASI_KAMOKU_CD").ToString = "56" Or
                            dr.Item("KASI_KAMOKU_CD").ToString = "35" Then
                            curFudosan = NCK(dr.Item("DENPYO_KINGAKU").ToString, "0")

                            AiteKamokuName = NCK(dr.Item("KAMOKU_NAMEA").ToString, "")

                        ElseIf dr.Item("KARI_KAMOKU_CD").ToString = "55" Or
                            dr.Item("KARI_KAMOKU_CD").ToString = "56" Or
                            dr.Item("KARI_KAMOKU_CD").ToString = "35" Then
                            curFudosan = 0 - CDec(NCK(dr.Item("DENPYO_KINGAKU").ToString, "0"))

                            AiteKamokuName = NCK(dr.Item("KAMOKU_NAMEB").ToString, "")
                        End If

                        ' Every ledger line is written with flg 1 as KFLG.
                        li_Ret = fnIns09(cn, tran, wlr, dr, curFudosan, AiteKamokuName, swnengou, 1)
                        If li_Ret <> 0 Then
                            If kycn.State = ConnectionState.Open Then kycn.Close()
                            Return -1
                        End If

                        ' Incremented only after a successful insert, so SYLAL_NO runs 0, 1, 2…
                        ' without gaps across all sub-accounts and counterparts.
                        wlr = wlr + 1

                    Loop

                Next

            ElseIf optTukibetu.Checked Then

                ' Month option: one select per sub-account covers all its counterparts in
                ' slip-number order. Sign and counterpart name follow the same rule as the
                ' counterpart branch above.
                If kycn.State = ConnectionState.Open Then kycn.Close()

                kycn.Open()

                li_Ret = fnDataSelectTukibetu(kycn, dr, swkamoku, swkisyu, swkimatu)
                If li_Ret = -1 Then
                    If kycn.State = ConnectionState.Open Then kycn.Close()
                    Return -1
                End If

                Do While dr.Read

                    AiteKamokuName = ""

                    If dr.Item("KASI_KAMOKU_CD").ToString = "55" Or
                        dr.Item("KASI_KAMOKU_CD").ToString = "56" Or
                        dr.Item("KASI_KAMOKU_CD").ToString = "35" Then
                        curFudosan = NCK(dr.Item("DENPYO_KINGAKU").ToString, "0")

                        AiteKamokuName = NCK(dr.Item("KAMOKU_NAMEA").ToString, "")
                    ElseIf dr.Item("KARI_KAMOKU_CD").ToString = "55" Or
                        dr.Item("KARI_KAMOKU_CD").ToString = "56" Or
                        dr.Item("KARI_KAMOKU_CD").ToString = "35" Then
                        curFudosan = 0 - CDec(NCK(dr.Item("DENPYO_KINGAKU").ToString, "0"))

                        AiteKamokuName = NCK(dr.Item("KAMOKU_NAMEB").ToString, "")
                    End If

                    li_Ret = fnIns09(cn, tran, wlr, dr, curFudosan, AiteKamokuName, swnengou, 1)
                    If li_Ret <> 0 Then
                        If kycn.State = ConnectionState.Open Then kycn.Close()
                        Return -1
                    End If

                    wlr = wlr + 1

                Loop

            Else

                '前期、当期、全期とも
                'MST_AITESAKIを検索してループ
                li_Ret = fnApp_CreateAiteTable(objKaiinn.KaiinnNo, objKaiinn.KaiinnSno, swkamoku, dt)
                ' Breakdown option: one REP_092 row per counterpart with amounts for the year
                ' instead of journal lines. The table dt supplies each counterpart's name, BIKOU
                ' and opening balance KAMOKU_KISYUZAN.
                If li_Ret = -1 Then
                    Return -1
                End If
                Dim cmn As Integer   '相手先ループカウント

                '累計期間取得
                For cmn = 0 To dt.Rows.Count - 1

                    AitesakiCD = dt.Rows(cmn).Item("AITESAKI_CD").ToString
                    AitesakiName = dt.Rows(cmn).Item("AITESAKI_NAME").ToString
                    AitesakiBikou = dt.Rows(cmn).Item("BIKOU").ToString

                    ' Each call overwrites the same two output arguments, so each result is taken
                    ' before the next call; e.g. zenki_Kasi 600000 and zenki_Kari 0 on "55" give
                    ' tintai_db 600000.
                    li_Ret = fnAPP_ZenKei3("55", spubYear, 12, AitesakiCD, zenki_Kari, zenki_Kasi, 0, 1)
                    If li_Ret <> 0 Then
                        If kycn.State = ConnectionState.Open Then kycn.Close()
                        Return -1
                    End If
                    tintai_db = zenki_Kasi - zenki_Kari

                    li_Ret = fnAPP_ZenKei3("56", spubYear, 12, AitesakiCD, zenki_Kari, zenki_Kasi, 0, 1)
                    If li_Ret <> 0 Then
                        If kycn.State = ConnectionState.Open Then kycn.Close()
                        Return -1
                    End If
                    reikin_db = zenki_Kasi - zenki_Kari

                    ' The "35" results stay in zenki_Kari and zenki_Kasi and are used for
                    ' hosyou_db below.
                    li_Ret = fnAPP_ZenKei3("35", spubYear, 12, AitesakiCD, zenki_Kari, zenki_Kasi, 0, 1)
                    If li_Ret <> 0 Then
                        If kycn.State = ConnectionState.Open Then kycn.Close()
                        Return -1
                    End If


                    ' Index 1 is the next year, where spubYear already holds the following year,
                    ' so spubYear - 1 adds the movement of the member's current year.
                    If cmbTaisyouNen.SelectedIndex = 1 Then
                        li_Ret = fnAPP_ZenKei3("35", spubYear - 1, 12, AitesakiCD, toki_Kari, toki_Kasi, 0, 1)
                        If li_Ret <> 0 Then
                            If kycn.State = ConnectionState.Open Then kycn.Close()
                            Return -1
                        End If
                        ' Both fnAPP_ZenKei3 calls fill the same two output positions: the sixth
                        ' argument is added and the fifth subtracted. For the next year, the prior
                        ' year's movement is added on top. Example: KAMOKU_KISYUZAN 100000,
                        ' zenki_Kasi 30000 and zenki_Kari 10000 give 120000; toki_Kasi 5000 and
                        ' toki_Kari 2000 then raise it to 123000.
                        hosyou_db = CDec(NCK(dt.Rows(cmn).Item("KAMOKU_KISYUZAN").ToString, "0")) + zenki_Kasi + toki_Kasi - zenki_Kari - toki_Kari
                    Else
                        ' Current year: opening balance plus this year's net credit on 35. Only
                        ' account 35 includes the opening balance; 55 and 56 are net movement
                        ' alone.
                        hosyou_db = CDec(NCK(dt.Rows(cmn).Item("KAMOKU_KISYUZAN").ToString, "0")) + zenki_Kasi - zenki_Kari
                    End If

                    'データベースへ接続
                    If kycn.State = ConnectionState.Open Then kycn.Close()
                    ' This select only serves the existence test below: it shows whether the
                    ' counterpart has any line in the period.
                    kycn.Open()


                    li_Ret = fnDataSelectFudosanKamoku(kycn, dr, swkamoku, AitesakiCD, swkisyu, swkimatu)
                    If li_Ret = -1 Then
                        If kycn.State = ConnectionState.Open Then kycn.Close()
                        Return -1
                    End If

                    'データ発生無しの場合、保証金のみ過年度累計があるか確認
                    If dr.Read = False And hosyou_db = 0 Then
                        'データ無し は印字しない
                    Else

                        ' Reached when the counterpart has at least one line, or has none but a
                        ' nonzero hosyou_db; e.g. no lines and a hosyou_db of 100000 still produce
                        ' a row.
                        li_Ret = fnIns092(cn, tran, wlr, AitesakiCD, AitesakiName, AitesakiBikou, tintai_db, reikin_db, hosyou_db)
                        If li_Ret <> 0 Then
                            If kycn.State = ConnectionState.Open Then kycn.Close()
                            Return -1
                        End If

                        wlr = wlr + 1

                        ' Only counterparts that got a row add to the totals written by
                        ' fnInsTotal.
                        soukei_tintai_kei = soukei_tintai_kei + tintai_db
                        soukei_reikin_kei = soukei_reikin_kei + reikin_db
                        soukei_hosyou_kei = soukei_hosyou_kei + hosyou_db
                    End If
                Next


            End If

        Next

        ' wlr counts rows over every sub-account, so 0 means none produced a row (tenants skipped
        ' by the existence test do not count).
        If wlr = 0 Then
            'データベースを閉じる
            If kycn.State = ConnectionState.Open Then kycn.Close()
            ' Tells fnReportControl to show the no-data message and roll back.
            Return 1
        End If

        ' Only the breakdown layout gets a totals row; its SYLAL_NO is wlr, one past the last
        ' detail row.
        If optUtiwake.Checked Then
            'DATABASEに書き込み
            li_Ret = fnInsTotal(cn, tran, wlr, soukei_tintai_kei, soukei_reikin_kei, soukei_hosyou_kei)
            If li_Ret <> 0 Then
                If kycn.State = ConnectionState.Open Then kycn.Close()
                Return -1
            End If
        End If

        'データベースを閉じる
        If kycn.State = ConnectionState.Open Then kycn.Close()

        Return 0
    End Function

    '処理概要：ワークテーブルのデータ削除
    '戻値　　：0:正常終了 / 0以外:異常発生時のエラーNo
    '----------------------------------------------------------------------------
    Public Function fnReportDataDelete() As Integer
        ' Empties the chosen layout's work table on its own connection, outside the report
        ' transaction, so the delete stays even if the later inserts are rolled back. With no
        ' option checked, SQLstring stays empty, execution fails into the catch, and -1 is
        ' returned.
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand

        Dim SQLstring As String

        SQLstring = ""

        If optKasituke.Checked Or optTukibetu.Checked Then
            SQLstring = "Delete From REP_09"
        ElseIf optUtiwake.Checked Then
            SQLstring = "Delete From REP_092"
        End If

        'データベースを開く
        Try
            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\aoiro6_h.mdb"
            cn.Open()
            '削除実行
            cm = New OleDbCommand(SQLstring, cn)
            cm.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cn.State = ConnectionState.Open Then cn.Close()
            Return -1
        End Try
        'データベースを閉じる
        fnReportDataDelete = 0
        ' The result is set through the function name, so 0 is returned only when the delete ran.
        If cn.State = ConnectionState.Open Then cn.Close()
    End Function


    '処理概要：レポート
    '引数　　：0:印刷 / 1:プレビュー
    '---------------------------------------------------------------------------
    Public Sub fnReportControl(ByVal Idx As Integer, ByVal RepKubun As Integer)

        ' Idx 0 prints directly and any other value previews. RepKubun 0 runs Rep_09 and any other
        ' value Rep_092, matching the table the options fill.
        Dim li_Ret As Integer

        Dim rep As New Rep_09
        Dim rep2 As New Rep_092
        Dim cn As New OleDbConnection
        Dim tran As OleDbTransaction

        'ワークテーブルを削除する
        li_Ret = fnReportDataDelete()
        ' Stops before any transaction is opened; fnReportDataDelete has already shown the error.
        If li_Ret <> 0 Then
            Exit Sub
        End If

        'データベースに接続する
        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Application.StartupPath + "\aoiro6_h.mdb"
        cn.Open()
        ' One transaction covers every work-table insert; the insert helpers roll it back
        ' themselves on failure.
        tran = cn.BeginTransaction

        'レポート用データの作成
        li_Ret = fnReportDataInsert(cn, tran)
        ' After a helper's rollback the transaction's Connection is Nothing, so this check avoids
        ' a second rollback. A -1 from a failed lookup or select leaves the transaction live, and
        ' it is rolled back here.
        If li_Ret = -1 Then
            '書き込みの失敗は書いた関数がロールバック済み
            If tran.Connection IsNot Nothing Then tran.Rollback()
            If cn.State = ConnectionState.Open Then cn.Close()
            Exit Sub
        End If

        'データベースを閉じる
        If li_Ret = 1 Then
            MessageBox.Show("印字対象データはありません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            ' No rows were written, but the transaction is still ended before the connection
            ' closes.
            tran.Rollback()
            If cn.State = ConnectionState.Open Then cn.Close()
            Exit Sub
        End If
        ' Rows are committed and cn is closed before the report runs.
        tran.Commit()
        If cn.State = ConnectionState.Open Then cn.Close()


        If RepKubun = 0 Then

            With rep

                If Idx = 0 Then
                    ' Idx 0: run the report and send its document straight to the printer.
                    .Run(False)

                    '直接印刷
                    GrapeCity.ActiveReports.PrintExtension.Print(rep.Document, False, False, False)

                Else
                    ' Preview: the generated document goes to the shared frmPreview viewer, which
                    ' is shown modally.
                    .Run()    'プレビュー

                    'プレビュー画面に表示
                    frmPreview.ARViewer1.Document = rep.Document
                    frmPreview.Refresh()
                    frmPreview.ShowDialog()
                End If
                ' Disposed once printing returns or the preview dialog is closed.
                rep.Dispose()
                rep = Nothing
            End With

        Else
            With rep2
                ' The same print or preview handling, for the breakdown report.
                If Idx = 0 Then
                    .Run(False)

                    '直接印刷
                    GrapeCity.ActiveReports.PrintExtension.Print(rep2.Document, False, False, False)

                Else
                    .Run()    'プレビュー

                    'プレビュー画面に表示
                    frmPreview.ARViewer1.Document = rep2.Document
                    frmPreview.Refresh()
                    frmPreview.ShowDialog()
                End If
                rep2.Dispose()
                rep2 = Nothing
            End With
        End If
    End Sub


    Private Sub frmJK00_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    End Sub

    Private Sub frmJK00_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' With KeyPreview set on load, Enter anywhere moves focus to the next tab stop, wrapping
        ' at the end. It is marked handled so the control itself does not process it.
        If e.KeyChar = Chr(13) Then
            SelectNextControl(Me.ActiveControl, True, True, True, True)
            e.Handled = True
        End If
    End Sub

    '画面ロード処理
    Private Sub frmJK00_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim li_Ret As Integer
        ' Ends the application when another process with the same name is already running.
        If Diagnostics.Process.GetProcessesByName(Diagnostics.Process.GetCurrentProcess.ProcessName).Length > 1 Then
            MessageBox.Show("アプリケーションは既に起動されています。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If
        Me.Text = "青色会計ソフトVer6.0<家賃収入一覧>"
        Me.KeyPreview = True

        ' Both shared objects must exist before the member lookup below and before cmbTaisyouNen's
        ' handler runs, since that handler reads objKaiinn.Nen.
        objKaiinn = New clsKaiinn
        objKamoku = New clsKamoku

        Me.Cursor = Cursors.WaitCursor

        'Call で帰ってくる答えは会員情報を取得した時
        'と今一ヶ月も取引がないとき
        '会員件数が０より大きいときは会員の決算期が来ているかを
        '０件の時は一ヶ月も取引がない期間に入っている
        'どちらの場合も会員の情報は取得している
        li_Ret = fnApp_GetKaiinnInfo("", "")

        Me.Cursor = Cursors.Default

        ' 1 means no member information, shown as a message before exiting; any other nonzero
        ' result exits without a message.
        If li_Ret = 1 Then
            Beep()
            Dim strMsg As String = "会員情報がありません。"
            MessageBox.Show(strMsg, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        ElseIf li_Ret <> 0 Then
            End
        End If
        lblSyougou.Text = ""

        ' Setting the index raises SelectedIndexChanged if it changes; spubYear is also set
        ' directly below.
        cmbTaisyouNen.SelectedIndex = 0

        spubYear = objKaiinn.Nen


        '初期値：貸付先別管理台帳のオプションボタンにチェック
        optKasituke.Checked = True

        ' Branch 1 is preselected; its member is looked up in txtSNo_Validating and again when the
        ' report is built.
        txtSNo.Text = "1"
        Me.ActiveControl = txtSNo
        txtSNo.SelectAll()
    End Sub

    Private Sub cmbTaisyouNen_Click(sender As Object, e As EventArgs) Handles cmbTaisyouNen.Click

    End Sub

    Private Sub cmbTaisyouNen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTaisyouNen.SelectedIndexChanged
        ' Index 0 is the member's year and any other index the next year. The "0000" string
        ' converts back to Integer, e.g. Nen 2023 gives 2024. spubYear sets the period of every
        ' later report query.
        If cmbTaisyouNen.SelectedIndex = 0 Then
            '当年
            spubYear = objKaiinn.Nen
        Else
            '次年
            spubYear = Format(objKaiinn.Nen + 1, "0000")
        End If
    End Sub

    Private Sub txtSNo_Enter(sender As Object, e As EventArgs) Handles txtSNo.Enter
        ' Selecting all text on entry and on click lets a newly typed branch number replace the
        ' old one.
        txtSNo.SelectAll()
    End Sub
    Private Sub txtSNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSNo.KeyPress
        'テキストチェック
        fnAppChkTextBox(txtSNo, e, 1, 0)
    End Sub

    Private Sub txtSNo_MouseDown(sender As Object, e As MouseEventArgs) Handles txtSNo.MouseDown
        txtSNo.SelectAll()
    End Sub

    Private Sub txtSNo_TextChanged(sender As Object, e As EventArgs) Handles txtSNo.TextChanged

    End Sub

    Private Sub txtSNo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSNo.Validating
        ' Refreshes lblSyougou as soon as the branch box is left; an empty box clears the label.
        If Trim(txtSNo.Text) <> "" Then
            ' Drops leading zeros; e.g. "01" becomes "1". Text that is not a number is left as it
            ' is, and no member is found for it.
            If IsNumeric(txtSNo.Text) Then txtSNo.Text = Format(Val(txtSNo.Text), "0")
            '会員情報をセット
            Dim li_Ret As Integer
            li_Ret = fnApp_GetKaiinnInfo(objKaiinn.KaiinnNo, txtSNo.Text)
            If li_Ret = 0 Then
                lblSyougou.Text = objKaiinn.Syougou
            Else
                lblSyougou.Text = ""
            End If
        Else
            lblSyougou.Text = ""
        End If
    End Sub

    '終了ボタン
    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub
    'プレビューボタン
    Private Sub cmdPrev_Click(sender As Object, e As EventArgs) Handles cmdPrev.Click
        ' A branch number is required; otherwise focus returns to the box and nothing runs.
        If Trim(txtSNo.Text) = "" Then
            MessageBox.Show("枝番が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            txtSNo.SelectAll()
            txtSNo.Focus()
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Idx 1 means preview. RepKubun 0 serves both REP_09 layouts and 1 the breakdown.
        If optKasituke.Checked Or optTukibetu.Checked Then
            fnReportControl(1, 0) '0:貸付先別、月別
        ElseIf optUtiwake.Checked Then
            fnReportControl(1, 1)

        End If

        Me.Cursor = Cursors.Default


    End Sub
    '印刷ボタン
    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        If Trim(txtSNo.Text) = "" Then
            MessageBox.Show("枝番が指定されていません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtSNo.SelectAll()
            txtSNo.Focus()
            Return
        End If
        Me.Cursor = Cursors.WaitCursor

        ' Same mapping as the preview button, with Idx 0 for direct printing.
        If optKasituke.Checked Or optTukibetu.Checked Then
            fnReportControl(0, 0) '0:貸付先別、月別
        ElseIf optUtiwake.Checked Then
            fnReportControl(0, 1) '1:内訳
        End If

        Me.Cursor = Cursors.Default
    End Sub

End Class
