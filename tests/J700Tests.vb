Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Viewer.Win

'貸借対照表（J700_6.exe）
Public Class J700Tests

    ''' <summary>
    ''' Journal sequence shared by Siwake and reset by AddBooks.
    ''' </summary>
    Private Shared syl As Integer

    '仕訳１件（dt は yyyymmdd、科目は４桁）
    Private Shared Sub Siwake(dt As Integer, kari As Integer, kasi As Integer, kingaku As Integer)
        ' Sub codes are written as 0 on both sides, and the code is only divided: 1100 gives
        ' KAMOKU_CD 11.
        syl += 1
        Exec("INSERT INTO DAT_SIWAKE (KAIINN_NO,KAIINN_SNO,DENPYO_NEN,DENPYO_TUKI,DENPYO_HI,DENPYO_DATE,DENPYO_SYL,KARI_MKAMOKU_CD,KARI_KAMOKU_CD,KARI_HOJYO_CD,KASI_MKAMOKU_CD,KASI_KAMOKU_CD,KASI_HOJYO_CD,DENPYO_KINGAKU,AITESAKI_CD) VALUES (123,1,?,?,?,?,?,?,?,0,?,?,0,?,0)",
             dt \ 10000, dt \ 100 Mod 100, dt Mod 100, dt, syl, kari, kari \ 100, kasi, kasi \ 100, kingaku)
    End Sub

    ''' <summary>
    ''' taigno is passed as both KAMOKU_TAIGNO and the name as KAMOKU_TAINAME. In the expected rows,
    ''' balance side 0 appears on the left and 1 on the right, ordered by taigno, and the two
    ''' accounts with taigno 0 have no row.
    ''' </summary>
    Private Shared Sub Kamoku(mcd As Integer, name As String, zan As Integer, taigno As Integer, kisyuzan As Integer)
        Exec("INSERT INTO MST_KAMOKU (KAIINN_NO,KAIINN_SNO,MKAMOKU_CD,KAMOKU_CD,HOJYO_CD,KAMOKU_NAME,KAMOKU_ZAN,KAMOKU_HOJYO,KAMOKU_KISYUZAN,KAMOKU_TAIGNO,KAMOKU_TAINAME,KAMOKU_YOBI5) VALUES (123,1,?,?,0,?,?,0,?,?,?,0)",
             mcd, mcd \ 100, name, zan, kisyuzan, taigno, name)
    End Sub

    '会員 123-1（2024年度、1月始まり）。左に現金・普通預金、右に買掛金・元入金（5400 は差額で埋まる）
    Private Shared Sub AddBooks(out As Integer)
        NewDatabase()
        syl = 0
        ' out becomes KAIINN_OUT. Only the last test passes 0, and it expects nothing to be
        ' printed.
        Exec("INSERT INTO MST_KAIINN (KAIINN_NO,KAIINN_SNO,KAIINN_DIV,KAIINN_OUT,KAIINN_SYOUGOU,KAIINN_NEN,KAIINN_KISYUBI,KAIINN_ZEIKUBUN) VALUES (123,1,0,?,'青葉商店',2024,101,0)", out)
        Kamoku(1100, "現金", 0, 1, 100000)
        Kamoku(1200, "普通預金", 0, 2, 500000)
        Kamoku(3100, "買掛金", 1, 1, 50000)
        Kamoku(5400, "元入金", 1, 2, 550000)
        Kamoku(8100, "売上", 1, 0, 0)
        Kamoku(8200, "仕入", 0, 0, 0)
        ' The February sale falls before an April–June range and shows only in the 前残 of cash. The
        ' 6/25 purchase adds 8,000 to 買掛金 with no balance-sheet debit, so 元入金 shows it as an 8,000
        ' decrease.
        Siwake(20240210, 1100, 8100, 30000)
        Siwake(20240405, 1100, 8100, 20000)
        Siwake(20240420, 1200, 1100, 10000)
        Siwake(20240515, 3100, 1200, 5000)
        Siwake(20240625, 8200, 3100, 8000)
    End Sub

    Private Shared Function OpenForm() As Form
        Dim frm = DefaultForm(GetType(J700.frmJ700).Assembly, "frmJ700")
        ShowForm(frm)
        Return frm
    End Function

    '締め日ごとの REP_04 の行（名称,前残,借方,貸方,残 を左右）
    Private Shared Function Rows(dt As Integer) As List(Of String)
        ' One block per closing date (month end, or 12/31 for the year), with each row joining the
        ' left and right columns.
        Return Query("SELECT * FROM REP_04 WHERE DENPYO_DATE = ? ORDER BY SYLAL_NO", dt).Rows.Cast(Of DataRow)().
            Select(Function(r) String.Join(",", r("NAME_01"), r("ZENZAN_01"), r("KARI_01"), r("KASI_01"), r("ZAN_01"),
                                           r("NAME_02"), r("ZENZAN_02"), r("KARI_02"), r("KASI_02"), r("ZAN_02"))).ToList()
    End Function

    <Fact>
    Public Sub 月単位は月ごとに残高と合計を書き一月一頁でプレビューし印刷する()
        AddBooks(1)
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                Assert.Equal("青色会計ソフトVer6.0<貸借対照表>", frm.Text)
                SetText(frm, "txtTuki", "04")
                SetText(frm, "txtTuki2", "06")
                Dim pages = Preview(frm, "cmdPrev")

                '４月：現金は２月の 30,000 を前残に含む。元入金は左右の差（前残 630,000-50,000、残 650,000-50,000）
                Assert.Equal({"現金,130000,20000,10000,140000,買掛金,50000,,,50000",
                              "普通預金,500000,10000,,510000,元入金,580000,,20000,600000",
                              "合    計,630000,30000,10000,650000,合    計,630000,,20000,650000"}, Rows(20240430))
                ' June: bank 510,000 - 5,000 paid on 5/15 = 505,000. 元入金 600,000 - 8,000 for the
                ' purchase = 592,000.
                Assert.Equal("普通預金,505000,,,505000,元入金,600000,8000,,592000", Rows(20240630)(1))

                ' One page for each of April, May and June.
                Assert.Equal(3, pages.Count)
                Dim p1 = Texts(pages(0))
                For Each s In {"青葉商店", "(2024年4月30日 現在)", "前残高", "現金", "130,000", "140,000", "元入金", "580,000", "650,000"}
                    Assert.Contains(s, p1)
                Next
                Assert.Contains("592,000", Texts(pages(2)))

                ' Printing returns no pages and adds one printed page per month.
                Dim before = PrintedCount()
                Assert.Null(Preview(frm, "cmdPrint"))
                Assert.Equal(before + 3, PrintedCount())
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 年単位は期首から期末までを一頁に書く()
        AddBooks(1)
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                ' Year mode. The month boxes are left as they are, and the result runs from
                ' opening to 12/31.
                CType(Field(frm, "optNen"), RadioButton).PerformClick()
                Dim pages = Preview(frm, "cmdPrev")

                ' Cash 100,000 + 50,000 - 10,000 = 140,000. 買掛金 50,000 - 5,000 + 8,000 = 53,000.
                ' 元入金 550,000 + 42,000 = 592,000, so both sides total 645,000.
                Assert.Equal({"現金,100000,50000,10000,140000,買掛金,50000,5000,8000,53000",
                              "普通預金,500000,10000,5000,505000,元入金,550000,,42000,592000",
                              "合    計,600000,60000,15000,645000,合    計,600000,5000,50000,645000"}, Rows(20241231))
                ' The single 12/31 block of three rows.
                Assert.Equal(3, Query("SELECT * FROM REP_04").Rows.Count)
                Assert.Equal(1, pages.Count)
                For Each s In {"(2024年12月31日 現在)", "期首残高", "期末残高", "42,000", "645,000"}
                    Assert.Contains(s, Texts(pages(0)))
                Next
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 月と枝番の入力誤りはメッセージを出し何も出力しない()
        AddBooks(1)
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                Dim before = PrintedCount()
                ' Each tuple holds start month, end month, branch number and the one message
                ' expected.
                Dim cases = {("", "06", "1", "開始月が指定されていません。"),
                             ("04", "", "1", "終了月が指定されていません。"),
                             ("13", "06", "1", "開始月の入力が不正です。"),
                             ("04", "00", "1", "終了月の入力が不正です。"),
                             ("06", "04", "1", "開始月、終了月の入力が不正です。"),
                             ("04", "06", "", "枝番が指定されていません。")}
                ' Both buttons run through every case. No case writes REP_04 rows or prints
                ' anything.
                For Each btn In {"cmdPrev", "cmdPrint"}
                    For Each c In cases
                        SetText(frm, "txtTuki", c.Item1)
                        SetText(frm, "txtTuki2", c.Item2)
                        SetText(frm, "txtSNo", c.Item3)
                        Dim pages As List(Of Page) = Nothing
                        Assert.Equal({c.Item4}, Messages(Sub() pages = Preview(frm, btn)))
                        Assert.Null(pages)
                    Next
                Next
                Assert.Equal(0, Query("SELECT * FROM REP_04").Rows.Count)
                Assert.Equal(before, PrintedCount())
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 年をまたいで逆に指定した範囲は不正とし次の出力を妨げない()
        AddBooks(1)
        ' With an April start, months are ordered within the fiscal year, not the calendar.
        Exec("UPDATE MST_KAIINN SET KAIINN_KISYUBI = 401")
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                '４月始まりの３月は翌年なので、３月～４月は逆順
                SetText(frm, "txtTuki", "03")
                SetText(frm, "txtTuki2", "04")
                Assert.Equal({"開始月、終了月の入力が不正です。"}, Messages(Sub() Preview(frm, "cmdPrint")))
                SetText(frm, "txtTuki", "04")
                SetText(frm, "txtTuki2", "06")
                Assert.Empty(Messages(Sub() Preview(frm, "cmdPrint")))
                ' Only the valid April–June print writes rows: 3 months × 3 rows = 9. The refused
                ' attempt just before leaves no trace.
                Assert.Equal(9, Query("SELECT * FROM REP_04").Rows.Count)
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 出力区分0の会員は何も印刷しない()
        AddBooks(0)
        OnUiThread(
            Sub()
                ' Declared as Object so fnReportDataInsert can be called late-bound. For this
                ' member it returns 2.
                Dim frm As Object = OpenForm()
                Assert.Equal(2, frm.fnReportDataInsert(Nothing, Nothing, 4))
                SetText(frm, "txtTuki", "04")
                SetText(frm, "txtTuki2", "04")
                Dim before = PrintedCount()
                ' For this member, printing shows no message, prints no pages and writes no REP_04
                ' rows.
                Assert.Empty(Messages(Sub() Preview(frm, "cmdPrint")))
                Assert.Equal(before, PrintedCount())
                Assert.Equal(0, Query("SELECT * FROM REP_04").Rows.Count)
                frm.Dispose()
            End Sub)
    End Sub

End Class
