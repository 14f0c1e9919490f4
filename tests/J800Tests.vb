Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Viewer.Win

'月別収支集計表（J800_6.exe）
Public Class J800Tests

    ''' <summary>
    ''' Journal sequence shared by Siwake and reset by AddBooks.
    ''' </summary>
    Private Shared syl As Integer

    '仕訳１件（dt は yyyymmdd、科目は４桁）
    Private Shared Sub Siwake(dt As Integer, kari As Integer, kasi As Integer, kingaku As Integer)
        ' Incremented before the insert, so the first row gets 1. The code split matches the other
        ' files: 5501 gives 55 and 1.
        syl += 1
        Exec("INSERT INTO DAT_SIWAKE (KAIINN_NO,KAIINN_SNO,DENPYO_NEN,DENPYO_TUKI,DENPYO_HI,DENPYO_DATE,DENPYO_SYL,KARI_MKAMOKU_CD,KARI_KAMOKU_CD,KARI_HOJYO_CD,KASI_MKAMOKU_CD,KASI_KAMOKU_CD,KASI_HOJYO_CD,DENPYO_KINGAKU,AITESAKI_CD) VALUES (123,1,?,?,?,?,?,?,?,?,?,?,?,?,0)",
             dt \ 10000, dt \ 100 Mod 100, dt Mod 100, dt, syl, kari, kari \ 100, kari Mod 100, kasi, kasi \ 100, kasi Mod 100, kingaku)
    End Sub

    ''' <summary>
    ''' syugno goes to KAMOKU_SYUGNO. The expected rows follow its order: sales 1, purchases 2, the
    ''' two expenses 3 and 4, and salary 5.
    ''' </summary>
    Private Shared Sub Kamoku(mcd As Integer, name As String, zan As Integer, hojyo As Integer, syugno As Integer, yobi4 As Integer)
        Exec("INSERT INTO MST_KAMOKU (KAIINN_NO,KAIINN_SNO,MKAMOKU_CD,KAMOKU_CD,HOJYO_CD,KAMOKU_NAME,KAMOKU_ZAN,KAMOKU_HOJYO,KAMOKU_KISYUZAN,KAMOKU_SYUGNO,KAMOKU_YOBI4,KAMOKU_YOBI5) VALUES (123,1,?,?,?,?,?,?,0,?,?,0)",
             mcd, mcd \ 100, mcd Mod 100, name, zan, hojyo, syugno, yobi4)
    End Sub

    '会員 123-1（2024年度、1月始まり）。売上は補助科目 店頭・通販を持つ。経費は KAMOKU_YOBI4 = 2
    Private Shared Sub AddBooks(div As Integer)
        NewDatabase()
        syl = 0
        ' div becomes KAIINN_DIV. With 0 the purchases get their own total; with 1 they join the
        ' sales total.
        Exec("INSERT INTO MST_KAIINN (KAIINN_NO,KAIINN_SNO,KAIINN_DIV,KAIINN_OUT,KAIINN_SYOUGOU,KAIINN_NEN,KAIINN_KISYUBI,KAIINN_ZEIKUBUN) VALUES (123,1,?,1,'青葉商店',2024,101,0)", div)
        Kamoku(1100, "現金", 0, 0, 0, 0)
        Kamoku(5500, "売上高", 1, 1, 1, 0)
        Kamoku(5501, "店頭売上", 1, 0, 0, 0)
        Kamoku(5502, "通販売上", 1, 0, 0, 0)
        Kamoku(5700, "仕入高", 0, 0, 2, 0)
        Kamoku(5900, "水道光熱費", 0, 0, 3, 2)
        Kamoku(6000, "通信費", 0, 0, 4, 2)
        Kamoku(8800, "専従者給与", 0, 0, 5, 0)
        ' The 2025 entry lies outside the 2024 year and appears only when the next year is chosen.
        Siwake(20240115, 1100, 5501, 30000)
        Siwake(20240210, 1100, 5502, 20000)
        Siwake(20240305, 5700, 1100, 12000)
        Siwake(20240320, 5900, 1100, 5000)
        Siwake(20240710, 1100, 5501, 40000)
        Siwake(20240831, 8800, 1100, 10000)
        Siwake(20241201, 6000, 1100, 3000)
        ' The only 2025 entry, 15,000 in January.
        Siwake(20250120, 1100, 5501, 15000)
    End Sub

    Private Shared Function OpenForm() As Form
        Dim frm = DefaultForm(GetType(J800.frmJ800).Assembly, "frmJ800")
        ShowForm(frm)
        Return frm
    End Function

    'REP_05 の行（科目,１～６月,計,年間,レイアウト）を番号順に
    Private Shared Function Rows() As List(Of String)
        ' SYLAL_NO runs across both halves, so the second half's rows follow the first half's in
        ' one list.
        Return Query("SELECT * FROM REP_05 ORDER BY SYLAL_NO").Rows.Cast(Of DataRow)().
            Select(Function(r) String.Join(",", r("KAMOKU"), r("KINGAKU1"), r("KINGAKU2"), r("KINGAKU3"), r("KINGAKU4"), r("KINGAKU5"), r("KINGAKU6"),
                                           r("KINGAKUMT"), r("KINGAKURT"), r("LAYOUT_FLG"))).ToList()
    End Function

    <Fact>
    Public Sub 半年ごとに科目の月額と計と年間を書き補助科目と合計を挟んでプレビューし印刷する()
        AddBooks(0)
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                Assert.Equal("青色会計ソフトVer6.0<月別収支集計表>", frm.Text)
                ' Preview writes REP_05. First half: 差引 in March is -12,000 - 5,000 = -17,000, and
                ' the half total is 50,000 - 12,000 - 5,000 = 33,000. Second half annual: 90,000 -
                ' 12,000 - 8,000 = 70,000, and 概算利益 subtracts the 10,000 August salary, giving
                ' 60,000 and -10,000 in the August column.
                Dim pages = Preview(frm, "cmdPrev")

                '上半期は計＝年間、下半期の年間は１年分。合計は売上の後（仕入の前）、仕入の後（経費の前）、経費の後
                Assert.Equal({"店頭売上,30000,,,,,,30000,30000,2",
                              "通販売上,,20000,,,,,20000,20000,2",
                              "合    計,30000,20000,,,,,50000,50000,3",
                              "仕入高,,,12000,,,,12000,12000,2",
                              "合    計,,,12000,,,,12000,12000,3",
                              "水道光熱費,,,5000,,,,5000,5000,2",
                              "通信費,,,,,,,,,2",
                              "合    計,,,5000,,,,5000,5000,3",
                              "差引金額,30000,20000,-17000,,,,33000,33000,5",
                              "専従者給与,,,,,,,,,5",
                              "概算利益,30000,20000,-17000,,,,33000,33000,5",
                              "店頭売上,40000,,,,,,40000,70000,2",
                              "通販売上,,,,,,,,20000,2",
                              "合    計,40000,,,,,,40000,90000,3",
                              "仕入高,,,,,,,,12000,2",
                              "合    計,,,,,,,,12000,3",
                              "水道光熱費,,,,,,,,5000,2",
                              "通信費,,,,,,3000,3000,3000,2",
                              "合    計,,,,,,3000,3000,8000,3",
                              "差引金額,40000,,,,,-3000,37000,70000,5",
                              "専従者給与,,10000,,,,,10000,10000,5",
                              "概算利益,40000,-10000,,,,-3000,27000,60000,5"}, Rows())

                '概算利益の後で改頁し、２頁目の見出しは７月から
                Assert.Equal(2, pages.Count)
                Dim p1 = Texts(pages(0))
                For Each s In {"2024年分", "青葉商店", "1月", "6月", "売上", "仕入", "経費", "店頭売上", "-17,000", "33,000"}
                    Assert.Contains(s, p1)
                Next
                Dim p2 = Texts(pages(1))
                For Each s In {"7月", "12月", "70,000", "60,000"}
                    Assert.Contains(s, p2)
                Next
                ' The second page's headings cover July to December only.
                Assert.DoesNotContain("1月", p2)

                ' Printing returns no pages and adds one printed page per half year.
                Dim before = PrintedCount()
                Assert.Null(Preview(frm, "cmdPrint"))
                Assert.Equal(before + 2, PrintedCount())
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 補助科目を出さないと親科目の行になり次年は翌年の半年を集計する()
        AddBooks(0)
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                ' Without sub accounts, 売上高 and 仕入高 each become a single row marked 3 with no
                ' separate total, leaving 8 rows per half and 16 in all.
                CType(Field(frm, "chkHojyo"), CheckBox).Checked = False
                Preview(frm, "cmdPrev")
                Dim all = Rows()
                Assert.Equal(16, all.Count)
                Assert.Equal({"売上高,30000,20000,,,,,50000,50000,3",
                              "仕入高,,,12000,,,,12000,12000,3",
                              "水道光熱費,,,5000,,,,5000,5000,2",
                              "通信費,,,,,,,,,2",
                              "合    計,,,5000,,,,5000,5000,3"}, all.Take(5))

                CType(Field(frm, "chkHojyo"), CheckBox).Checked = True
                ' Index 1 selects 2025. Only the 15,000 January entry counts, so the second half's
                ' months are empty while its annual column still shows 15,000.
                CType(Field(frm, "cmbTaisyouNen"), ComboBox).SelectedIndex = 1
                Dim pages = Preview(frm, "cmdPrev")
                Assert.Contains("2025年分", Texts(pages(0)))
                Assert.Equal("店頭売上,15000,,,,,,15000,15000,2", Rows()(0))
                Assert.Equal("概算利益,,,,,,,,15000,5", Rows().Last())
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 区分1は売上から仕入までを収入として経費の前に合計する()
        AddBooks(1)
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                Dim pages = Preview(frm, "cmdPrev")
                ' With division 1, 仕入高 sits with sales before a shared total: 30,000 + 20,000 +
                ' 12,000 = 62,000. 差引 is then 62,000 - 5,000 = 57,000, with March at 12,000 -
                ' 5,000 = 7,000.
                Assert.Equal({"店頭売上,30000,,,,,,30000,30000,2",
                              "通販売上,,20000,,,,,20000,20000,2",
                              "仕入高,,,12000,,,,12000,12000,2",
                              "合    計,30000,20000,12000,,,,62000,62000,3",
                              "水道光熱費,,,5000,,,,5000,5000,2",
                              "通信費,,,,,,,,,2",
                              "合    計,,,5000,,,,5000,5000,3",
                              "差引金額,30000,20000,7000,,,,57000,57000,5"}, Rows().Take(8))
                ' The group heading reads 収入, and 仕入 appears nowhere on the page.
                Assert.Contains("収入", Texts(pages(0)))
                Assert.DoesNotContain("仕入", Texts(pages(0)))
                frm.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub 枝番が空なら出力しない()
        AddBooks(0)
        OnUiThread(
            Sub()
                Dim frm = OpenForm()
                CType(Field(frm, "txtSNo"), TextBox).Text = ""
                Dim before = PrintedCount()
                ' Both buttons give the same single message and no pages.
                For Each btn In {"cmdPrev", "cmdPrint"}
                    Dim pages As List(Of Page) = Nothing
                    Assert.Equal({"枝番が指定されていません。"}, Messages(Sub() pages = Preview(frm, btn)))
                    Assert.Null(pages)
                Next
                ' Nothing is written to REP_05 and nothing is printed.
                Assert.Equal(0, Query("SELECT * FROM REP_05").Rows.Count)
                Assert.Equal(before, PrintedCount())
                frm.Dispose()
            End Sub)
    End Sub

End Class
