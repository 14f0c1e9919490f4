Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Viewer.Win

'元帳・補助元帳（J500_6.exe）
Public Class J500Tests

    ''' <summary>
    ''' Journal sequence shared by Siwake and reset by AddLedger. DENPYO_SYL therefore runs 1, 2, …
    ''' in insert order, and the UPDATE on DENPYO_SYL = 2 hits the first February entry.
    ''' </summary>
    Private Shared syl As Integer

    '仕訳１件（date は yyyymmdd、科目は４桁）
    Private Shared Sub Siwake(dt As Integer, kari As Integer, kasi As Integer, kingaku As Integer, tekiyou As String)
        ' Incremented before the insert, so the first row gets 1.
        syl += 1
        Exec("INSERT INTO DAT_SIWAKE (KAIINN_NO,KAIINN_SNO,DENPYO_NEN,DENPYO_TUKI,DENPYO_HI,DENPYO_DATE,DENPYO_SYL,KARI_MKAMOKU_CD,KARI_KAMOKU_CD,KARI_HOJYO_CD,KASI_MKAMOKU_CD,KASI_KAMOKU_CD,KASI_HOJYO_CD,DENPYO_KINGAKU,DENPYO_TEKIYOU) VALUES (123,1,?,?,?,?,?,?,?,?,?,?,?,?,?)",
             dt \ 10000, dt \ 100 Mod 100, dt Mod 100, dt, syl, kari, kari \ 100, kari Mod 100, kasi, kasi \ 100, kasi Mod 100, kingaku, tekiyou)
    End Sub

    ''' <summary>
    ''' Adds one account for member 123-1. The code is split as 1301 into 13 and 1; the balance
    ''' side, the sub-account flag and the opening balance are passed through unchanged.
    ''' </summary>
    Private Shared Sub Kamoku(mcd As Integer, name As String, zan As Integer, hojyo As Integer, kisyuzan As Integer)
        Exec("INSERT INTO MST_KAMOKU (KAIINN_NO,KAIINN_SNO,MKAMOKU_CD,KAMOKU_CD,HOJYO_CD,KAMOKU_NAME,KAMOKU_ZAN,KAMOKU_HOJYO,KAMOKU_KISYUZAN,KAMOKU_YOBI5) VALUES (123,1,?,?,?,?,?,?,?,0)",
             mcd, mcd \ 100, mcd Mod 100, name, zan, hojyo, kisyuzan)
    End Sub

    '会員 123-1（2024年度、1月始まり、消費税区分 1）。現金と売上は２月に40件、普通預金は補助科目Ａ銀行・Ｂ銀行を持つ
    Private Shared Sub AddLedger()
        NewDatabase()
        syl = 0
        Exec("INSERT INTO MST_KAIINN (KAIINN_NO,KAIINN_SNO,KAIINN_OUT,KAIINN_SYOUGOU,KAIINN_NEN,KAIINN_KISYUBI,KAIINN_ZEIKUBUN) VALUES (123,1,1,'青空商店',2024,101,1)")
        ' Both rows use tax code 1 and differ only in KAIINN_ZEIKUBUN. The report must pick 課税売上8%
        ' because the member's own value is 1.
        Exec("INSERT INTO MST_ZEIKUBUN (KAIINN_NO,KAIINN_ZEIKUBUN,ZEI_KUBUN_CD,ZEI_KUBUN) VALUES (123,1,1,'課税売上8%'),(123,2,1,'別の区分')")
        Kamoku(1100, "現金", 0, 0, 10000)
        ' 1300 is flagged as having sub accounts, 1301 and 1302. Both 1300 and 1301 carry 5,000 as
        ' their opening balance.
        Kamoku(1300, "普通預金", 0, 1, 5000)
        Kamoku(1301, "Ａ銀行", 0, 0, 5000)
        Kamoku(1302, "Ｂ銀行", 0, 0, 0)
        Kamoku(5100, "売上", 1, 0, 0)
        Kamoku(7100, "消耗品費", 0, 0, 0)
        ' Dated in January, before the February–March range, so it only enters the amount brought
        ' forward: cash 10,000 + 1,000 = 11,000, sales 1,000.
        Siwake(20240110, 1100, 5100, 1000, "範囲前")
        For i = 0 To 39
            ' i \ 2 puts two entries on each day, i = 0 and 1 on 2/1 up to 38 and 39 on 2/20.
            ' Their DENPYO_SYL runs from 2 to 41.
            Siwake(20240201 + i \ 2, 1100, 5100, 100, "売上" & i)
        Next
        ' Cash moves to sub A on 3/5, then sub A moves to sub B on 3/6. The main ledger of 普通預金
        ' shows the second entry on both sides.
        Siwake(20240305, 1301, 1100, 3000, "預入")
        Siwake(20240306, 1302, 1301, 2000, "振替")
        Exec("UPDATE DAT_SIWAKE SET ZEI_KUBUN_CD = 1, KEIGENZEIRITU_CD = 1 WHERE DENPYO_SYL = 2")
    End Sub

    Private Shared Function OpenForm() As Form
        Dim frm = DefaultForm(GetType(J500.FrmJ500).Assembly, "FrmJ500")
        ShowForm(frm)
        Return frm
    End Function

    '科目（４桁）の REP_02 の行を「KFLG,借方,貸方,残高,相手科目」で
    Private Shared Function Rows(mcd As Integer) As List(Of String)
        ' One account's rows in SYLAL_NO order. Null fields join as empty, so a row with no credit
        ' reads like "0,100,,11100,売上".
        Return Query("SELECT * FROM REP_02 WHERE KAMOKU_HOJYO_CD = ? ORDER BY SYLAL_NO", mcd).Rows.Cast(Of DataRow)().
            Select(Function(r) String.Join(",", r("KFLG"), r("NYUUKIN"), r("SYUKKINN"), r("ZANDAKA"), r("AITE_NAME"))).ToList()
    End Function

    <Fact>
    Public Sub 元帳は科目ごとに繰越と明細と月計と合計を書き続きの頁に繰越額を出す()
        AddLedger()
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                Assert.Equal("青色会計ソフトVer6.0<元帳>", frm.Text)
                SetText(frm, "txtTuki", "02")
                SetText(frm, "txtTuki2", "03")
                ' The REP_02 rows queried below exist after the preview. Bank: 5,000 + 3,000 =
                ' 8,000, and the 2,000 between subs keeps it at 8,000. Sales end at 1,000 + 4,000
                ' = 5,000 on the credit side.
                Dim pages = Preview(frm, "cmdPrev")

                '科目コード順、仕訳も繰越も無い消耗品費は出ない
                Assert.Equal({1100L, 1300L, 5100L}, Query("SELECT DISTINCT KAMOKU_HOJYO_CD FROM REP_02 ORDER BY SYLAL_NO").Rows.Cast(Of DataRow)().Select(Function(r) CLng(r(0))))
                '現金：繰越 10000 + 1月 1000、２月は 100 ずつ 40件
                Dim cash = Rows(1100)
                ' 44 rows: 40 February details, the February month total, one March detail, the
                ' March month total and the grand total.
                Assert.Equal(44, cash.Count)
                Assert.Equal("0,100,,11100,売上", cash(0))
                ' After 40 entries the balance is 11,000 + 4,000 = 15,000. The March deposit takes
                ' out 3,000, leaving 12,000, and the grand total row (KFLG 2) repeats it with both
                ' columns summed.
                Assert.Equal({"3,4000,,15000,", "0,,3000,12000,Ａ銀行", "3,,3000,12000,", "2,4000,3000,12000,"}, cash.Skip(40))
                Assert.Equal({11000D}, Query("SELECT DISTINCT KURIKOSI FROM REP_02 WHERE KAMOKU_HOJYO_CD = 1100").Rows.Cast(Of DataRow)().Select(Function(r) CDec(r(0))))
                '普通預金：補助科目どうしの振替は借方・貸方の両方
                Assert.Equal({"0,3000,,8000,現金", "0,2000,2000,8000,Ａ銀行", "3,5000,2000,8000,", "2,5000,2000,8000,"}, Rows(1300))
                '売上は貸方残
                Assert.Equal("2,,4000,5000,", Rows(5100).Last())
                '明細には仕訳の税区分名（会員の消費税区分のもの）と軽減税率の印
                Assert.Equal({"課税売上8%※", ""}, Query("SELECT ZEI_KUBUN || REP02_KEIGENZEIRITU_NAME FROM REP_02 WHERE KAMOKU_HOJYO_CD = 5100 ORDER BY SYLAL_NO LIMIT 2").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))

                '現金２頁、普通預金１頁、売上２頁。現金の２頁目の繰越は１頁目の最後の残高（37行目）
                Assert.Equal(5, pages.Count)
                ' Page 1 carries forward the balance after 37 details: 11,000 + 37 × 100 = 14,700.
                Assert.Contains("元　帳", Texts(pages(0)))
                Assert.Contains("11,000", Texts(pages(0)))
                Assert.Contains("※", Texts(pages(0)))
                Assert.Contains("現金", Texts(pages(1)))
                Assert.Contains("14,700", Texts(pages(1)))
                Assert.Contains("普通預金", Texts(pages(2)))
                Assert.Contains("8,000", Texts(pages(2)))
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 補助元帳は補助科目ごとに罫線付きで書き印刷は頁を画像にする()
        AddLedger()
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                ' Sub-ledger mode with ruled lines, so REP_02 is keyed by sub-account code.
                CType(Field(frm, "optHojyo"), RadioButton).Checked = True
                CType(Field(frm, "chkKeisen"), CheckBox).Checked = True
                SetText(frm, "txtTuki", "02")
                SetText(frm, "txtTuki2", "03")
                Dim pages = Preview(frm, "cmdPrev")

                ' Sub A: 5,000 + 3,000 = 8,000, then 2,000 out to Ｂ銀行 leaves 6,000. Sub B starts
                ' at 0 and ends at 2,000.
                Assert.Equal({"0,3000,,8000,現金", "0,,2000,6000,Ｂ銀行", "3,3000,2000,6000,", "2,3000,2000,6000,"}, Rows(1301))
                Assert.Equal({"0,2000,,2000,Ａ銀行", "3,2000,,2000,", "2,2000,,2000,"}, Rows(1302))
                ' Seven rows in all, belonging only to the two sub accounts.
                Assert.Equal(7, Query("SELECT * FROM REP_02").Rows.Count)

                Assert.Equal(2, pages.Count)
                Assert.Contains("補　助　元　帳", Texts(pages(0)))
                Assert.Contains("Ａ銀行", Texts(pages(0)))
                Assert.Contains("普通預金", Texts(pages(0)))
                Assert.Contains("Ｂ銀行", Texts(pages(1)))
                '見出しの２本、明細ごとの罫線２本、月計２本、合計１本
                Assert.Equal(7, pages(0).Lines.Count)

                ' Printing returns no pages and adds one PNG per page to the print folder under
                ' AppDir. Counting files beforehand lets earlier files remain.
                Dim folder = IO.Path.Combine(AppDir, "print")
                Dim before = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder).Length, 0)
                Assert.Null(Preview(frm, "cmdPrint"))
                Assert.Equal(before + 2, IO.Directory.GetFiles(folder, "*.png").Length)
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 月の範囲と枝番の誤りを断り_会計年度をまたぐ範囲は受け付けて印字対象が無いことを知らせる()
        NewDatabase()
        ' The member has an April start and no accounts or entries, so a valid range can only end
        ' in the no-data message.
        Exec("INSERT INTO MST_KAIINN (KAIINN_NO,KAIINN_SNO,KAIINN_OUT,KAIINN_NEN,KAIINN_KISYUBI) VALUES (123,1,1,2024,401)")
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                '最後の 10月～3月は４月始まりなので翌年３月までで範囲の誤りではなく、科目が無いので印字対象が無い
                Dim cases = {({"", "03", "1"}, "開始月が指定されていません。"),
                             ({"04", "13", "1"}, "終了月の入力が不正です。"),
                             ({"03", "04", "1"}, "開始月、終了月の入力が不正です。"),
                             ({"04", "03", ""}, "枝番が指定されていません。"),
                             ({"04", "03", "2"}, "会員情報がありません。"),
                             ({"10", "03", "1"}, "印字対象データはありません。")}
                ' All three boxes are set on every pass, so no value carries over into the next
                ' case. Each case produces exactly its one message and no pages.
                For Each c In cases
                    SetText(frm, "txtTuki", c.Item1(0))
                    SetText(frm, "txtTuki2", c.Item1(1))
                    SetText(frm, "txtSNo", c.Item1(2))
                    Dim pages As List(Of Page) = Nothing
                    Assert.Equal({c.Item2}, Messages(Sub() pages = Preview(frm, "cmdPrev")))
                    Assert.Null(pages)
                Next
                frm.Dispose()
            End Sub)
    End Sub

End Class
