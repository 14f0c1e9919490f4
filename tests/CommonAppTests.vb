'各プログラムが共用する commonApp（011_JI00/src/commonApp.vb をリンク）
'期待値はここで書く行から手で求めたもの
Public Class CommonAppTests

    ''' <summary>
    ''' Inserts one member row with the shop name and year fixed. kisyubi is the year start as
    ''' month×100+day, so 401 is 1 April and 421 is 21 April, as the tests below read it.
    ''' </summary>
    Private Shared Sub Kaiinn(no As Integer, sno As Integer, div As Integer, out As Integer, name As String, kisyubi As Integer)
        Exec("INSERT INTO MST_KAIINN (KAIINN_NO, KAIINN_SNO, KAIINN_DIV, KAIINN_OUT, KAIINN_NAME, KAIINN_SYOUGOU, KAIINN_NEN, KAIINN_KISYUBI) VALUES (?, ?, ?, ?, ?, '青色商店', 2024, ?)",
             no, sno, div, out, name, kisyubi)
    End Sub

    ''' <summary>
    ''' Splits the four-digit code into the stored columns: 1301 gives KAMOKU_CD 13 and HOJYO_CD 1,
    ''' and 1300 gives 13 and 0. The branch number is always 1. The tests treat hojyo 1 as a parent
    ''' with sub-accounts, yobi5 other than 0 as unused, and zan 1 as a credit-balance account.
    ''' </summary>
    Private Shared Sub Kamoku(no As Integer, mkcd As Integer, name As String, zan As Integer, hojyo As Integer, kisyuzan As Decimal, yobi1 As Integer, yobi5 As Integer)
        Exec("INSERT INTO MST_KAMOKU (KAIINN_NO, KAIINN_SNO, MKAMOKU_CD, KAMOKU_CD, HOJYO_CD, KAMOKU_NAME, KAMOKU_ZAN, KAMOKU_HOJYO, KAMOKU_KISYUZAN, KAMOKU_YOBI1, KAMOKU_YOBI5) VALUES (?, 1, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
             no, mkcd, mkcd \ 100, mkcd Mod 100, name, zan, hojyo, kisyuzan, yobi1, yobi5)
    End Sub

    ''' <summary>
    ''' Counterparty rows always belong to member 123. Unlike MST_KAMOKU, the KAMOKU_CD column here
    ''' takes the full four-digit code, such as 1500.
    ''' </summary>
    Private Shared Sub Aite(sno As Integer, kamoku As Integer, cd As Integer, name As String, kisyuzan As Decimal)
        Exec("INSERT INTO MST_AITESAKI (KAIINN_NO, KAIINN_SNO, KAMOKU_CD, AITESAKI_CD, AITESAKI_NAME, KAMOKU_KISYUZAN) VALUES (123, ?, ?, ?, ?, ?)",
             sno, kamoku, cd, name, kisyuzan)
    End Sub

    ''' <summary>
    ''' Splits a yyyymmdd date and both account codes. 20240315 gives year 2024, month 3 (202403 Mod
    ''' 100, since \ binds tighter than Mod) and day 15. Debit 1301 gives 1301, 13 and 1. An aite of
    ''' 0 means no counterparty.
    ''' </summary>
    Private Shared Sub Siwake(sno As Integer, denpyoDate As Integer, kari As Integer, kasi As Integer, kingaku As Decimal, aite As Integer)
        Exec("INSERT INTO DAT_SIWAKE (KAIINN_NO, KAIINN_SNO, DENPYO_NEN, DENPYO_TUKI, DENPYO_HI, DENPYO_DATE, KARI_MKAMOKU_CD, KARI_KAMOKU_CD, KARI_HOJYO_CD, KASI_MKAMOKU_CD, KASI_KAMOKU_CD, KASI_HOJYO_CD, DENPYO_KINGAKU, AITESAKI_CD) VALUES (123, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
             sno, denpyoDate \ 10000, denpyoDate \ 100 Mod 100, denpyoDate Mod 100, denpyoDate, kari, kari \ 100, kari Mod 100, kasi, kasi \ 100, kasi Mod 100, kingaku, aite)
    End Sub

    '会員 123（枝番1：期首 4/1、枝番2：期首 4/21・区分1）と科目・相手先・仕訳を書き、
    'プログラムの Load と同じく objKaiinn / objKamoku を作って最初の会員を読む
    '（dropTable：読めないデータベースにする表。commonApp が読んだ後はこのプロセスから書けないため先に落とす）
    Private Shared Sub Setup(Optional dropTable As String = Nothing)
        ' Members 999999 and 456 surround member 123, so the tests can check that lookups keep to
        ' member 123 and that an empty key lands on 123 rather than 999999.
        NewDatabase()
        Kaiinn(999999, 1, 0, 0, "見本", 101)
        Kaiinn(123, 1, 0, 0, "青色太郎", 401)
        Kaiinn(123, 2, 1, 1, "青色花子", 421)
        Kaiinn(456, 1, 0, 0, "他会員", 101)

        ' Opening balances used by the expected figures: cash 100000, parent 1300 500000 (not its
        ' child's 300000), receivables 90000. Member 456's cash must not turn up in any result.
        Kamoku(123, 1100, "現金", 0, 0, 100000, 0, 0)
        Kamoku(123, 1300, "普通預金", 0, 1, 500000, 0, 0)       '親科目
        Kamoku(123, 1301, "甲銀行", 0, 0, 300000, 0, 0)
        Kamoku(123, 1302, "乙銀行", 0, 0, 0, 0, 1)              '未使用
        Kamoku(123, 1500, "売掛金", 0, 0, 90000, 0, 0)
        Kamoku(123, 2100, "買掛金", 1, 0, 70000, 2, 0)          '起首残なし
        Kamoku(123, 4100, "売上", 1, 0, 0, 0, 0)
        Kamoku(456, 1100, "他会員の現金", 0, 0, 999, 0, 0)

        ' Codes 2 then 1 are inserted out of order, so the list read back in the counterparty test
        ' has to be sorted by code. Branch 2's row on 5503 is what a 56xx lookup finds for the
        ' division-1 member.
        Aite(1, 1500, 2, "乙商店", 40000)
        Aite(1, 1500, 1, "甲商店", 50000)
        Aite(1, 2100, 3, "丙商事", 70000)
        Aite(2, 5503, 1, "丁工務店", 0)
        Exec("INSERT INTO MST_AITESAKI (KAIINN_NO, KAIINN_SNO, KAMOKU_CD, AITESAKI_CD, AITESAKI_NAME, KAMOKU_KISYUZAN) VALUES (456, 1, 1500, 9, '他会員の相手', 1)")

        ' Postings straddle 1 April and 1 May, the cut-offs used by the balance tests. In the last
        ' column, 1500 postings split between 甲商店 (1) and 乙商店 (2), and 2100 postings all go to 丙商事
        ' (3).
        Siwake(1, 20240315, 1100, 4100, 10000, 0)
        Siwake(1, 20240410, 1100, 1301, 20000, 0)
        Siwake(1, 20240420, 1301, 1100, 5000, 0)
        Siwake(1, 20240505, 1100, 4100, 7000, 0)
        Siwake(1, 20240320, 1500, 4100, 30000, 1)
        Siwake(1, 20240412, 1100, 1500, 10000, 1)
        Siwake(1, 20240418, 1500, 4100, 8000, 2)
        Siwake(1, 20240510, 1500, 4100, 6000, 1)
        Siwake(1, 20240310, 5100, 2100, 40000, 3)
        Siwake(1, 20240415, 2100, 1100, 15000, 3)
        Siwake(1, 20240420, 5100, 2100, 25000, 3)
        Siwake(2, 20240410, 1100, 4100, 99999, 0)               '他の枝番

        ' Code 2 is inserted before 1, so the read-back must sort by code. Member 456's row has to
        ' be left out.
        Exec("INSERT INTO MST_ZEIKUBUN VALUES (123, 1, 2, '課税')")
        Exec("INSERT INTO MST_ZEIKUBUN VALUES (123, 1, 1, '非課税')")
        Exec("INSERT INTO MST_ZEIKUBUN VALUES (456, 1, 0, '他会員')")
        If dropTable IsNot Nothing Then Exec("DROP TABLE " & dropTable)

        ' The objects are created and the first member is read in the same order as the program's
        ' Load, so every test starts on member 123 branch 1.
        objKaiinn = New clsKaiinn
        objKamoku = New clsKamoku
        Assert.Equal(0, fnApp_GetKaiinnInfo("", ""))
    End Sub

    <Fact>
    Public Sub 会員と税区分を読む()
        Setup()
        '空のキー：999998 未満の最初の会員
        With objKaiinn
            ' KaiinnNo comes back padded to five digits, which is why later calls pass "00123".
            Assert.Equal({"00123", "1", "青色太郎", "青色商店"}, { .KaiinnNo, .KaiinnSno, .Name, .Syougou})
            Assert.Equal({0, 0, 2024, 401}, { .Div, .Out, .Nen, .Kisyunbi})
        End With
        '指定の枝番
        Assert.Equal(0, fnApp_GetKaiinnInfo("00123", "2"))
        With objKaiinn
            Assert.Equal({"00123", "2", "青色花子"}, { .KaiinnNo, .KaiinnSno, .Name})
            Assert.Equal({1, 1, 421}, { .Div, .Out, .Kisyunbi})
        End With
        '該当なし：1、objKaiinn はそのまま
        Assert.Equal(1, fnApp_GetKaiinnInfo("00777", "1"))
        Assert.Equal("青色花子", objKaiinn.Name)

        '税区分：会員の行を税区分コード順に
        Dim tb As DataTable = Nothing
        ' 非課税 (code 1) comes before 課税 (code 2) although it was inserted second, and member 456's
        ' row is not included.
        Assert.Equal(0, fnApp_GetZeikubunInfo(tb))
        Assert.Equal({"非課税", "課税"}, tb.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ZEI_KUBUN"))))
        ' Member 999999 has no tax categories: the call returns 1 and leaves an empty table, not
        ' Nothing, in tb.
        Assert.Equal(0, fnApp_GetKaiinnInfo("999999", "1"))
        Assert.Equal(1, fnApp_GetZeikubunInfo(tb))
        Assert.Equal(0, tb.Rows.Count)
    End Sub

    <Fact>
    Public Sub 科目と補助科目を読む()
        Setup()
        ' 1301 comes back split into the strings "13" and "01", with the sub-account keeping its
        ' leading zero.
        Assert.Equal(0, fnApp_GetKamokuInfo("00123", "1", "1301"))
        With objKamoku
            Assert.Equal({"00123", "1301", "13", "01", "甲銀行"}, { .KaiinnNo, .MKamoku_cd, .Kamoku_cd, .Hojyo_cd, .Kamoku_Name})
            Assert.Equal(300000D, .Kisyuzan)
        End With
        '２桁は 00 を付けて探す
        Assert.Equal(0, fnApp_GetKamokuInfo("00123", "1", "41"))
        ' "41" is looked up as 4100, and ZanKubun 1 comes from its KAMOKU_ZAN.
        Assert.Equal(("売上", 1), (objKamoku.Kamoku_Name, objKamoku.ZanKubun))
        '該当なし・未使用（YOBI5<>0）：1、objKamoku はそのまま
        Assert.Equal(1, fnApp_GetKamokuInfo("00123", "1", "1900"))
        ' 1302 exists but has YOBI5 1, so it is treated like the missing 1900.
        Assert.Equal(1, fnApp_GetKamokuInfo("00123", "1", "1302"))
        Assert.Equal("売上", objKamoku.Kamoku_Name)
        '親科目は fnApp_GetKamokuInfo では見つかり、_Not_Oyakamoku では該当なし
        Assert.Equal(0, fnApp_GetKamokuInfo("00123", "1", "13"))
        ' "13" becomes the parent 1300, whose Hojyo is 1 and whose opening balance is 500000.
        Assert.Equal((1, 500000D), (objKamoku.Hojyo, objKamoku.Kisyuzan))
        Assert.Equal(1, fnApp_GetKamokuInfo_Not_Oyakamoku("00123", "1", "1300"))
        Assert.Equal(0, fnApp_GetKamokuInfo_Not_Oyakamoku("00123", "1", "1301"))
        Assert.Equal("甲銀行", objKamoku.Kamoku_Name)

        '補助科目：親を除き使用中のものだけ。補助のない科目はその科目自身
        Dim tb As DataTable = Nothing
        ' For parent 1300 the list holds only 1301, because 1300 is the parent and 1302 is unused.
        ' Cash has no sub-accounts, so its list is 1100 alone. 2200 does not exist, which gives 1
        ' and an empty table.
        Assert.Equal(0, fnApp_Hojyoselect("1300", tb))
        Assert.Equal({1301}, tb.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("MKAMOKU_CD"))))
        Assert.Equal(0, fnApp_Hojyoselect("1100", tb))
        Assert.Equal({1100}, tb.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("MKAMOKU_CD"))))
        Assert.Equal(1, fnApp_Hojyoselect("2200", tb))
        Assert.Equal(0, tb.Rows.Count)
    End Sub

    <Fact>
    Public Sub 前残と期間内の貸借計を求める()
        Setup()
        Dim kari, kasi, zan As Decimal
        '前残（5/1 より前の全仕訳＋起首残）：現金 100000 + (10000+20000+10000) - (5000+15000)
        Assert.Equal(0, fnApp_ZenZan("1", "11", "20240501", kari, kasi, zan, 0))
        Assert.Equal({40000D, 20000D, 120000D}, {kari, kasi, zan})
        '貸方残の科目：売上 0 - 0 + (10000+30000+8000)
        Assert.Equal(0, fnApp_ZenZan("1", "41", "20240501", kari, kasi, zan, 0))
        Assert.Equal({0D, 48000D, 48000D}, {kari, kasi, zan})
        'imode 1：２桁の科目コード（補助を含む）で集計、起首残は親科目の 500000
        Assert.Equal(0, fnApp_ZenZan("1", "13", "20240501", kari, kasi, zan, 1))
        Assert.Equal({5000D, 20000D, 485000D}, {kari, kasi, zan})
        ' No account 19 exists, so the result is −1 rather than 1.
        Assert.Equal(-1, fnApp_ZenZan("1", "19", "20240501", kari, kasi, zan, 0))

        '４月度（imode 1）：現金 借方 20000+10000、貸方 5000+15000
        Assert.Equal(0, fnApp_ZenKei2("11", 2024, 4, "20240401", "20240430", kari, kasi, 1))
        Assert.Equal({30000D, 20000D}, {kari, kasi})
        '同じ月度の開始・終了日は期間を狭める：4/11～4/19
        Assert.Equal(0, fnApp_ZenKei2("11", 2024, 4, "20240411", "20240419", kari, kasi, 1))
        Assert.Equal({10000D, 15000D}, {kari, kasi})
        '別の月度の開始・終了日（期首～期末）は５月度をそのまま
        Assert.Equal(0, fnApp_ZenKei2("11", 2024, 5, "20240401", "20250331", kari, kasi, 1))
        Assert.Equal({7000D, 0D}, {kari, kasi})
        'imode 0：開始日から５月末まで（3/15 の仕訳は期間前）
        Assert.Equal(0, fnApp_ZenKei2("11", 2024, 5, "20240401", "20240531", kari, kasi, 0))
        Assert.Equal({37000D, 20000D}, {kari, kasi})
        'iid 1：２桁の科目コード
        Assert.Equal(0, fnApp_ZenKei2("1301", 2024, 4, "20240401", "20240430", kari, kasi, 1, 1))
        Assert.Equal({5000D, 20000D}, {kari, kasi})
    End Sub

    <Fact>
    Public Sub 読めない時はメッセージを出して負を返す()
        ' DAT_SIWAKE is dropped before the objects are built, so the member lookup at the end of
        ' Setup still returns 0 and the ZenZan call is the one that fails.
        Setup("DAT_SIWAKE")
        ' Starting values 1, 2 and 3 show that a failed call leaves the ByRef results untouched.
        Dim kari As Decimal = 1, kasi As Decimal = 2, zan As Decimal = 3
        OnUiThread(
            Sub()
                Dim ret As Integer
                ' Messages gathers the message-box texts raised during the call. Exactly one is
                ' expected, and it names the missing table.
                Dim texts = Messages(Sub() ret = fnApp_ZenZan("1", "11", "20240501", kari, kasi, zan, 0))
                Assert.Equal(-1, ret)
                Assert.Single(texts)
                Assert.Contains("DAT_SIWAKE", texts(0))
            End Sub)
        '結果は前の値のまま
        Assert.Equal({1D, 2D, 3D}, {kari, kasi, zan})
    End Sub

    <Fact>
    Public Sub 期首が４月の会計年度の日付()
        Setup()
        '期首 4/1：年度は 4/1 から、３月は翌年
        Assert.Equal({"2025", "2025", "2024", "2024", "2024"},
                     {fnApp_ConvNen(401, 2024, "3/15"), fnApp_ConvNen(401, 2024, "0331"), fnApp_ConvNen(401, 2024, "0401"),
                      fnApp_ConvNen(401, 2024, "415"), fnApp_ConvNen(401, 2024, "12/31")})
        ' Month ends follow the calendar: 2024 is a leap year, so its February ends on the 29th,
        ' and 2025's ends on the 28th.
        Assert.Equal({"20240229", "20250228", "20241231"}, {fnApp_TukiLastDate(2024, 2), fnApp_TukiLastDate(2025, 2), fnApp_TukiLastDate(2024, 12)})
        Assert.Equal("20250331", fnApp_KaikeiLastDate(2024))
        '月度は暦の月と同じ
        Assert.Equal({2025, 3, 2024, 4},
                     {fnApp_KaikeiNen(2025, 3, 31), fnApp_KaikeiTuki(2025, 3, 31), fnApp_KaikeiNen(2024, 4, 1), fnApp_KaikeiTuki(2024, 4, 1)})

        '期首 4/21（枝番2）：月度は 21 日から翌月 20 日まで
        Assert.Equal(0, fnApp_GetKaiinnInfo("00123", "2"))
        ' For fiscal year 2024, 4/20 is the last day of the year and lies in 2025, while 4/21
        ' opens the year in 2024.
        Assert.Equal({"2025", "2024"}, {fnApp_ConvNen(421, 2024, "4/20"), fnApp_ConvNen(421, 2024, "4/21")})
        ' Month period 1 of 2024 ends on 20 February and period 12 ends on 20 January 2025; the
        ' year ends on 20 April 2025.
        Assert.Equal({"20240220", "20250120"}, {fnApp_TukiLastDate(2024, 1), fnApp_TukiLastDate(2024, 12)})
        Assert.Equal("20250420", fnApp_KaikeiLastDate(2024))
        ' 4/20 falls in period 3 and 4/21 opens period 4. 10 January 2025 falls in period 12 of
        ' 2024, which runs from 21 December to 20 January.
        Assert.Equal({2024, 3, 2024, 4, 2024, 12},
                     {fnApp_KaikeiNen(2024, 4, 20), fnApp_KaikeiTuki(2024, 4, 20), fnApp_KaikeiNen(2024, 4, 21), fnApp_KaikeiTuki(2024, 4, 21),
                      fnApp_KaikeiNen(2025, 1, 10), fnApp_KaikeiTuki(2025, 1, 10)})
    End Sub

    <Fact>
    Public Sub 相手先の一覧と前残()
        Setup()
        Dim tb As DataTable = Nothing
        '会員・科目の相手先を相手先コード順に
        Assert.Equal(0, fnApp_CreateAiteTable("00123", "1", "1500", tb))
        ' Member 456's code 9 row on 1500 is left out.
        Assert.Equal({"甲商店", "乙商店"}, tb.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("AITESAKI_NAME"))))
        ' Cash has no counterparties, which gives 1 and an empty table.
        Assert.Equal(1, fnApp_CreateAiteTable("00123", "1", "1100", tb))
        Assert.Equal(0, tb.Rows.Count)

        Dim kari, kasi, zan As Decimal
        '売掛金・甲商店：起首残 50000 + 30000 - 10000（他の相手先と 5/1 以降は除く）
        Assert.Equal(0, fnApp_AiteZenZan("1500", "1", "20240501", "20240401", kari, kasi, zan, 0))
        Assert.Equal({30000D, 10000D, 70000D}, {kari, kasi, zan})
        '買掛金（貸方残・起首残なし）・丙商事：年度区分 1 は期首 4/1 から、0 は全期間
        Assert.Equal(0, fnApp_AiteZenZan("2100", "3", "20240501", "20240401", kari, kasi, zan, 1))
        Assert.Equal({15000D, 25000D, 10000D}, {kari, kasi, zan})
        Assert.Equal(0, fnApp_AiteZenZan("2100", "3", "20240501", "20240401", kari, kasi, zan, 0))
        Assert.Equal({15000D, 65000D, 50000D}, {kari, kasi, zan})
        ' Account 1900 does not exist, so the result is −1.
        Assert.Equal(-1, fnApp_AiteZenZan("1900", "1", "20240501", "20240401", kari, kasi, zan, 0))

        '区分1の会員：56xx の相手先は 55xx で探す
        Assert.Equal(0, fnApp_GetKaiinnInfo("00123", "2"))
        ' Branch 2 has division 1, so 5603 finds the 丁工務店 row stored under 5503.
        Assert.Equal(0, fnApp_CreateAiteTable("00123", "2", "5603", tb))
        Assert.Equal({"丁工務店"}, tb.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("AITESAKI_NAME"))))
    End Sub

End Class
